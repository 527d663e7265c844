' Two report builders fill the form's shared grid with sales totals for the range chosen in the
' two date pickers and for the current branch: one totals by product group, the other by product.
' Each gets a connection from the db helper, builds a MySQL query with the dates written into the
' text and the branch bound as a parameter, then fills a DataSet table named "Table". It renames
' the columns to display headings by their SQL alias, binds the grid and styles columns by
' position. Column indexes used for styling follow the SELECT order, so the query and the styling
' must change together.
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports MySql.Data.MySqlClient
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by both report methods as their only source of connections, through F_con.
    ''' </summary>
    Private db As New WELTEVIK
    Public Sub PviewTtp()
        Try
            Dim Dt As New DataSet()
            Dim MsCon As New MySqlConnection
            ' The connection created on the line above is replaced by the one F_con returns. Fill
            ' opens a closed connection for the call and closes it again, but leaves an already
            ' open one open.
            MsCon = db.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Dim MySqlX As String
            ' Dates are sent as yyyy-MM-dd text, which MySQL reads as date literals, and BETWEEN
            ' includes both ends.
            Dim StartDate As String = DtpFrom.Value.ToString("yyyy-MM-dd")
            Dim EndDate As String = DtpTo.Value.ToString("yyyy-MM-dd")
            ' The outer query sums sell.total_price per sh_group_code_2 for sales in range with
            ' non-zero status. Derived table b sums returns dated in range per the same code. The
            ' return is shown negated, and netprice is sales minus returns, so sales of 1000 with
            ' returns of 150 give total_price 1000, return_price -150 and netprice 850. Because
            ' the join starts from sell, a group with returns but no sales in range gets no row.
            MySqlX = "SELECT " _
                & SvrDB_ & ".sh_group.sh_group_code_2,sh_group.sh_group_name, " _
                & "SUM(sell.total_price) AS total_price, " _
                & "(IFNULL(b.return_price,0)*-1) AS return_price, SUM(sell.total_price)-IFNULL(b.return_price,0) AS netprice " _
                & "FROM " & SvrDB_ & ".sell  " _
                & "LEFT JOIN " & SvrDB_ & ".po_sell ON sell.po_sell_code = po_sell.po_sell_code " _
                & "LEFT JOIN " & SvrDB_ & ".sh_group ON sell.product_group = sh_group.sh_group_code  " _
                & "LEFT JOIN (SELECT " _
                & "sh_group.sh_group_code_2,sh_group.sh_group_name,SUM(sell_return.total_price) AS return_price " _
                & "FROM " & SvrDB_ & ".sell   " _
                & "LEFT JOIN " & SvrDB_ & ".sell_return ON sell_return.sell_code = sell.sell_code  " _
                & "LEFT JOIN " & SvrDB_ & ".sh_group ON sell.product_group = sh_group.sh_group_code  " _
                & "WHERE (return_date BETWEEN '" & StartDate & "' AND '" & EndDate & "') AND (sell.status<>0) " _
                & "AND sell.branch_code = @BranchCode " _
                & "GROUP BY sh_group.sh_group_code_2 " _
                & ") AS b ON sh_group.sh_group_code_2=b.sh_group_code_2 " _
                & "WHERE (selldate BETWEEN '" & StartDate & "' AND '" & EndDate & "') AND (sell.status<>0) " _
                & "AND sell.branch_code = @BranchCode " _
                & "GROUP BY sh_group.sh_group_code_2"

            Dim MyAdapter As MySqlDataAdapter = New MySqlDataAdapter(MySqlX, MsCon)
            ' One binding serves both @BranchCode placeholders, in the subquery and in the outer
            ' WHERE.
            MyAdapter.SelectCommand.Parameters.AddWithValue("@BranchCode", KodeCabang)
            Dim dr As DataColumn
            ' sID starts at 0 and moves in step with the loop, so each rename hits the column
            ' being examined.
            Dim sID As Int16
            ' Fill creates "Table" with its columns in SELECT order, which the positional styling
            ' below relies on.
            Dim rint As Integer = MyAdapter.Fill(Dt, "Table")
            Dim sHead As String
            For Each dr In Dt.Tables("Table").Columns
                sHead = dr.ColumnName
                ' A column whose alias is not listed keeps its SQL name as its heading.
                Select Case dr.ColumnName
                    Case "sh_group_code_2"
                        sHead = "รหัส"
                    Case "sh_group_name"
                        sHead = "ชื่อกลุ่ม"
                    Case "total_price"
                        sHead = "ยอดสุทธิ"
                    Case "return_price"
                        sHead = "ลดหนี้ขายใน"
                    Case "netprice"
                        sHead = "ยอดขาย"
                End Select
                Dt.Tables("Table").Columns(sID).ColumnName = sHead
                sID = sID + 1
            Next
            DtGrid.Text = "ยอดขายสินค้า แยกตามกลุ่มสินค้า"
            ' DataMember is needed as well as DataSource to pick the named table inside the
            ' DataSet.
            DtGrid.DataSource = Dt
            DtGrid.DataMember = "Table"

            Me.Name = "ยอดขายสินค้า แยกตามกลุ่มสินค้า"
            ' The final column order is code 0, name 1, total 2, return 3, net 4, so bold goes to
            ' the return column and green to the net column.
            DtGrid.DisplayLayout.Bands(0).Columns(3).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns(4).CellAppearance.ForeColor = Color.DarkGreen

            ' With "#,##.00", 1234.5 shows as 1,234.50 and 0.5 as .50, because # drops a leading
            ' zero.
            DtGrid.DisplayLayout.Bands(0).Columns(4).Format = "#,##.00"

            DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 150
            DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 50

        Catch ex As Exception
            ' Every exception ends here and is shown with its message, so nothing is rethrown to
            ' the caller.
            Dim Result As DialogResult = MessageBox.Show("ไม่สามารถแสดงรายการได้ เนื่องจาก : " & ex.Message)
        End Try
    End Sub
    Public Sub PviewSP()
        Try
            Dim Dt As New DataSet()
            Dim MsCon As New MySqlConnection
            MsCon = db.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim MySqlX As String
            Dim StartDate As String = DtpFrom.Value.ToString("yyyy-MM-dd")
            Dim EndDate As String = DtpTo.Value.ToString("yyyy-MM-dd")
            ' The outer query totals each product within its group name. Derived tables b and c
            ' are the same per-product return subquery, with b giving return_price and c giving
            ' return_qty, both negated in the output. AVG(sell.price) is a plain mean of line
            ' prices, so lines at 10 for 1 unit and 20 for 9 units give 15, not 19. In MySQL,
            ' CONCAT yields NULL when either name part is NULL.
            MySqlX = "SELECT " _
                & SvrDB_ & ".sh_group.sh_group_code_2,sh_group.sh_group_name,sell.product_code," _
                & "CONCAT(sh_product.sh_product_name,' ',sh_product_detail.sh_product_detail_name) AS product, " _
                & "sh_unit.unit_name,SUM(sell.total_qty) AS total_qty, " _
                & "AVG(sell.price) AS price, " _
                & "SUM(sell.total_price) AS total_price, " _
                & "(IFNULL(c.return_qty,0)*-1) AS return_qty,(IFNULL(b.return_price,0)*-1) AS return_price, " _
                & "SUM(sell.total_price)-IFNULL(b.return_price,0) AS netprice " _
                & "FROM " & SvrDB_ & ".sell  " _
                & "LEFT JOIN " & SvrDB_ & ".po_sell ON sell.po_sell_code = po_sell.po_sell_code " _
                & "LEFT JOIN " & SvrDB_ & ".sh_group ON sell.product_group = sh_group.sh_group_code  " _
                & "LEFT JOIN " & SvrDB_ & ".sh_product ON sell.product_code = sh_product.sh_product_code " _
                & "LEFT JOIN " & SvrDB_ & ".sh_product_detail ON sell.product_detail= sh_product_detail.sh_product_detail_code " _
                & "LEFT JOIN " & SvrDB_ & ".sh_unit ON sell.unit_code = sh_unit.unit_code  " _
                & "LEFT JOIN (SELECT sell_return.product_code, contact.contact_name,sell_return.return_code," _
                & "DATE_FORMAT(sell_return.return_date, '%d/%m/%Y') AS dd,SUM(sell_return.total_qty) AS return_qty," _
                & "SUM(sell_return.total_price) AS return_price " _
                & "FROM " & SvrDB_ & ".sell   " _
                & "LEFT JOIN " & SvrDB_ & ".sell_return ON sell_return.sell_code = sell.sell_code  " _
                & "LEFT JOIN " & SvrDB_ & ".contact ON sell_return.cus_code = contact.contact_code  " _
                & "WHERE (return_date BETWEEN '" & StartDate & "' AND '" & EndDate & "') AND (sell.status<>0) " _
                & "AND sell.branch_code = @BranchCode " _
                & "GROUP BY sell_return.product_code " _
                & ") AS b ON sell.product_code=b.product_code " _
                & "LEFT JOIN (SELECT sell_return.product_code, contact.contact_name,sell_return.return_code," _
                & "DATE_FORMAT(sell_return.return_date, '%d/%m/%Y') AS dd,SUM(sell_return.total_qty) AS return_qty," _
                & "SUM(sell_return.total_price) AS return_price " _
                & "FROM " & SvrDB_ & ".sell   " _
                & "LEFT JOIN " & SvrDB_ & ".sell_return ON sell_return.sell_code = sell.sell_code  " _
                & "LEFT JOIN " & SvrDB_ & ".contact ON sell_return.cus_code = contact.contact_code  " _
                & "WHERE (return_date BETWEEN '" & StartDate & "' AND '" & EndDate & "') AND (sell.status<>0) " _
                & "AND sell.branch_code = @BranchCode " _
                & "GROUP BY sell_return.product_code " _
                & ") AS c ON sell.product_code=c.product_code " _
                & "WHERE (selldate BETWEEN '" & StartDate & "' AND '" & EndDate & "') AND (sell.status<>0) " _
                & "AND sell.branch_code = @BranchCode " _
                & "GROUP BY sh_group.sh_group_name,sell.product_code ORDER BY sh_group.sh_group_name,product_code"
            Dim MyAdapter As MySqlDataAdapter = New MySqlDataAdapter(MySqlX, MsCon)
            ' Bound once for all three @BranchCode placeholders, in b, in c and in the outer
            ' WHERE.
            MyAdapter.SelectCommand.Parameters.AddWithValue("@BranchCode", KodeCabang)
            Dim dr As DataColumn
            Dim sID As Int16
            Dim rint As Integer = MyAdapter.Fill(Dt, "Table")
            Dim sHead As String
            ' Renames work the same way as in PviewTtp, matching on the alias and writing by
            ' position through sID.
            For Each dr In Dt.Tables("Table").Columns
                sHead = dr.ColumnName
                Select Case dr.ColumnName
                    Case "product_code"
                        sHead = "รหัส"
                    Case "sh_group_code_2"
                        sHead = "กลุ่ม"
                    Case "sh_group_name"
                        sHead = "ชื่อกลุ่ม"
                    Case "product"
                        sHead = "ชื่อสินค้า"
                    Case "unit_code"
                        sHead = "หน่วย"
                    Case "unit_name"
                        sHead = "หน่วย"
                    Case "total_qty"
                        sHead = "จำนวนขาย"
                    Case "unit_qty"
                        sHead = "จำนวนขาย"
                    Case "price"
                        sHead = "ราคา/หน่วย"
                    Case "total_price"
                        sHead = "ยอดสุทธิ"
                    Case "return_qty"
                        sHead = "จำนวนคืน"
                    Case "return_price"
                        sHead = "ลดหนี้ขายใน"
                    Case "netprice"
                        sHead = "ยอดขาย"
                    Case "comment"
                        sHead = "หมายเหตุ"
                End Select
                Dt.Tables("Table").Columns(sID).ColumnName = sHead
                sID = sID + 1
            Next
            DtGrid.Text = "ยอดขายสินค้า แยกตามสินค้า"
            DtGrid.DataSource = Dt
            DtGrid.DataMember = "Table"

            Me.Name = "ยอดขายสินค้า แยกตามสินค้า"
            ' Column order is group code 0, group name 1, product code 2, product 3, unit 4, qty
            ' 5, price 6, total 7, return qty 8, return price 9, net 10, so bold goes to the
            ' average price and green to the return price.
            DtGrid.DisplayLayout.Bands(0).Columns(6).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns(9).CellAppearance.ForeColor = Color.DarkGreen

            ' "#,##" shows quantities as whole numbers with separators, and a zero quantity shows
            ' as blank.
            DtGrid.DisplayLayout.Bands(0).Columns(5).Format = "#,##"
            DtGrid.DisplayLayout.Bands(0).Columns(7).Format = "#,##.00"
            DtGrid.DisplayLayout.Bands(0).Columns(8).Format = "#,##"
            DtGrid.DisplayLayout.Bands(0).Columns(9).Format = "#,##.00"
            DtGrid.DisplayLayout.Bands(0).Columns(10).Format = "#,##.00"

            ' Column 1 is the group name and column 3 is the product description.
            DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 50
            DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 80
        Catch ex As Exception
            ' The handling is the same as in PviewTtp, and if the error comes after binding, the
            ' grid keeps the new data.
            Dim Result As DialogResult = MessageBox.Show("ไม่สามารถแสดงรายการได้ เนื่องจาก : " & ex.Message)
        End Try
    End Sub


End Class
