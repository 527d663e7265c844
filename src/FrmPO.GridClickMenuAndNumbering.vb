' Handles mouse, menu and value-change events on the purchase order grid. Clicking an empty grid
' adds one blank DTPO row and moves into its KodeItem cell. Opening the product menu fills the
' active cell through FBrw, then calls PUnit with the row's PartNo and takes ItemNo from DTunit.
' Radio and date changes rerun phitung.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data.SqlClient
Imports System.Data


Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    Dim DTunit As New DataTable

    Private Sub GrdPO_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GrdPO.MouseClick
        If GrdPO.Rows.Count = 0 Then
            Dim drdt As DataRow = DTPO.NewRow
            drdt("NamaItem") = ""
            drdt("Jumlah") = 0
            DTPO.Rows.Add(drdt)
            GrdPO.Refresh()
            GrdPO.Rows(0).Activate()
            GrdPO.ActiveRow.Cells("KodeItem").Activate()
            ' Tab is sent after the KodeItem cell is activated.
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub CMnProduk_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMnProduk.Opening
        Try
            ' Only column indexes 2 and 4 trigger a lookup. Any failure, such as having no active
            ' cell, lands in the empty Catch and the menu still opens.
            Select Case GrdPO.ActiveCell.Column.Index
                Case 2
                    GrdPO.ActiveCell.Value = FBrw("NAMABARANGFG", GrdPO.ActiveCell.Text)
                Case 4
                    GrdPO.ActiveCell.Value = FBrw("ALIAS", GrdPO.ActiveCell.Text)
            End Select
            If GrdPO.ActiveRow.Cells("PartNo").Value.ToString.Trim <> "" Then
                PUnit(GrdPO.ActiveRow.Cells("PartNo").Value)
                ' Only the first DTunit row supplies ItemNo.
                If DTunit.Rows.Count > 0 Then
                    GrdPO.ActiveRow.Cells("ItemNo").Value = DTunit.Rows(0).Item("ItemNo")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub RBtn3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn3.CheckedChanged
        phitung("ACOSTOWH")
    End Sub
   Function FNoUrut() As Integer
       Dim Nomor As Integer = 0
       If GrdPO.Rows.Count > 0 Then
          
           ' The descending sort puts the highest IDPROD first, so the loop reads one row. IDPROD
           ' values 3, 7 and 5 give 7, which returns 8, and an empty grid returns 1.
           Dim Datarow() = DTPO.Select("", "IDPROD desc")
           For i As Integer = 0 To Datarow.Length - 1
               Nomor = Datarow(i).Item("IDPROD")
               Exit For
           Next
       End If
       Nomor = Nomor + 1
        Return Nomor
    End Function

    Private Sub DtpTgl_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpTgl.ValueChanged
        phitung("")
    End Sub
End Class
