Partial Public Class FrmTTPO
    Inherits System.Windows.Forms.Form

    Dim ClsUser As New WELTEVIKUser
    ' The New and Delete tools, and two values the Delete check compares.
    Dim bt_new1 As String = "Baru", bt_new2 As String = "Hapus", Clsq As String = "", ads As String = ""

    ''' <summary>
    ''' Runs every time the window comes forward, so the cursor returns to the number field even if
    ''' another field had it before.
    ''' </summary>
    Private Sub FrmTTPO_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo.Select()
    End Sub

    ''' <summary>
    ''' Rights are read again on every focus, so each toolbar state follows the current rights
    ''' values.
    ''' </summary>
    Private Sub FrmTTPO_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' The rights are read for the whole form name (Me.Name), with no characters dropped, and
        ' for the current group (Ps_Group).
        ClsUser.F_frmrights(Ps_Group, Me.Name)
        ' Enabled when Kadd is set. This is read only after the rights call above.
        Me.TBarMgr.Tools(bt_new1).SharedProps.Enabled = Kadd

        If Clsq = ads Then
            Me.TBarMgr.Tools(bt_new2).SharedProps.Enabled = Kdel
        Else
            Me.TBarMgr.Tools(bt_new2).SharedProps.Enabled = Kdel
        End If
    End Sub

End Class
