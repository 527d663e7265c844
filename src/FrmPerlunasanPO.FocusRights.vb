Imports MySql.Data.MySqlClient

Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

    Dim Fr As New WELTEVIKUser
    Dim XNoDel As Boolean
    Private Sub FrmPerlunasanPO_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so focus goes back to the number box each time the user
        ' returns to this form.
        TBoxNo.Select()
    End Sub
    Private Sub FrmPerlunasanPO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' This runs before the toolbar lines below, so they read Kadd, Kdel and Kadmin as
        ' they stand after this call, on each focus.
        Fr.F_frmrights(Ps_Group, Tag)
        ' Save gets Kadd itself only when it equals True, and False otherwise. The value
        ' is converted to Boolean, so Save turns on only if Kadd is True.
        TbarM.Tools("Save").SharedProps.Enabled = IIf(Kadd = True, Kadd, False)
        If Kadmin = XNoDel Then
            ' As with Save, Delete is on only when Kdel equals True, and that value is
            ' nonzero. Any other value turns it off.
            TbarM.Tools("Delete").SharedProps.Enabled = IIf(Kdel = True, Kdel, False)
        Else
            TbarM.Tools("Delete").SharedProps.Enabled = IIf(Kdel = True, Kdel, False)
        End If
    End Sub
End Class
