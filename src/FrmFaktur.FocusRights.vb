Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient

Partial Public Class FrmFaktur
    Inherits System.Windows.Forms.Form

    ' The toolbar's keys for add (save) and edit (delete), and the admin level of Ps_ap11.
    Dim ADD As String = "CmdUbah", EDIT As String = "CmdHapus", ADM As Integer = 1

    ''' <summary>
    ''' Activated runs each time the form becomes the active window, so the cursor goes back to the
    ''' invoice number box whenever the user returns to this screen.
    ''' </summary>
    Private Sub FrmFaktur_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TBoxNo.Focus()
    End Sub

    ''' <summary>
    ''' Rights are fetched each time this handler runs, not once at load, so the Add and Edit
    ''' buttons follow the flags as they stand at that moment.
    ''' </summary>
    Private Sub FrmFaktur_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Must stay before the toolbar lines below, so RightsVar.Kadd and Kedit are read only
        ' after this call has run for Ps_ID10 and Me.Name.
        WELTEVIKUser.F_frmrights(Ps_ID10, Me.Name)
        ' Any value other than FALSE turns Add on, so the flag does not have to be exactly TRUE.
        TBarMgr.Tools(ADD).SharedProps.Enabled = RightsVar.Kadd <> FALSE
        If Ps_ap11 = ADM Then
            TBarMgr.Tools(EDIT).SharedProps.Enabled = RightsVar.Kedit <> FALSE
        Else
            TBarMgr.Tools(EDIT).SharedProps.Enabled = RightsVar.Kedit <> FALSE
        End If
    End Sub

End Class
