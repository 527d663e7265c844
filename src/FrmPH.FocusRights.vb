' On activation the cursor moves to TBoxNo, and each time the form gains focus it reruns the
' rights check for this form's name and resets which toolbar tools are enabled.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    Private UserLevel As New WELTEVIKUser

    Private Sub FrmPH_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TBoxNo.Focus()
    End Sub


    Private Sub FrmPH_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        UserLevel.F_frmrights(Ps_Group, Me.Name)

        TBarMgr.Tools("Excel").SharedProps.Enabled = RightsVar.Kview

        ' Add | Save is enabled only when Ps_ap11 is exactly 1; any other value disables it.
        If Ps_ap11 = 1 Then
            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
        Else
            TBarMgr.Tools("Add | Save").SharedProps.Enabled = False
        End If
    End Sub

End Class
