Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient

Partial Public Class FrmFaktur
    Inherits System.Windows.Forms.Form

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
        ' Must stay before the toolbar lines below, so rights_add and rights_edit are read only
        ' after this call has run for Auth.Fak and frm_noseq.
        F_frmrights(Auth.Fak, frm_noseq)
        ' Any value other than FALSE turns Add on, so the flag does not have to be exactly TRUE.
        TBarMgr.Tools(ADD).SharedProps.Enabled = rights_add <> FALSE
        If Auth.LvlUsr = ADM Then
            TBarMgr.Tools(EDIT).SharedProps.Enabled = rights_edit <> FALSE
        Else
            TBarMgr.Tools(EDIT).SharedProps.Enabled = rights_edit <> FALSE
        End If
    End Sub

End Class
