' Returns the largest NoUrut in DtAr plus one, or 1 when GrdAR has no rows.
Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

    Public Function FNoUrut() As Integer
        FNoUrut = 0
        If GrdAR.Rows.Count > 0 Then
            Dim drh() As DataRow
            ' Sorting descending puts the maximum first, so the loop reads only that row; a
            ' maximum of 4 gives 5.
            drh = DtAr.Select("", "NoUrut DESC")
            For i = 0 To drh.Length - 1
                FNoUrut = drh(i).Item("NoUrut")
                Exit For
            Next
        End If
        FNoUrut = FNoUrut + 1
    End Function
End Class
