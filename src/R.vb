' Hidden lookup: WELTEVIKTra names its texts (SQL, procedure and parameter names, messages) only by
' short names. They are read by name from the program's resources, the way My.Resources does; none
' of them is shipped here, so each reads as Nothing.
Friend Class R
    ''' <summary>
    ''' Every text in this class comes through here; GetString resolves the key for the current UI
    ''' culture, and a key whose resource exists but is not a string makes it throw rather than
    ''' return Nothing.
    ''' </summary>
    Friend Shared Function Lookup(ByVal name As String) As String
        Return My.Resources.ResourceManager.GetString(name)
    End Function

    ' A name that is a text and also holds texts of its own (R.p, R.cn.e).
    Friend Class Node
        ''' <summary>
        ''' Only the key is stored, never the text, so every property and conversion on a node does
        ''' a fresh resource lookup.
        ''' </summary>
        Private ReadOnly name As String
        Friend Sub New(ByVal strname As String)
            name = strname
        End Sub
        ''' <summary>
        ''' Child keys are the node's key plus a dot and a suffix: R.cn.e reads the resource "cn.e",
        ''' and R.p.e would read "p.e".
        ''' </summary>
        Friend ReadOnly Property e As String
            Get
                Return Lookup(name & ".e")
            End Get
        End Property
        ''' <summary>
        ''' h, i, p and t build their keys the same way, each with its own one-letter suffix.
        ''' </summary>
        Friend ReadOnly Property h As String
            Get
                Return Lookup(name & ".h")
            End Get
        End Property
        Friend ReadOnly Property i As String
            Get
                Return Lookup(name & ".i")
            End Get
        End Property
        Friend ReadOnly Property p As String
            Get
                Return Lookup(name & ".p")
            End Get
        End Property
        Friend ReadOnly Property t As String
            Get
                Return Lookup(name & ".t")
            End Get
        End Property
        ''' <summary>
        ''' Widening lets a node stand wherever a String is expected without a cast; it yields the
        ''' text of the node's own key, so assigning R.cn to a String reads "cn".
        ''' </summary>
        Public Shared Widening Operator CType(ByVal n As Node) As String
            Return Lookup(n.name)
        End Operator
        ''' <summary>
        ''' Lets "text" &amp; R.rt read the "rt" resource and append it, so nodes can be spliced
        ''' into built-up strings just as plain texts are.
        ''' </summary>
        Public Shared Operator &(ByVal s As String, ByVal n As Node) As String
            Return s & Lookup(n.name)
        End Operator
    End Class

    ''' <summary>
    ''' These three are nodes rather than texts because each also holds child texts; since they are
    ''' read afresh on each use, they follow any later change of UI culture.
    ''' </summary>
    Friend Shared ReadOnly Property cn As New Node("cn")
    Friend Shared ReadOnly Property p As New Node("p")
    Friend Shared ReadOnly Property rt As New Node("rt")
    ''' <summary>
    ''' From here on, each property's initializer runs once, when the class's shared members are
    ''' first set up, so these texts stay fixed for the life of the process and later culture
    ''' changes do not reach them.
    ''' </summary>
    Friend Shared ReadOnly Property K As String = Lookup("K")
    Friend Shared ReadOnly Property V As String = Lookup("V")
    Friend Shared ReadOnly Property ae As String = Lookup("ae")
    Friend Shared ReadOnly Property ah As String = Lookup("ah")
    Friend Shared ReadOnly Property b As String = Lookup("b")
    Friend Shared ReadOnly Property bj As String = Lookup("bj")
    Friend Shared ReadOnly Property bk As String = Lookup("bk")
    Friend Shared ReadOnly Property bl As String = Lookup("bl")
    Friend Shared ReadOnly Property bm As String = Lookup("bm")
    Friend Shared ReadOnly Property bn As String = Lookup("bn")
    Friend Shared ReadOnly Property bo As String = Lookup("bo")
    Friend Shared ReadOnly Property bp As String = Lookup("bp")
    Friend Shared ReadOnly Property bq As String = Lookup("bq")
    Friend Shared ReadOnly Property br As String = Lookup("br")
    Friend Shared ReadOnly Property bs As String = Lookup("bs")
    Friend Shared ReadOnly Property bt As String = Lookup("bt")
    Friend Shared ReadOnly Property bu As String = Lookup("bu")
    Friend Shared ReadOnly Property bv As String = Lookup("bv")
    Friend Shared ReadOnly Property bw As String = Lookup("bw")
    Friend Shared ReadOnly Property bx As String = Lookup("bx")
    Friend Shared ReadOnly Property by As String = Lookup("by")
    Friend Shared ReadOnly Property bz As String = Lookup("bz")
    Friend Shared ReadOnly Property ca As String = Lookup("ca")
    Friend Shared ReadOnly Property cb As String = Lookup("cb")
    Friend Shared ReadOnly Property cc As String = Lookup("cc")
    Friend Shared ReadOnly Property cd As String = Lookup("cd")
    Friend Shared ReadOnly Property ce As String = Lookup("ce")
    Friend Shared ReadOnly Property cf As String = Lookup("cf")
    Friend Shared ReadOnly Property cg As String = Lookup("cg")
    Friend Shared ReadOnly Property ch As String = Lookup("ch")
    Friend Shared ReadOnly Property cl As String = Lookup("cl")
    Friend Shared ReadOnly Property cmt As String = Lookup("cmt")
    Friend Shared ReadOnly Property co As String = Lookup("co")
    Friend Shared ReadOnly Property cp As String = Lookup("cp")
    Friend Shared ReadOnly Property cq As String = Lookup("cq")
    Friend Shared ReadOnly Property cr As String = Lookup("cr")
    Friend Shared ReadOnly Property cs As String = Lookup("cs")
    Friend Shared ReadOnly Property ct As String = Lookup("ct")
    Friend Shared ReadOnly Property cu As String = Lookup("cu")
    Friend Shared ReadOnly Property cv As String = Lookup("cv")
    Friend Shared ReadOnly Property cw As String = Lookup("cw")
    Friend Shared ReadOnly Property cx As String = Lookup("cx")
    Friend Shared ReadOnly Property cy As String = Lookup("cy")
    Friend Shared ReadOnly Property cz As String = Lookup("cz")
    Friend Shared ReadOnly Property da As String = Lookup("da")
    Friend Shared ReadOnly Property db As String = Lookup("db")
    Friend Shared ReadOnly Property dc As String = Lookup("dc")
    Friend Shared ReadOnly Property dd As String = Lookup("dd")
    Friend Shared ReadOnly Property de As String = Lookup("de")
    Friend Shared ReadOnly Property df As String = Lookup("df")
    Friend Shared ReadOnly Property dg As String = Lookup("dg")
    Friend Shared ReadOnly Property dh As String = Lookup("dh")
    Friend Shared ReadOnly Property di As String = Lookup("di")
    Friend Shared ReadOnly Property dj As String = Lookup("dj")
    Friend Shared ReadOnly Property dk As String = Lookup("dk")
    Friend Shared ReadOnly Property dl As String = Lookup("dl")
    Friend Shared ReadOnly Property dm As String = Lookup("dm")
    Friend Shared ReadOnly Property dn As String = Lookup("dn")
    Friend Shared ReadOnly Property g As String = Lookup("g")
    Friend Shared ReadOnly Property gr As String = Lookup("gr")
    Friend Shared ReadOnly Property gt As String = Lookup("gt")
    Friend Shared ReadOnly Property l As String = Lookup("l")
    Friend Shared ReadOnly Property q As String = Lookup("q")
    Friend Shared ReadOnly Property s As String = Lookup("s")
    ''' <summary>
    ''' Each key repeats its property's name; a renamed property keeps its text only if the quoted
    ''' key is left as it was.
    ''' </summary>
    Friend Shared ReadOnly Property t As String = Lookup("t")
End Class
