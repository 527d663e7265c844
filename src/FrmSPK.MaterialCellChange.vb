' Enables the save tool after a material grid edit only when Ps_ID10 is "ADM" and modestatus is
' "UT", clearing the active row's Terima_Barang flag first if it was set.
#Region "Imports"

Imports System
Imports System.Data.Sql
Imports System.Windows.forms
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports VB = Microsoft.VisualBasic

#End Region

Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

#Region "Deklarasi"

    ''' <summary>
    ''' Only "UT" lets grid edits enable saving; Nothing or any other value leaves the toolbar as
    ''' is.
    ''' </summary>
    Private modestatus As String

#End Region

#Region "Event"

    ''' <summary>
    ''' Runs on every edit to any cell in the grid.
    ''' </summary>
    Private Sub GrdBahan_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdBahan.CellChange
        If e.Cell.DataChanged = True Then
            If GrdBahan.ActiveRow.Cells("Terima_Barang").Value = False Then
                If Ps_ID10 = "ADM" And modestatus = "UT" Then
                    TBarMgr.Tools(cmdsave).SharedProps.Enabled = True
                Else
                End If

            Else
                ' An already-set Terima_Barang flag is reset to False before save is enabled.
                If Ps_ID10 = "ADM" And modestatus = "UT" Then
                    GrdBahan.ActiveRow.Cells("Terima_Barang").Value = False
                    TBarMgr.Tools(cmdsave).SharedProps.Enabled = True
                Else
                End If

            End If

        Else
        End If

    End Sub

#End Region

End Class
