' Builds and previews incoming-goods reports in a report viewer. Load fills the supplier combo
' from the supplier table, and the purchase checkbox switches the form between two report modes.
' The preview button either stacks receipt rows from tpb, tpk and tpt, or hands off to PPembelian,
' which reads purchase rows from tpb with discount and divisor adjustments. Both paths check the
' date range, fill DT_LapGeneral in a fresh DsLapGudang, set the header parameters and attach the
' report to CRptV. The state they share is the sReffKosong exclusion value and the tb supplier
' table built in Load.
Imports MySql.Data.MySqlClient

''' <summary>
''' Report form for incoming goods. The general report merges three receipt tables, and the purchase
''' report reads tpb with discount and divisor adjustments. Print and export depend on
''' the user's level Ps_ap11.
''' </summary>
Public Class FrmLapPemasukkanPrint

#Region " Inisialisasi Variable "
    ''' <summary>
    ''' all supplies connections through F_con, alTran supplies form codes through F_formcode, and
    ''' alu applies group rights through F_frmrights.
    ''' </summary>
    Dim all As New WELTEVIK
    Dim alTran As New WELTEVIKTra
    Dim alu As New WELTEVIKUser
    ''' <summary>
    ''' Con, Cmd and s serve only the supplier query in Load; each report method opens its own local
    ''' connection.
    ''' </summary>
    Dim Con As New MySqlConnection
    Dim Cmd As MySqlCommand
    Dim s As String
    ''' <summary>
    ''' Supplier rows bound to CBoSup, with Nama as the first column and Supplier Code as the
    ''' second; PPembelian reads the first cell of the selected row.
    ''' </summary>
    Private tb As New DataTable
    ' The Reff of no supplier: rows carrying it are left out of the lists.
    Dim sReffKosong As String = ""
#End Region

    Private Sub FrmLapPemasukkanPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Puts focus on the start date each time the form is activated.
        Dtp1.Select()
    End Sub

    Private Sub FrmLapPemasukkanPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Reapplies the group's rights for Gudang whenever the form gets focus, as Load also does.
        alu.F_frmrights(Ps_Group, "Gudang")
    End Sub

    Private Sub ChkPembelian_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPembelian.CheckedChanged
        ' Clearing the supplier on every toggle keeps a supplier picked earlier from carrying into
        ' the next purchase report.
        CBoSup.Text = ""
        ' Purchase mode preselects type SP and enables the supplier filter; general mode resets
        ' the type to Semua, which BtnPreview treats as no Jenis filter, and locks both combos.
        If ChkPembelian.Checked Then
            CBoxJenis.Text = "SP"
            CBoxJenis.Enabled = True
            CBoSup.Enabled = True
            Label3.Enabled = True
        Else
            CBoxJenis.Text = "Semua"
            CBoxJenis.Enabled = False
            CBoSup.Enabled = False
            Label3.Enabled = False
        End If
    End Sub

    Private Sub FrmLapPemasukkanPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        alu.F_frmrights(Ps_Group, "Gudang")
        ' The supplier filter stays disabled until ChkPembelian is checked.
        CBoSup.Enabled = False
        Label3.Enabled = False

        Dim ds1 As New DataColumn
        Dim ds2 As New DataColumn

        ds1.ColumnName = "Nama"
        ds2.ColumnName = "Supplier Code"

        tb.Columns.Add(ds1)
        tb.Columns.Add(ds2)

        ' Errors while opening or reading are shown in a message box; Con.Close still runs after
        ' the Try, and the combo is bound to whatever rows were read.
        Con = all.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Con.Open()

            s = "SELECT Reff, Description" & _
                " FROM supplier" & _
                " WHERE Reff<>@reff" & _
                " ORDER BY Description"

            Cmd = New MySqlCommand(s, Con)
            Cmd.Parameters.AddWithValue("@reff", sReffKosong)
            Dim dr As MySqlDataReader = Cmd.ExecuteReader

            Do While dr.Read

                Dim Dnew As DataRow = tb.NewRow

                ' Null descriptions and references become empty strings, so every row holds text.
                Dnew(0) = (IIf(IsDBNull(dr.Item("Description")) = True, "", dr.Item("Description")))
                Dnew(1) = (IIf(IsDBNull(dr.Item("Reff")) = True, "", dr.Item("Reff")))

                tb.Rows.Add(Dnew)

            Loop

            dr.Close()

        Catch ex As Exception
            MessageBox.Show("Error Message..." & vbCrLf & ex.Message)

        End Try
        Con.Close()

        CBoSup.DataSource = tb
        ' The widths address columns by index, so they depend on the order in which the columns
        ' were added above.
        CBoSup.DisplayLayout.Bands(0).Columns(0).Width = 250
        CBoSup.DisplayLayout.Bands(0).Columns(1).Width = 150

    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' A height of exactly 163 collapses the panel to 28 and removes the viewer's top padding;
        ' any other height expands it to 163 with 150 padding.
        If UltraGroupBox1.Height = 163 Then
            UltraGroupBox1.Height = 28
            LblMin.Text = "Show..."
            CRptV.DockPadding.Top = 0
        Else
            LblMin.Text = "Hide"
            UltraGroupBox1.Height = 163
            CRptV.DockPadding.Top = 150
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Purchase mode goes entirely through PPembelian, which does its own date check and builds
        ' its own report.
        If ChkPembelian.Checked Then
            PPembelian()
            Exit Sub
        End If

        Dim Filter As String
        Dim inv, forCode As String
        Dim StrHeader As String, strPeriode As String

        ' The yyyyMMdd strings are fixed width, so comparing them as text orders them as dates; a
        ' start after the end flags Dtp1 and stops before any query runs.
        If Dtp1.Value.ToString("yyyyMMdd") > Dtp2.Value.ToString("yyyyMMdd") Then
            ErrProv.SetError(Dtp1, "Wrong Date Input!")
            Dtp1.Focus()
            Exit Sub
        End If

        Dim cn As New MySqlConnection

        Me.Cursor = Cursors.WaitCursor
        Filter = ""
        inv = ""
        forCode = alTran.F_formcode("GSP")

        ' An empty type or Semua leaves inv empty, which selects the unfiltered query; any other
        ' text, such as SP, adds Jenis=@inv to all three branches.
        If CBoxJenis.Text.Trim <> "" Then
            If CBoxJenis.Text.Trim <> "Semua" Then
                inv = CBoxJenis.Text.Trim
            End If
        End If

        cn = all.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim dst As New DsLapGudang
        Try
            cn.Open()

            ' The three SELECTs list the same columns in the same order so UNION ALL can stack
            ' them; rows found in more than one table are all kept, and the final ORDER BY sorts
            ' the combined set.
            If inv.Trim = "" Then
                Filter = "select Invoice, Date, No, Reff, Terima, Kirim, RmQty, Ket, Supir, Rak, Harga, Exp, Disc, Print"
                Filter += " from tpb"
                ' DATE_FORMAT drops the time part, so BETWEEN includes both end days whatever the
                ' time of day.
                Filter = Filter & " where tpb.Reff<>@reff and (DATE_FORMAT(Date,'%Y%m%d') between @d1 and @d2)"
                Filter += " union all select Invoice, Date, No, Reff, Terima, Kirim, RmQty, Ket, Supir, Rak, Harga, Exp, Disc, Print"
                Filter += " from tpk"
                Filter = Filter & " where tpk.Reff<>@reff and (DATE_FORMAT(Date,'%Y%m%d') between @d1 and @d2)"
                Filter += " union all select Invoice, Date, No, Reff, Terima, Kirim, RmQty, Ket, Supir, Rak, Harga, Exp, Disc, Print"
                Filter += " from tpt"
                Filter = Filter & " where tpt.Reff<>@reff and (DATE_FORMAT(Date,'%Y%m%d') between @d1 and @d2)"
                Filter += " order by Date, Invoice, Reff desc"
            Else
                Filter = "select Invoice, Date, No, Reff, Terima, Kirim, RmQty, Ket, Supir, Rak, Harga, Exp, Disc, Print"
                Filter += " from tpb"
                Filter = Filter & " where tpb.Reff<>@reff and (DATE_FORMAT(Date,'%Y%m%d') between @d1 and @d2) and Jenis=@inv"
                Filter += " union all select Invoice, Date, No, Reff, Terima, Kirim, RmQty, Ket, Supir, Rak, Harga, Exp, Disc, Print"
                Filter += " from tpk"
                Filter = Filter & " where tpk.Reff<>@reff and (DATE_FORMAT(Date,'%Y%m%d') between @d1 and @d2) and Jenis=@inv"
                Filter += " union all select Invoice, Date, No, Reff, Terima, Kirim, RmQty, Ket, Supir, Rak, Harga, Exp, Disc, Print"
                Filter += " from tpt"
                Filter = Filter & " where tpt.Reff<>@reff and (DATE_FORMAT(Date,'%Y%m%d') between @d1 and @d2) and Jenis=@inv"
                Filter += " order by Date, Invoice, Reff desc"
            End If

            ' A CommandTimeout of 0 lets the union query run without a time limit.
            Dim cm As New MySqlCommand(Filter, cn) With {.CommandTimeout = 0}
            cm.Parameters.AddWithValue("@reff", sReffKosong)
            cm.Parameters.AddWithValue("@d1", Dtp1.Value.ToString("yyyyMMdd"))
            cm.Parameters.AddWithValue("@d2", Dtp2.Value.ToString("yyyyMMdd"))
            cm.Parameters.AddWithValue("@inv", inv)
            Dim dr As MySqlDataReader = cm.ExecuteReader

            Dim Dnew As DataRow

            dst.Tables("DT_LapGeneral").Clear()
            Do While dr.Read

                Dnew = dst.Tables("DT_LapGeneral").NewRow
                Dnew("TypeInv") = (IIf(IsDBNull(dr.Item("Invoice")) = True, "", dr.Item("Invoice")))
                Dnew("Date") = dr.Item("Date")
                Dnew("No") = (IIf(IsDBNull(dr.Item("No")) = True, "", dr.Item("No")))
                Dnew("Reff") = (IIf(IsDBNull(dr.Item("Reff")) = True, "", dr.Item("Reff")))
                ' A non-empty reference gets the GSP form code and a dot in front, so code C and
                ' Reff 123 give C.123; empty references stay empty.
                If Dnew("Reff") <> "" Then
                    Dnew("Reff") = forCode & "." & Dnew("Reff")
                End If
                Dnew("Receive") = (IIf(IsDBNull(dr.Item("Terima")) = True, "", dr.Item("Terima")))
                Dnew("Send") = (IIf(IsDBNull(dr.Item("Kirim")) = True, "", dr.Item("Kirim")))
                ' Here the report's Description column carries RmQty, while PPembelian fills it
                ' from tpb.Text.
                Dnew("Description") = (IIf(IsDBNull(dr.Item("RmQty")) = True, "", dr.Item("RmQty")))
                Dnew("Activities") = (IIf(IsDBNull(dr.Item("Ket")) = True, "", dr.Item("Ket")))
                Dnew("reff2") = (IIf(IsDBNull(dr.Item("Supir")) = True, "", dr.Item("Supir")))
                Dnew("Nomor") = (IIf(IsDBNull(dr.Item("Rak")) = True, "", dr.Item("Rak")))
                Dnew("nominal") = (IIf(IsDBNull(dr.Item("Harga")) = True, 0, dr.Item("Harga")))
                Dnew("ExpDate") = (IIf(IsDBNull(dr.Item("Exp")) = True, "", dr.Item("Exp")))
                Dnew("nominal3") = (IIf(IsDBNull(dr.Item("Disc")) = True, 0, dr.Item("Disc")))
                Dnew("Print") = (IIf(IsDBNull(dr.Item("Print")) = True, "", dr.Item("Print")))
                dst.Tables("DT_LapGeneral").Rows.Add(Dnew)

            Loop
            dr.Close()

        Catch ex As Exception
            MessageBox.Show("Error Message..." & vbCrLf & ex.Message)

        End Try
        ' Because the close comes after the Try, a failed query still leads to a report, built
        ' from the rows read before the error.
        cn.Close()

        Dim Rpt As New RptFrmLapPemasukanPrint

        ' Date and time parts are padded to two digits: 09:05:07 renders as "090507".
        StrHeader = "Report Generate " & Ps_comID.ToUpper.Trim & " " & Now.Year & Microsoft.VisualBasic.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & " " & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Seconds, 2)

        ' The period line joins both dates in dd-MMM-yyyy form with S/D between them.
        strPeriode = Dtp1.Value.ToString("dd-MMM-yyyy") & " S/D " & Dtp2.Value.ToString("dd-MMM-yyyy")

        Rpt.SetDataSource(dst)
        Rpt.SetParameterValue("Header", StrHeader)
        Rpt.SetParameterValue("Header2", strPeriode)
        ' ForCode uses the GSI form code, not the GSP code that prefixes references.
        Rpt.SetParameterValue("ForCode", alTran.F_formcode("GSI"))

        CRptV.Visible = True
        SetReportSource(CRptV, Rpt)
        ' Print and export buttons appear only when the user's level Ps_ap11 is 1.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the purchase report from tpb, optionally for one supplier, and computes a net
    ''' subtotal for each row. BtnPreview calls it when ChkPembelian is checked.
    ''' </summary>
    Sub PPembelian()
        Dim Filter As String
        Dim inv, forCode, sup As String
        Dim StrHeader As String, strPeriode As String
        Dim tg1, tg2 As Date

        If Dtp1.Value.ToString("yyyyMMdd") > Dtp2.Value.ToString("yyyyMMdd") Then
            ErrProv.SetError(Dtp1, "Wrong Date Input!")
            Dtp1.Focus()
            Exit Sub
        End If

        Dim cn As New MySqlConnection

        Me.Cursor = Cursors.WaitCursor
        Filter = ""
        inv = ""
        forCode = alTran.F_formcode("GSP")

        If CBoxJenis.Text.Trim <> "" Then
            If CBoxJenis.Text.Trim <> "Semua" Then
                inv = CBoxJenis.Text.Trim
            End If
        End If
        sup = ""
        ' A supplier filter applies only when the combo has text and a selected row; the first
        ' cell of that row, filled from Description in Load, is compared with tpb.Sup.
        If CBoSup.Text.Trim <> "" AndAlso CBoSup.ActiveRow IsNot Nothing Then
            sup = CBoSup.ActiveRow.Cells(0).Text.Trim
        End If

        cn = all.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim dst As New DsLapGudang
        Try
            cn.Open()

            ' The left joins walk from tpb through t_pbo and t_pot to pot to fetch pot.Date as
            ' _pot; a tpb row with no match keeps a null _pot, and a row matched more than once
            ' appears once per match.
            Filter = "select tpb.Invoice, tpb.Date, tpb.No, tpb.Reff, tpb.Terima, tpb.Kirim, tpb.Text, tpb.Ket, tpb.Supir, tpb.Rak, tpb.Harga, tpb.Exp, tpb.Disc, tpb.Print, tpb.TotDisc, tpb.DisPersen, tpb.IdPrint, pot.Date As _pot"
            Filter += " from tpb left join t_pbo on t_pbo.tpb=tpb.Invoice" & _
                " left join t_pot on t_pot.pbo=t_pbo.Invoice" & _
                " left join pot on pot.Invoice=t_pot.pot"
            Filter = Filter & " where tpb.Reff<>@reff and (DATE_FORMAT(tpb.Date,'%Y%m%d') between @d1 and @d2)"

            ' Without a supplier the Sup clause is left out and rows for every supplier are
            ' listed.
            If sup <> "" Then
                Filter = Filter & " and tpb.Sup=@sup"
            End If

            Filter += " order by tpb.Date, tpb.Invoice, tpb.Reff desc"

            Dim cm As New MySqlCommand(Filter, cn)
            cm.Parameters.AddWithValue("@reff", sReffKosong)
            cm.Parameters.AddWithValue("@d1", Dtp1.Value.ToString("yyyyMMdd"))
            cm.Parameters.AddWithValue("@d2", Dtp2.Value.ToString("yyyyMMdd"))
            cm.Parameters.AddWithValue("@sup", sup)
            Dim dr As MySqlDataReader = cm.ExecuteReader

            Dim Dnew As DataRow

            dst.Tables("DT_LapGeneral").Clear()
            Do While dr.Read
                tg1 = dr("Date")
                ' tg2 is the joined pot date when there is one, otherwise the receipt date; it
                ' decides the divisor below and is stored in the logo column.
                tg2 = IIf(IsDBNull(dr("_pot")), tg1, dr("_pot"))

                Dnew = dst.Tables("DT_LapGeneral").NewRow
                Dnew("TypeInv") = (IIf(IsDBNull(dr.Item("Invoice")) = True, "", dr.Item("Invoice")))
                Dnew("Date") = tg1
                Dnew("No") = (IIf(IsDBNull(dr.Item("No")) = True, "", dr.Item("No")))
                Dnew("Reff") = (IIf(IsDBNull(dr.Item("Reff")) = True, "", dr.Item("Reff")))
                If Dnew("Reff") <> "" Then
                    Dnew("Reff") = forCode & "." & Dnew("Reff")
                End If
                Dnew("Receive") = (IIf(IsDBNull(dr.Item("Terima")) = True, "", dr.Item("Terima")))
                Dnew("Send") = (IIf(IsDBNull(dr.Item("Kirim")) = True, "", dr.Item("Kirim")))
                Dnew("Description") = (IIf(IsDBNull(dr.Item("Text")) = True, "", dr.Item("Text")))
                Dnew("Activities") = (IIf(IsDBNull(dr.Item("Ket")) = True, "", dr.Item("Ket")))
                Dnew("reff2") = (IIf(IsDBNull(dr.Item("Supir")) = True, "", dr.Item("Supir")))
                Dnew("Nomor") = (IIf(IsDBNull(dr.Item("Rak")) = True, "", dr.Item("Rak")))
                Dnew("nominal") = (IIf(IsDBNull(dr.Item("Harga")) = True, 0, dr.Item("Harga")))
                Dnew("ExpDate") = (IIf(IsDBNull(dr.Item("Exp")) = True, "", dr.Item("Exp")))
                Dnew("nominal3") = (IIf(IsDBNull(dr.Item("Disc")) = True, 0, dr.Item("Disc")))
                Dnew("Print") = (IIf(IsDBNull(dr.Item("Print")) = True, "", dr.Item("Print")))
                Dnew("nominal4") = (IIf(IsDBNull(dr.Item("TotDisc")) = True, 0, dr.Item("TotDisc")))
                Dnew("amount3") = (IIf(IsDBNull(dr.Item("DisPersen")) = True, 0, dr.Item("DisPersen")))
                Dnew("IdPrint") = (IIf(IsDBNull(dr.Item("IdPrint")) = True, "", dr.Item("IdPrint")))

                ' Subtot starts as price times received quantity; for example, Harga 1000 and
                ' Terima 5 give 5000.
                Dnew("Subtot") = Dnew("nominal") * Dnew("Receive")

                Dnew("logo") = tg2

                ' A positive DisPersen takes off that percentage, so 10 turns 5000 into 4500; zero
                ' or a negative value leaves Subtot unchanged.
                If Dnew("amount3") > 0 Then
                    Dnew("Subtot") -= Dnew("Subtot") * (Dnew("amount3") / 100)
                End If

                ' Only rows with IdPrint Price or Baru are divided. A tg2 on or after the cutoff
                ' in the comparison divides by 1.1, so 4500 becomes about 4090.91, and an earlier
                ' tg2 divides by 1.11, giving about 4054.05. The yyyyMMdd text compares in date
                ' order.
                If Dnew("IdPrint") = "Price" Or Dnew("IdPrint") = "Baru" Then
                    If tg2.ToString("yyyyMMdd") >= "20190401" Then
                        Dnew("Subtot") = Dnew("Subtot") / 1.1
                    Else
                        Dnew("Subtot") = Dnew("Subtot") / 1.11
                    End If

                End If

                dst.Tables("DT_LapGeneral").Rows.Add(Dnew)

            Loop
            dr.Close()

        Catch ex As Exception
            MessageBox.Show("Error Message..." & vbCrLf & ex.Message)

        End Try
        cn.Close()

        ' Uses the second report layout with the same three parameters as the general report.
        Dim Rpt As New RptFrmLapPemasukanPrint1

        StrHeader = "Report Generate " & Ps_comID.ToUpper.Trim & " " & Now.Year & Microsoft.VisualBasic.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & " " & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Seconds, 2)

        strPeriode = Dtp1.Value.ToString("dd-MMM-yyyy") & " S/D " & Dtp2.Value.ToString("dd-MMM-yyyy")

        Rpt.SetDataSource(dst)
        Rpt.SetParameterValue("Header", StrHeader)
        Rpt.SetParameterValue("Header2", strPeriode)
        Rpt.SetParameterValue("ForCode", alTran.F_formcode("GSI"))

        CRptV.Visible = True
        SetReportSource(CRptV, Rpt)
        ' Print and export follow the same Ps_ap11 rule as the general report.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If

        Me.Cursor = Cursors.Default

    End Sub
End Class
