' Loads rows for the date range picked in DtpFrom and DtpTo by calling a stored procedure, then
' shows them in DtGrid. The result table's columns are renamed to display captions before binding.
' After binding, each row's doc_no cell is rewritten from its Total value, and columns are styled
' by position, so the procedure's column order matters.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Private cls_aray As New WELTEVIK
    Sub PviewPO()
        ' Position of the column being renamed, starting at 0 and kept in step with the For Each
        ' loop.
        Dim xno As Short
        Try

            Dim frmdate, todate, Msql, column As String
            Dim ds As New DataSet
            Dim con As New MySqlConnection
            ' The connection is built by F_con from the shared server, user, password and database
            ' settings.
            con = cls_aray.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            frmdate = DtpFrom.Value.ToString("yyyy-MM-dd")
            todate = DtpTo.Value.ToString("yyyy-MM-dd")

            ' Covers 00:00:01 of the start day through 23:59:59 of the end day, so picking the
            ' same day in both pickers covers that whole day except its first second.
            Msql = "CALL `" & SvrDB_ & "`.`" & MySql & "`(" & Chr(39) & "" & frmdate & " 00:00:01" & Chr(39) & ", " & Chr(39) & "" & todate & " 23:59:59" & Chr(39) & ");"

            Dim cmdb As New MySqlDataAdapter(Msql, con)
            Dim columns As New System.Data.DataColumn()

            cmdb.Fill(ds, "tbl_budget_prin")

            ' Names that match no case, including doc_no, keep their original name because column
            ' was preset to it.
            For Each columns In ds.Tables("tbl_budget_prin").Columns
                column = columns.ColumnName
                Select Case columns.ColumnName
                    Case "doc_no"
                    Case "doc_date"
                        column = "Purchase Date"
                    Case "customer"
                        column = "Customer"
                    Case "product_name"
                        column = "Product"
                    Case "quantity"
                        column = "Quantity"
                    Case "unit_price"
                        column = "Unit Price"
                    Case "net_total"
                        column = "Total"
                End Select
                ' Renames by index rather than through the loop variable.
                ds.Tables("tbl_budget_prin").Columns(xno).ColumnName = column
                xno = xno + 1
            Next

            DtGrid.Text = "In Progress"
            DtGrid.DataSource = ds
            DtGrid.DataMember = "tbl_budget_prin"
            Me.Name = "WELTEVIK"

            Dim pRow As UltraGridRow
            For Each pRow In DtGrid.Rows
                ' Totals of 0 to 3 become status text in doc_no; any other value leaves doc_no
                ' unchanged.
                Select Case pRow.Cells("Total").Value
                    Case 0 : pRow.Cells("doc_no").Value = ""
                    Case 1 : pRow.Cells("doc_no").Value = "In Progress"
                    Case 2 : pRow.Cells("doc_no").Value = "For Review"
                    Case 3 : pRow.Cells("doc_no").Value = "Approved"
                End Select
            Next
            ' These index-based settings assume the procedure returns at least thirteen columns in
            ' a fixed order.
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns(2).CellAppearance.ForeColor = Color.DarkGreen

            DtGrid.DisplayLayout.Bands(0).Columns(0).Format = "yyyy-MM-dd"
            DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 75

            DtGrid.DisplayLayout.Bands(0).Columns(5).Format = "yyyy-MM-dd"
            DtGrid.DisplayLayout.Bands(0).Columns(7).Format = "yyyy-MM-dd"

            DtGrid.DisplayLayout.Bands(0).Columns(9).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(10).Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns(10).MaskInput = "{LOC}nnnnnn,nn"
            DtGrid.DisplayLayout.Bands(0).Columns(11).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(12).Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns(12).MaskInput = "{LOC}nnnnnn,nn"

        Catch ex As Exception
            ' Any failure above, including a missing column, ends up here as a message box.
            Dim w As DialogResult = MessageBox.Show("Error " & ex.Message)
        End Try
    End Sub
End Class
