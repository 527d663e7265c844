' Puts keyboard focus on TBoxNo whenever the form becomes the active window.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires on every activation, including a return from another window, not only the first
    ''' display.
    ''' </summary>
    Private Sub FrmSM_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        TBoxNo.Focus()
    End Sub


End Class
