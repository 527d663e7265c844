' Handles this form's focus events: activation selects Dtp1, and regaining focus calls
' User.F_frmrights with Ps_Group.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmLapPersediaanPrint
    Inherits System.Windows.Forms.Form

    Dim User As New WELTEVIKUser

    Private Sub FrmLapPersediaanPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub

    Private Sub FrmLapPersediaanPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Repeats on every focus gain, not just at load.
        User.F_frmrights(Ps_Group, "")
    End Sub
End Class
