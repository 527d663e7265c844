' Puts the cursor in the number box when the form activates. On focus, it looks up rights for
' Ps_Group and sets the New and Delete toolbar tools from Kadd and Kdel.
Imports System.Data.OleDb
Imports System.Object
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports MySql.Data.MySqlClient

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each form instance creates its own WELTEVIKUser for the rights lookup.
    ''' </summary>
    Dim MyUser As New WELTEVIKUser
    ' Tool indexes of New and Delete.
    Const BaruKomand As Integer = 0, HapusKomand As Integer = 2

    Private Sub FrmPO_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.TBoxNo.Select()
    End Sub

    Private Sub FrmPO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Runs before the tool updates below, which read Kadd and Kdel.
        MyUser.F_frmrights(Ps_Group, FrmMain.ST(21846))
        TBarMgr.Tools.Item(BaruKomand).SharedProps.Enabled = Kadd
        If Ps_ID = Ps_User Then
            TBarMgr.Tools.Item(HapusKomand).SharedProps.Enabled = Kdel
        Else
            TBarMgr.Tools.Item(HapusKomand).SharedProps.Enabled = Kdel
        End If
    End Sub

End Class
