' Computes the next sequence number for incoming entries, and keeps the entry grid from taking
' focus until its three combo boxes are filled.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    Public Function FNoUrut() As Integer
        FNoUrut = 0
        If GridMasuk.Rows.Count > 0 Then
            ' Sorting descending puts the highest NoTransMasuk first; column 0 of that row plus
            ' one is returned, so 7 gives 8, and an empty grid gives 1.
            Dim result() As DataRow = DTMasuk.Select("", "NoTransMasuk desc")
            Dim index As Integer = 0
            While index < result.Length
                FNoUrut = result(index).Item(0)
                Exit While
            End While
        End If
        FNoUrut = (FNoUrut + 1)
    End Function

    Private Sub GridMasuk_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMasuk.GotFocus
        ' Checks run in a fixed order, so focus moves only to the first empty combo.
        If CboLokasi.Text = "" Then
            CboLokasi.Focus()
            Exit Sub
        End If
        If CBoJenis.Text = "" Then
            CBoJenis.Focus()
            Exit Sub
        End If
        If CBoDari.Text = "" Then
            CBoDari.Focus()
        End If
    End Sub
End Class
