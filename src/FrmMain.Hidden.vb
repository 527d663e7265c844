' Hidden lookups: FrmPO names its texts (ST) and numbers (NI) only by number. They are read by
' name from the program's resources, the way My.Resources does; none of them is shipped here, so
' each text reads as Nothing and each number as 0.
Partial Public Class FrmMain
    Public Shared Function ST(ByVal n As Integer) As String
        Return My.Resources.ResourceManager.GetString("ST" & n)
    End Function

    Public Shared Function NI(ByVal n As Integer) As Integer
        Return CInt(Val(My.Resources.ResourceManager.GetString("NI" & n)))
    End Function
End Class
