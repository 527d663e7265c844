' Each time the form becomes active, it makes DtGrid's first row active and moves keyboard focus
' to the grid.
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Private Sub FrmBrowse1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not IsNothing(DtGrid) Then
            ' An empty grid has no Rows(0), so nothing changes.
            If DtGrid.Rows.Count > 0 Then
                DtGrid.Rows(0).Activated = True
                DtGrid.Focus()
            End If
        End If
    End Sub

End Class
