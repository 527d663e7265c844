' Each time the form is activated, it puts focus on the name box and sets the toolbar's New and
' Delete buttons from the rights flags; Delete stays disabled unless Kdel is set.
Partial Public Class FrmSupplier
    Inherits System.Windows.Forms.Form

    Private Sub FrmSupplier_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim retval As Boolean = TBoxNama.Focus()
    End Sub

    Private Sub FrmSupplier_ActivatedRights(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' RightsVar is read only after this call, which gets the group and the form's caption.
        Call FungsiUser.F_frmrights(Ps_Group, Me.Text)
        'read & write right 
        TBarMgr.Tools("TBNew").SharedProps.Enabled = RightsVar.Kadd
        If (RightsVar.Kdel) Then
            TBarMgr.Tools("TBDelete").SharedProps.Enabled = RightsVar.Kadd
        Else
            TBarMgr.Tools("TBDelete").SharedProps.Enabled = False
        End If

    End Sub
End Class
