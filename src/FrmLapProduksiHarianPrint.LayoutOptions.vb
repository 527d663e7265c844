' Radio-button handlers switch the report's filter controls: each shows the shared label and
' combo, some show the process selector, and three retitle the label and rebind the combo to one
' of three form-level tables before sizing its columns.
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Partial Public Class FrmLapProduksiHarianPrint
    Inherits System.Windows.Forms.Form

    Dim dtLok As New DataTable
    Dim dtMesin As New DataTable
    Dim dtProses As New DataTable

    Private Sub RBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn1.Click
        ' Visible = 1 converts to True; this option leaves the caption and data source from the
        ' previously chosen option.
        If RBtn1.Checked = True Then
            Label2.Visible = 1
            CBoLok.Visible = 1
        End If
    End Sub

    Private Sub RBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn2.Click
        If RBtn2.Checked = True Then
            Label2.Visible = 1
            CBoLok.Visible = 1
            Label2.Text = "Mesin"
            ' Binding first lets the band's columns come from the new table; each width line needs
            ' that column key to exist.
            CBoLok.DataSource = dtMesin
            CBoLok.DisplayLayout.Bands(0).Columns("mesin_kode").Width = 75
            CBoLok.DisplayLayout.Bands(0).Columns("mesin_nama").Width = 150
        End If
    End Sub

    Private Sub RBtn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn3.Click
        If RBtn3.Checked = True Then
            Label2.Visible = 1
            CBoLok.Visible = 1
            Label11.Visible = 1
            CboProses.Visible = 1
        End If
    End Sub

    Private Sub RBtn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn4.Click
        If RBtn4.Checked = True Then
            Label2.Visible = 1
            CBoLok.Visible = 1
            Label11.Visible = 1
            CboProses.Visible = 1
            Label2.Text = "Line"
            CBoLok.DataSource = dtLok
            ' Only the code column is resized for the line option.
            CBoLok.DisplayLayout.Bands(0).Columns("produksi_line_kode").Width = 75
        End If
    End Sub

    Private Sub RBtn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn5.Click
        If RBtn5.Checked = True Then
            Label2.Visible = 1
            CBoLok.Visible = 1
            Label11.Visible = 1
            CboProses.Visible = 1
            Label2.Text = "Operator"
            ' The operator option binds dtProses, so that table must hold an operator_kode column.
            CBoLok.DataSource = dtProses
            CBoLok.DisplayLayout.Bands(0).Columns("operator_kode").Width = 75
        End If
    End Sub
End Class
