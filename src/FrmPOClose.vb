' When the form is shown, it loads the current year's supply PO rows for the user's area into an
' Infragistics grid and relabels the column headers. Each row carries the customer's short name
' and any matching receipt from two receiving tables. Ticking or unticking the isorder checkbox
' writes straight back to t_po_supply_temp for the active row's order. Each handler opens its own
' MySQL connection through F_con, and both reuse the SQL_Param field. Grid columns are addressed
' by position, so the layout depends on the query's column order.
Option Explicit On
Imports MySql.Data.MySqlClient

Public Class FrmPOClose
    Dim ClsWELTEVIK As New WELTEVIK
    Dim ClsTra As New WELTEVIKTra
    Dim ClsUser As New WELTEVIKUser
    Dim cn As New MySql.Data.MySqlClient.MySqlConnection
    Dim SQL_Param As String
    Dim cmd As MySqlCommand

    Private Sub DtGrid_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DtGrid.CellChange
        ' CellChange fires during editing, so the update runs only once the cell's value has
        ' actually changed.
        If e.Cell.DataChanged Then
            Dim col As String = e.Cell.Column.Key.ToLower
            If col = "isorder" Then
                Dim cn2 As New MySqlConnection
                Dim cmd2 As New MySqlCommand
                cn2 = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    cn2.Open()
                    ' The checkbox text "True" stores selesai 1, and anything else stores 2. This
                    ' matches the load query, which shows 'True' only when selesai is 1. Only
                    ' these constants are concatenated into the SQL, while the user and order
                    ' values go in as parameters.
                    SQL_Param = "update t_po_supply_temp set selesai = " & _
                                IIf(e.Cell.Text = "True", 1, 2) & ",updated=now(), " & _
                                "uuser=@uuser, uid=@uid where no_order=@no_order "
                    cmd2 = New MySqlCommand(SQL_Param, cn2)
                    cmd2.Parameters.AddWithValue("@uuser", Ps_User)
                    cmd2.Parameters.AddWithValue("@uid", Ps_ID)
                    ' The order number comes from cell index 1 of the active row, not from e.Cell.
                    ' Every t_po_supply_temp row with that no_order is updated.
                    cmd2.Parameters.AddWithValue("@no_order", DtGrid.ActiveRow.Cells(1).Text.Trim)
                    cmd2.ExecuteNonQuery()
                Catch ex As Exception
                    MessageBox.Show("EROR Update PO Closing : " & ex.Message)
                End Try
                ' The connection is closed and disposed after the Try block, so this runs even
                ' when the update failed and its error was shown.
                cn2.Close()
                cn2.Dispose()
            End If

        End If

    End Sub

    Private Sub FrmPOClose_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Dim ds As New DataSet
            Dim cn As New MySqlConnection
            cn = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            ' isorder turns selesai into 'True'/'False' text for the checkbox column. ket_status
            ' maps flag_outstanding: null or 0, then 1, 2, 3, 5 and 50 each get a label, and any
            ' other value gets an empty string. Receipts from both tables are combined with UNION
            ' ALL and left-joined, so POs without a receipt still appear. GROUP BY no_order
            ' collapses several receipts into one row per order.
            SQL_Param = "select a.*,b.nm_customer_short,if(a.selesai=1,'True','False') as isorder," & _
                        "if(a.flag_outstanding is null or a.flag_outstanding=0,'Klik Untuk Create PO',if(a.flag_outstanding=1,'Outstanding PO lebih dari 3 hari',if(a.flag_outstanding=2,'Outstanding PO Kurang dari 3 hari',if(a.flag_outstanding=3,'Ready Receive Goods',if(a.flag_outstanding=5,'Completed',if(a.flag_outstanding=50,'Closing PO','')))))) as ket_status,dtR.ket_soRh,no_penerimaan from " & _
                        "(select * from t_po_supply_temp where YEAR(tgl_order)=YEAR(CURDATE()) and id_area=@id_area) a " & _
                        "INNER JOIN " & _
                        "(select customer_id,nm_customer_short from master_customer) b on a.kode_client = b.customer_id " & _
                        "LEFT JOIN (SELECT id_so,tgl_kirim,ket_soRh,no_penerimaan from t_penerimaan_afco " & _
                        "UNION ALL SELECT id_so,tgl_kirim,ket_soRh,no_penerimaan FROM t_penerimaan_warehouse)dtR ON dtR.id_so=a.no_order group by no_order "

            ' The connection is never opened explicitly; Fill opens and closes it itself.
            Dim da As New MySqlDataAdapter(SQL_Param, cn)
            da.SelectCommand.Parameters.AddWithValue("@id_area", KodeCabang)
            Dim myCol As New DataColumn

            da.Fill(ds, "qry")
            Dim Head, ColumnName As String
            Dim idx As Short
            ' idx advances alongside the For Each so the column being renamed matches myCol. Names
            ' with no Case keep their database name.
            For Each myCol In ds.Tables("qry").Columns
                Head = myCol.ColumnName
                ColumnName = myCol.ColumnName
                Select Case ColumnName
                    Case "nm_customer"
                        Head = "KONSUMEN"
                    Case "no_order"
                        Head = "NO PO"
                    Case "no_so"
                        Head = "No SO"
                    Case "tgl_kirim"
                        Head = "TANGGAL RECEIVE"
                    Case "tgl_order"
                        Head = "TANGGAL PO"
                    Case "id_area"
                        Head = "AREA"
                    Case "nm_area"
                        Head = "NAMA AREA"
                    Case "order_rutin"
                        Head = "RUTIN"
                    Case "nilai"
                        Head = "NILAI"
                    Case "status_pembayaran"
                        Head = "STATUS PEMBEAYARAN"
                    Case "ket_status"
                        Head = "KETERANGAN"
                End Select
                ' isorder is never renamed, so the key that DtGrid_CellChange checks for still
                ' matches after this loop.
                ds.Tables("qry").Columns(idx).ColumnName = Head
                idx += 1
            Next

            DtGrid.DataSource = ds
            DtGrid.DataMember = "qry"

            Me.Name = "FrmORcl"
            ' Cell 0's value selects the text written into cell 2; for example, 1 writes the
            ' "sudah closing kasir" message. Values other than 0 to 3 leave cell 2 unchanged.
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In DtGrid.Rows
                Dim copyValue As Object = row.Cells(0).Value

                If copyValue = 0 Then
                    row.Cells(2).Value = ""
                ElseIf copyValue = 1 Then
                    row.Cells(2).Value = "sudah closing kasir, Tdk bisa die closing lagi"
                ElseIf copyValue = 2 Then
                    row.Cells(2).Value = "Pembayaran system invoice oho"
                ElseIf copyValue = 3 Then
                    row.Cells(2).Value = "Pembayaran tunai, beli tunai marketing jasa gratis"
                End If
            Next
            ' Column 0 becomes a checkbox and column 30 gets a tint. The following widths, formats
            ' and masks are all set by index, so they shift if the query's columns change.
            DtGrid.DisplayLayout.Bands(0).Columns.Item(0).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            DtGrid.DisplayLayout.Bands(0).Columns.Item(30).CellAppearance.BackColor = Color.Honeydew
            DtGrid.DisplayLayout.Bands(0).Columns.Item(1).Width = 120
            DtGrid.DisplayLayout.Bands(0).Columns.Item(1).Format = "dd/MM/y HH:mm"
            DtGrid.DisplayLayout.Bands(0).Columns.Item(2).Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns.Item(2).Format = "dd/MM/y HH:mm"
            DtGrid.DisplayLayout.Bands(0).Columns.Item(4).Format = "dd/MM/y HH:mm"
            DtGrid.DisplayLayout.Bands(0).Columns.Item(7).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns.Item(14).Width = 120
            DtGrid.DisplayLayout.Bands(0).Columns.Item(14).MaskInput = "{date}{time}:{LOC}{LOC}"
        Catch ex As Exception
            ' Any failure during connecting, querying, renaming or layout ends up here as one
            ' message box.
            MessageBox.Show("EROR Tampil Data PO Closing : " & ex.Message)
        End Try
    End Sub
End Class
