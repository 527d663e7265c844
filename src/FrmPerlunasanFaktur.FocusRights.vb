Option Explicit On
Imports System.Data.SqlClient
Imports System.Data
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    Private CU As New WELTEVIKUser
    ' The admin level and the save and add tools.
    Private Class Improvement
        Public Const UserLevelx As Integer = 1, Save As String = "BtnSave", AddSet As String = "BtnBaru"
    End Class

    ''' <summary>
    ''' Each time the form is activated, the cursor goes back to the number box.
    ''' </summary>
    Private Sub FrmPerlunasanFaktur_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo.Select()

    End Sub

    Private Sub FrmPerlunasanFaktur_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Rights are looked up on every focus, so the toolbar follows this user's current rights
        ' for the form named by Me.Tag.
        CU.F_frmrights(Ps_ID10, Me.Tag)
        ' Save needs a nonzero RightsVar.Kedit value that also differs from
        ' Improvement.UserLevelx. Both sides of And are always evaluated.
        TbarM.Tools(Improvement.Save).SharedProps.Enabled = (RightsVar.Kedit <> 0 And Not RightsVar.Kedit = Improvement.UserLevelx)
        If Ps_ap11 = Improvement.UserLevelx Then
            ' Ps_ap11 already equals Improvement.UserLevelx on this branch, so this is
            ' always True and Add stays enabled even when RightsVar.Kadd is False.
            TbarM.Tools(Improvement.AddSet).SharedProps.Enabled = (RightsVar.Kadd <> 0 Or Ps_ap11 = Improvement.UserLevelx)
        Else
            ' For every other user level, Add follows RightsVar.Kadd alone: False disables it, and
            ' True enables it.
            TbarM.Tools(Improvement.AddSet).SharedProps.Enabled = (RightsVar.Kadd <> 0)
        End If

    End Sub

End Class
