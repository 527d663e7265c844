' Sets the visibility of Label2 and CBoLok when one of three radio buttons is clicked, and calls
' Ptipe whenever CBoxTipe gains focus.
Partial Public Class FrmLapPemakaianMaterialPrint
    Inherits System.Windows.Forms.Form

    Private Sub RBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn1.Click
        ' Visibility is changed only when the click leaves this button checked.
        If RBtn1.Checked = True Then
            Label2.Visible = sys
            CBoLok.Visible = sys
        End If
    End Sub

    Private Sub RBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn2.Click
        If RBtn2.Checked = True Then
            Label2.Visible = sys
            ' Assigning the integer 1 to a Boolean property converts it to True, so RBtn2 always
            ' shows CBoLok, whatever sys holds.
            CBoLok.Visible = 1
        End If
    End Sub

    Private Sub RBtn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn3.Click
        If RBtn3.Checked = True Then
            Label2.Visible = sys
            CBoLok.Visible = sys
        End If
    End Sub

    Private Sub CBoxTipe_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoxTipe.GotFocus
        ' Runs on every focus gain, so Ptipe is called again each time the user returns to
        ' CBoxTipe.
        Ptipe()
    End Sub
End Class
