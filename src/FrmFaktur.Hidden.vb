' Hidden lookups: FTampil1 names its texts (S), numbers (N) and factors (D) only by number. They are
' read by name from the program's resources, the way My.Resources does; none of them is shipped
' here, so each reads as Nothing, 0 or 0.
Partial Public Class FrmFaktur
    Private Shared Function S(ByVal nomor As Integer) As String
        Return My.Resources.ResourceManager.GetString("S" & nomor)
    End Function

    Private Shared Function N(ByVal nomor As Integer) As Integer
        Dim o As Object = My.Resources.ResourceManager.GetObject("N" & nomor)
        If o Is Nothing Then Return 0
        Return CInt(o)
    End Function

    Private Shared Function D(ByVal nomor As Integer) As Decimal
        Dim o As Object = My.Resources.ResourceManager.GetObject("D" & nomor)
        If o Is Nothing Then Return 0
        Return CDec(o)
    End Function
End Class
