Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Object
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinEditors
Partial Public Class FrmTT
    Inherits System.Windows.Forms.Form

    Dim UsrCode As New WELTEVIKUser
    ' The user a loaded receipt belongs to (none loaded: nobody).
    Dim uname As String = ""

    ''' <summary>
    ''' Button states are recomputed every time the form is activated or gets focus, so they always reflect the
    ''' current values of Ps_User, RightsVar.Kadd and RightsVar.Kdel rather than those at load time.
    ''' </summary>
    Private Sub FrmTT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.Activated
        UsrCode.F_frmrights(Ps_ID10, Me.Name)

        ' "BtnSimpan" and "BtnDel" must match the tool keys defined on TBarMgr.
        TBarMgr.Tools("BtnSimpan").SharedProps.Enabled = RightsVar.Kadd
        ' When Ps_User equals uname, delete follows the same flag as save (Kadd); otherwise it
        ' follows Kdel.
        If Ps_User = uname Then
            TBarMgr.Tools("BtnDel").SharedProps.Enabled = RightsVar.Kadd
        Else
            TBarMgr.Tools("BtnDel").SharedProps.Enabled = RightsVar.Kdel
        End If
    End Sub

    Private Sub FrmTT_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so switching back to this form always moves the cursor to the
        ' number field, even if another control last had focus.
        TBoxNo.Select()
    End Sub


End Class
