' Keeps this form's toolbar in step with user rights: activation puts the cursor in TBoxNo, and
' each focus gain calls F_frmrights with Ps_Group and the form name, then sets the tool states
' from RightsVar.
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    Dim _user As New WELTEVIKUser

    Private Sub FrmSPK_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TBoxNo.Select()
    End Sub

    Private Sub FrmSPK_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        _user.F_frmrights(Ps_Group, Me.Name)

        ' Each command is enabled exactly when the user holds the matching right.
        TBarMgr.Tools(menutrans_pestana).SharedProps.Enabled = RightsVar.Kview
        ' The status tool follows the post right only when trans_recidx equals statreceived; any
        ' other value uses the edit right.
        If trans_recidx = statreceived Then
            TBarMgr.Tools(menutrans_status).SharedProps.Enabled = RightsVar.Kpost
        Else
            TBarMgr.Tools(menutrans_status).SharedProps.Enabled = RightsVar.Kedit
        End If
    End Sub

End Class
