' Hidden lookups: FrmBOM.Load.vb names its tool keys, column names, SQL texts, widths and start values
' only as .FTT(n) on a WELTEVIK field, and FrmBOM.OffsetGridAndHeaderKeys.vb its messages, keys and formats as
' Pf.cColor(n). They are read by name from the program's resources, the way My.Resources does; none
' of them is shipped here, so each reads as Nothing.
Partial Public Class WELTEVIK
    Public Function FTT(ByVal n As Integer) As Object
        Return My.Resources.ResourceManager.GetObject("FTT" & n)
    End Function
End Class

Friend Class Pf
    Friend Shared Function cColor(ByVal n As Integer) As String
        Return My.Resources.ResourceManager.GetString("cColor" & n)
    End Function
End Class
