' Each time the form gains focus, it calls the rights lookup for the user's group and this form's
' lowercase title, then sets the Save and Delete toolbar buttons from RightsVar.
Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    Private Sub FrmBOM_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxProduk.Focus()
    End Sub

    Dim uRight As New WELTEVIKUser
    Private Sub FrmBOM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        uRight.F_frmrights(Ps_Group, LCase(Me.Text))
        TBarMgr.Tools("BtnSave").SharedProps.Enabled = RightsVar.Kedit
        ' Delete can only be enabled for the user "consultan"; every other user has it disabled
        ' whatever Kdel holds.
        If Ps_User = "consultan" Then
            TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = RightsVar.Kdel
        Else
            TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
        End If
        TBoxProduk.Focus()
    End Sub
End Class
