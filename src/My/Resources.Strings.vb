' Hidden lookups: these texts are named only by number in the files that use them. They are read by
' name from the program's resources, the way My.Resources reads its images; none of them is shipped
' here, so each reads as Nothing.
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module HiddenStrings
        Private Function Lookup(ByVal name As String) As String
            Return Resources.ResourceManager.GetString(name, Resources.Culture)
        End Function

        Friend ReadOnly Property str01 As String = Lookup("str01")
        Friend ReadOnly Property str09 As String = Lookup("str09")
        Friend ReadOnly Property str17 As String = Lookup("str17")
        Friend ReadOnly Property str39 As String = Lookup("str39")
        Friend ReadOnly Property str40 As String = Lookup("str40")
        Friend ReadOnly Property str41 As String = Lookup("str41")
        Friend ReadOnly Property str42 As String = Lookup("str42")
        Friend ReadOnly Property str43 As String = Lookup("str43")
        Friend ReadOnly Property str44 As String = Lookup("str44")
        Friend ReadOnly Property str48 As String = Lookup("str48")
        Friend ReadOnly Property str49 As String = Lookup("str49")
        Friend ReadOnly Property str52 As String = Lookup("str52")
        Friend ReadOnly Property str76 As String = Lookup("str76")
        Friend ReadOnly Property mbaru As String = Lookup("mbaru")
        Friend ReadOnly Property mbarsave As String = Lookup("mbarsave")
        Friend ReadOnly Property mbardel As String = Lookup("mbardel")
        Friend ReadOnly Property mbarp As String = Lookup("mbarp")
        Friend ReadOnly Property mbarclose As String = Lookup("mbarclose")
        Friend ReadOnly Property mnutoolmenu As String = Lookup("mnutoolmenu")
    End Module
End Namespace
