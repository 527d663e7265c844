' Sets which toolbar tools of a product-set form are enabled, on load and again each time the form
' gets focus, then runs toolbar clicks. KUser.F_frmrights is called with the user's group and the
' form name, and RightsVar.Kadd and RightsVar.Kedit are then read. Admins always get the
' add/update tool, while others get it only with the edit right.
Imports System.Data.SqlClient
Partial Public Class FrmProdukSet
    Inherits System.Windows.Forms.Form

    Dim KUser As New WELTEVIKUser
    ' The designer's New and Add/Update tools, the user's admin status, the print view mode, and
    ' the delete prompt's text and caption (read by name from the program's resources).
    Const C_Add As String = "Baru"
    Const C_Updt As String = "Tambah/Update"
    ''' <summary>
    ''' Evaluated once, when the form is created, so later changes to Ps_ap11 are not seen.
    ''' </summary>
    Dim UserStatus As String = If(Ps_ap11 = 1, "Admin", "NonAdmin")
    Dim intfrm As Integer
    Dim Msg_Del1 As String = My.Resources.ResourceManager.GetString("Msg_Del1")
    Dim Msg_SysCap As String = My.Resources.ResourceManager.GetString("Msg_SysCap")
    Private Sub FrmProdukSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        KUser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(C_Add).SharedProps.Enabled = RightsVar.Kadd
        If UserStatus = "NonAdmin" Then
            TBarMgr.Tools(C_Updt).SharedProps.Enabled = RightsVar.Kedit
        Else
            TBarMgr.Tools(C_Updt).SharedProps.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Repeats the load-time rights check, then clears error marks and reloads the data.
    ''' </summary>
    Private Sub FrmProdukSet_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        KUser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(C_Add).SharedProps.Enabled = RightsVar.Kadd
        If UserStatus = "NonAdmin" Then
            TBarMgr.Tools(C_Updt).SharedProps.Enabled = RightsVar.Kedit
        Else
            TBarMgr.Tools(C_Updt).SharedProps.Enabled = True
        End If
        ErrProv.Clear()
        PRefresh()
    End Sub


    Private Sub TBarMgr_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Dispatches by tool position, not by key, so reordering the toolbar changes which action
        ' runs.
        Select Case e.Tool.Index
            Case 0 : PRefresh()
            Case 1 : Prosedurefresh("") : PRefresh()
            Case 2
                ' Cancel is the default button, so pressing Enter does not delete. The form
                ' reloads whether or not the delete runs.
                If MessageBox.Show(Msg_Del1, Msg_SysCap, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                    Prosedurefresh("Hapus")
                End If
                PRefresh()

            Case 3
                Dim Frprint As New FrmProdukSetPrint
                Dim Mdi As FrmMain = Me.MdiParent

                ' The print form opens under the same MDI parent and receives intfrm as its view
                ' mode.
                Frprint.intfprint = intfrm
                Frprint.MdiParent = Mdi
                Frprint.Show()

            Case 4 : Close()

        End Select
    End Sub

End Class
