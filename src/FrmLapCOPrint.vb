' Builds a consignment sales report for the current group and shows it in a report viewer. On load
' the form fills the customer drop-down with the group's consignment accounts. On Preview it reads
' the chosen dates, the optional customer and the price check box, then runs one of two queries
' and turns each result row into a row of a DSLapPenjualan table. That table is bound to one of
' four report classes. RBtn1 (period) and RBtn2 (single date) pick both the SQL date filter and
' the report, and their click handlers show or hide the second date picker to match.
Imports MySql.Data.MySqlClient
Public Class FrmLapCOPrint
    Dim Kons As New WELTEVIK
    Dim KonsDB As New WELTEVIKTra
    Dim KonsUsr As New WELTEVIKUser
    Dim Con As New MySqlConnection
    Dim CMD As MySqlCommand
    ''' <summary>
    ''' Customer list for CBoCus, with columns Pelanggan (account code) and Nama (name); it is
    ''' filled once in Load and never refilled.
    ''' </summary>
    Private dt As New DataTable
    Dim strSQL As String

    Private Sub FrmLapCOPrint_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub

    Private Sub FrmLapCOPrint_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        ' Rights are applied again each time the form gets focus, with the same group and form
        ' name as at load.
        KonsUsr.F_frmrights(Ps_Group, Me.Name)
    End Sub

    Private Sub FrmLapCOPrint_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        KonsUsr.F_frmrights(Ps_Group, Me.Name)
        ' Columns are created before any row is added, and Preview later reads column 0 as the
        ' customer code.
        Dim Col As New DataColumn
        Dim Col2 As New DataColumn
        Col.ColumnName = "Pelanggan"
        Col2.ColumnName = "Nama"
        dt.Columns.Add(Col)
        dt.Columns.Add(Col2)
        Con = Kons.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Con.Open()
            ' Only accounts flagged as consignment whose category equals the user's group are
            ' listed.
            strSQL = "SELECT c.def,c.name FROM chartofaccount c WHERE c.category = @grp and c.consigment = '1' ORDER BY c.type_,c.group_,c.category,c.def"
            CMD = New MySqlCommand(strSQL, Con)
            CMD.Parameters.AddWithValue("@grp", Ps_Group)
            Dim rsData As MySqlDataReader
            rsData = CMD.ExecuteReader
            While rsData.Read
                Dim drow As DataRow
                drow = dt.NewRow
                ' Null codes or names become empty strings, so the grid shows blanks instead of
                ' failing on DBNull.
                drow(0) = IIf(IsDBNull(rsData("def")), "", rsData("def"))
                drow(1) = IIf(IsDBNull(rsData("name")), "", rsData("name"))
                dt.Rows.Add(drow)
            End While
            rsData.Close()
        Catch ex As Exception
            Call MessageBox.Show("Error : " & ex.Message)
        End Try
        Con.Close()
        ' The band columns are addressed by index 0 and 1, matching the order in which the two
        ' columns were added above.
        CBoCus.DataSource = dt

        CBoCus.DisplayLayout.Bands(0).Columns(0).Width = 60
        CBoCus.DisplayLayout.Bands(0).Columns(1).Width = 180
    End Sub

    Private Sub LblMin_Click(sender As System.Object, e As System.EventArgs) Handles LblMin.Click
        ' The group box toggles between 37 and 73 pixels high, and the viewer's top padding of 36
        ' follows that difference (73 - 37 = 36).
        If UltraGroupBox1.Height = 37 Then
            UltraGroupBox1.Height = 73
            LblMin.Text = "▲"
            CRptV.DockPadding.Top = 36
        Else
            LblMin.Text = "▼"
            UltraGroupBox1.Height = 37
            CRptV.DockPadding.Top = 0
        End If
    End Sub

    Private Sub Btnexit_Click(sender As System.Object, e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(sender As Object, e As System.EventArgs) Handles BtnPreview.Click
        Dim strTanggal2 As String = Dtp1.Value.ToString("yyyy/MM/dd")
        Dim strTanggal3 As String = Dtp2.Value.ToString("yyyy/MM/dd")
        ' Both dates are formatted year first, with zero-padded month and day, so comparing the
        ' strings gives the same order as comparing the dates. The check runs only in period
        ' mode, because Dtp2 is hidden in single-date mode.
        If RBtn1.Checked AndAlso strTanggal2 > strTanggal3 Then
            ErrProv.SetError(Dtp1, "Tanggal 1 tidak boleh lebih besar dari tanggal 2")
            Dtp1.Focus()
            Exit Sub
        End If
        Dim Conn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        ' This prefix is put before every reference number; for example, a prefix P and trnumb 105
        ' give "P-105".
        Dim Comp As String = KonsDB.F_formcode("999")
        Dim SQL As String = ""
        Dim Cutomer As String = ""
        Dim saya As Date
        ' A customer filter applies only when the combo has text and an active row, and it uses
        ' that row's code column.
        If CBoCus.Text.Trim <> "" AndAlso CBoCus.ActiveRow IsNot Nothing Then
            Cutomer = CBoCus.ActiveRow.Cells(0).Text.Trim
        End If
        Conn = Kons.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim DSLapJual As DSLapPenjualan
        DSLapJual = New DSLapPenjualan
        Try
            Conn.Open()


            ' With no customer chosen, every transaction of the group is listed, joined to its
            ' account by dropping the first three characters of custid; for example, an
            ' 8-character custid keeps its last 5 characters to compare with c.def.
            If Cutomer.Trim = "" Then

                SQL = "SELECT t.trid,t.trnumb AS noref,t.trdate,c.name,t.custaddress,t.value4,i.cdscode,i.qty,t.cost,i.discval1,t.paytype,t.payamount,t.discval1,i.instockval "
                SQL += "FROM transaksiitem AS i, chartofaccount As c, transaksi AS t "
                SQL += "WHERE i.trid= t.trid AND RIGHT(t.custid,LENGTH(t.custid)-3)  = c.def "
                SQL += "AND t.groups = @grp AND ("
                ' Each date branch closes the parenthesis opened on the line above. Single-date
                ' mode matches any trdate whose text starts with "yyyy-MM-dd", so times on that
                ' day also match.
                If RBtn1.Checked Then
                    SQL += "t.trdate >= @tgl1 "
                    SQL += "AND t.trdate <= @tgl2) "
                End If
                If RBtn2.Checked Then
                    SQL += "t.trdate LIKE @tgllike) "
                End If
                SQL += "ORDER BY t.trnumb"
            Else


                ' Item payamount and discval1 are renamed inside D, so the reader's payamount
                ' comes from CashIn. A sale is listed only if a trdesc '02' transaction for the
                ' same customer, in the same dates, has the same reference number.
                SQL = "SELECT D.*,CashIn.payamount FROM (SELECT t.trid,t.trnumb AS noref,t.trdate,c.name,t.custaddress,t.value4,i.cdscode,i.qty,t.cost,i.discval1,t.paytype,t.payamount AS tpayamount,t.discval1 AS tdiscval1,i.instockval "
                SQL += "FROM transaksiitem AS i, chartofaccount As c, transaksi AS t "
                SQL += "WHERE i.trid= t.trid AND RIGHT(t.custid,LENGTH(t.custid)-3) = c.def "
                SQL += "AND t.groups = @grp AND RIGHT(t.custid,LENGTH(t.custid)-3) = @cust AND ("
                If RBtn1.Checked Then
                    SQL += "t.trdate >= @tgl1 "
                    SQL += "AND t.trdate <= @tgl2) "
                End If
                If RBtn2.Checked Then
                    SQL += "t.trdate LIKE @tgllike) "
                End If
                SQL += "ORDER BY t.trnumb ) AS D, "
                SQL += "(SELECT tc.trnumb,tc.payamount "
                SQL += "FROM transaksi tc WHERE tc.trdesc='02' and RIGHT(tc.custid,LENGTH(tc.custid)-3) = @cust AND ("
                If RBtn1.Checked Then
                    SQL += "tc.trdate >= @tgl1 "
                    SQL += "AND tc.trdate <= @tgl2)"
                End If
                If RBtn2.Checked Then
                    SQL += "tc.trdate LIKE @tgllike) "
                End If
                SQL += ") As CashIn where D.noref = CashIn.trnumb ORDER BY D.noref"
            End If
            ' All five parameters are added whatever the SQL contains. They use dash-separated
            ' dates, unlike the slash strings compared above.
            CMD = New MySqlCommand(SQL, Conn)
            CMD.Parameters.AddWithValue("@grp", Ps_Group)
            CMD.Parameters.AddWithValue("@cust", Cutomer.Trim)
            CMD.Parameters.AddWithValue("@tgl1", Dtp1.Value.ToString("yyyy-MM-dd"))
            CMD.Parameters.AddWithValue("@tgl2", Dtp2.Value.ToString("yyyy-MM-dd"))
            CMD.Parameters.AddWithValue("@tgllike", Dtp1.Value.ToString("yyyy-MM-dd") & "%")
            Dim rsData2 As MySqlDataReader
            rsData2 = CMD.ExecuteReader
            DSLapJual.Tables("DTLapPenjualan").Clear()
            While rsData2.Read
                saya = rsData2("trdate")
                Dim drow As DataRow
                drow = DSLapJual.Tables("DTLapPenjualan").NewRow
                drow("Pelanggan") = IIf(IsDBNull(rsData2("name")), "", rsData2("name"))
                drow("noref") = Comp & "-" & rsData2("noref")
                drow("trdate") = saya
                ' A null value4 becomes "C", and custaddress fills the kons column.
                drow("stsown") = IIf(IsDBNull(rsData2("value4")), "C", rsData2("value4"))
                drow("cdscode") = IIf(IsDBNull(rsData2("cdscode")), "", rsData2("cdscode"))
                drow("cost") = IIf(IsDBNull(rsData2("cost")), "0", rsData2("cost"))
                drow("sold") = 0
                drow("retur") = 0
                drow("discval1") = IIf(IsDBNull(rsData2("discval1")), 0, rsData2("discval1"))
                drow("kons") = IIf(IsDBNull(rsData2("custaddress")), 0, rsData2("custaddress"))
                ' qty, trid and payamount are read with GetDecimal and no null check.
                drow("sisa") = rsData2.GetDecimal("qty")
                drow("tm") = IIf(IsDBNull(rsData2("paytype")), "", rsData2("paytype"))
                drow("trid") = rsData2.GetDecimal("trid")
                drow("instockval") = IIf(IsDBNull(rsData2("instockval")), 0, rsData2("instockval"))

                drow("payamount") = rsData2.GetDecimal("payamount")
                If drow("instockval") > 0 Then
                    drow("payamount") = (drow("payamount") * drow("instockval")) - drow("discval1")
                End If
                If drow("sisa") > 0 Then
                    drow("retur") = drow("instockval") - drow("sisa")
                    drow("payamount") = (drow("payamount") * drow("sisa")) - ((drow("payamount") * drow("instockval")) + drow("discval1"))
                End If

                drow("nm_brg") = ""
                drow("cost") = IIf(IsDBNull(rsData2("cost")), "0", rsData2("cost"))

                If IIf(drow("sisa") > 0, drow("instockval"), 0) - drow("sisa") > 0 Then
                    drow("sold") = IIf(drow("sisa") > 0, drow("instockval"), 0) - drow("sisa")
                    drow("payamount") = drow("payamount") - (drow("payamount") * drow("instockval"))
                End If
                If drow("discval1") > 0 Then
                    drow("payamount") = drow("payamount") - (drow("payamount") * drow("discval1"))
                End If

                DSLapJual.Tables("DTLapPenjualan").Rows.Add(drow)
            End While
            rsData2.Close()

        Catch ex As Exception
            Call MessageBox.Show("Error : " & ex.Message)
        End Try
        Conn.Close()

        'Preview Laporan
        Dim Par As String
        Dim Par2 As String
        ' The report class follows both choices: without prices, RptFrmLapCOPrintA for a period
        ' and RptFrmLapCOPrint for one date; with prices, RptFrmLapCOPrint1A and
        ' RptFrmLapCOPrint1. All four get the same dataset and parameters.
        If CBoxPrice.Checked = False Then
            If RBtn1.Checked Then
                Dim rp As New RptFrmLapCOPrintA
                ' Str puts a leading space before positive numbers and does not pad them, so the
                ' year, hours, minutes and seconds each carry a space and 9 hours 5 minutes print
                ' as " 9: 5". Month and day are padded to two digits.
                Par = "Nama : " & Ps_comID.ToUpper().Trim() & " / Printed On : " & Str(Now.Year)
                Par += Microsoft.VisualBasic.Right("00" & Now.Month, 2)
                Par += Microsoft.VisualBasic.Right("00" & Now.Day, 2) & "/"
                Par += Str(Now.TimeOfDay.Hours) & ":"
                Par += Str(Now.TimeOfDay.Minutes) & ":"
                Par += Str(Now.TimeOfDay.Seconds)
                ' Both dates are shown, even in single-date mode where Dtp2 is hidden.
                Par2 = "Periode : " & Dtp1.Value.ToString("dd.MMM.yyyy") & " s/d " & Dtp2.Value.ToString("dd.MMM.yyyy")
                rp.SetDataSource(DSLapJual)
                rp.SetParameterValue("Par", Par)
                rp.SetParameterValue("Par2", Par2)
                CRptV.Visible = True
                SetReportSource(CRptV, rp)
                ' Print and export buttons appear only when the user's level Ps_ap11 is 1.
                If Ps_ap11 = 1 Then
                    CRptV.ShowPrintButton = True
                    CRptV.ShowExportButton = True
                Else
                    CRptV.ShowPrintButton = False
                    CRptV.ShowExportButton = False
                End If
            End If
            If RBtn2.Checked Then
                Dim rp As New RptFrmLapCOPrint
                Par = "Nama : " & Ps_comID.ToUpper().Trim() & " / Printed On : " & Str(Now.Year)
                Par += Microsoft.VisualBasic.Right("00" & Now.Month, 2)
                Par += Microsoft.VisualBasic.Right("00" & Now.Day, 2) & "/"
                Par += Str(Now.TimeOfDay.Hours) & ":"
                Par += Str(Now.TimeOfDay.Minutes) & ":"
                Par += Str(Now.TimeOfDay.Seconds)
                Par2 = "Periode : " & Dtp1.Value.ToString("dd.MMM.yyyy") & " s/d " & Dtp2.Value.ToString("dd.MMM.yyyy")
                rp.SetDataSource(DSLapJual)
                rp.SetParameterValue("Par", Par)
                rp.SetParameterValue("Par2", Par2)
                CRptV.Visible = True
                SetReportSource(CRptV, rp)
                If Ps_ap11 = 1 Then
                    CRptV.ShowPrintButton = True
                    CRptV.ShowExportButton = True
                Else
                    CRptV.ShowPrintButton = False
                    CRptV.ShowExportButton = False
                End If
            End If

        Else
            If RBtn1.Checked Then
                Dim rp As New RptFrmLapCOPrint1A
                Par = "Nama : " & Ps_comID.ToUpper().Trim() & " / Printed On : " & Str(Now.Year)
                Par += Microsoft.VisualBasic.Right("00" & Now.Month, 2)
                Par += Microsoft.VisualBasic.Right("00" & Now.Day, 2) & "/"
                Par += Str(Now.TimeOfDay.Hours) & ":"
                Par += Str(Now.TimeOfDay.Minutes) & ":"
                Par += Str(Now.TimeOfDay.Seconds)
                Par2 = "Periode : " & Dtp1.Value.ToString("dd.MMM.yyyy") & " s/d " & Dtp2.Value.ToString("dd.MMM.yyyy")
                rp.SetDataSource(DSLapJual)
                rp.SetParameterValue("Par", Par)
                rp.SetParameterValue("Par2", Par2)
                CRptV.Visible = True
                SetReportSource(CRptV, rp)
                If Ps_ap11 = 1 Then
                    CRptV.ShowPrintButton = True
                    CRptV.ShowExportButton = True
                Else
                    CRptV.ShowPrintButton = False
                    CRptV.ShowExportButton = False
                End If
            End If
            If RBtn2.Checked Then
                Dim rp As New RptFrmLapCOPrint1
                Par = "Nama : " & Ps_comID.ToUpper().Trim() & " / Printed On : " & Str(Now.Year)
                Par += Microsoft.VisualBasic.Right("00" & Now.Month, 2)
                Par += Microsoft.VisualBasic.Right("00" & Now.Day, 2) & "/"
                Par += Str(Now.TimeOfDay.Hours) & ":"
                Par += Str(Now.TimeOfDay.Minutes) & ":"
                Par += Str(Now.TimeOfDay.Seconds)
                Par2 = "Periode : " & Dtp1.Value.ToString("dd.MMM.yyyy") & " s/d " & Dtp2.Value.ToString("dd.MMM.yyyy")
                rp.SetDataSource(DSLapJual)
                rp.SetParameterValue("Par", Par)
                rp.SetParameterValue("Par2", Par2)
                CRptV.Visible = True
                SetReportSource(CRptV, rp)
                If Ps_ap11 = 1 Then
                    CRptV.ShowPrintButton = True
                    CRptV.ShowExportButton = True
                Else
                    CRptV.ShowPrintButton = False
                    CRptV.ShowExportButton = False
                End If
            End If
        End If
        ' The wait cursor is restored only here, after a report has been bound. If the query
        ' failed, the report still shows the rows read before the error.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RBtn1_Click(sender As Object, e As System.EventArgs) Handles RBtn1.Click
        Label1.Text = "Periode Tanggal :"
        Label5.Visible = True
        Dtp2.Visible = True
    End Sub

    Private Sub RBtn2_Click(sender As Object, e As System.EventArgs) Handles RBtn2.Click
        Label1.Text = "Tanggal :"
        Label5.Visible = False
        Dtp2.Visible = False
    End Sub
End Class
