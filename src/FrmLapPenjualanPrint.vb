' Lets a user pick a period and optionally one sales voucher, then loads summed sales detail lines
' from MySQL into a DSLapPenjualan dataset and shows them in a report viewer. Load fills the
' voucher combo once from SalesM. BtnPreview_Click checks the dates and either builds the Detil
' report over Dtp1 to Dtp2 itself or, when RBtn2 is checked, hands off to POut. POut runs the same
' query for the single day in Dtp1 and binds a different report class. Both paths share the CN
' connection, the strSQL buffer and strAPO, and apply the same per-row quantity and discount
' arithmetic before binding.
Imports MySql.Data.MySqlClient
Public Class FrmLapPenjualanPrint
    Private CK As New WELTEVIK

    Private TR As New WELTEVIKTra
    Private US As New WELTEVIKUser

    ''' <summary>
    ''' Replaced by the connection returned from CK.F_con before each query and closed after it, so
    ''' no connection is left open between events.
    ''' </summary>
    Dim CN As New MySqlConnection
    Dim CM As MySqlCommand
    ''' <summary>
    ''' Holds the Nama / No_VC pairs shown in the voucher combo; it is filled only in Load and stays
    ''' bound as the combo's data source.
    ''' </summary>
    Dim DT As New DataTable
    ''' <summary>
    ''' Shared SQL text buffer; each query overwrites it with a plain assignment before building its
    ''' command, so no text carries over between calls.
    ''' </summary>
    Dim strSQL As String
    ' The outlet join spliced before each WHERE / ORDER BY; none here, so every outlet is read.
    Dim strAPO As String = ""


    ''' <summary>
    ''' Runs every time the form becomes active, so focus goes back to the start date picker even
    ''' when the user returns from another window.
    ''' </summary>
    Private Sub FrmLapPenjualanPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Activated
        Dtp1.Select()
    End Sub

    ''' <summary>
    ''' Calls US.F_frmrights with the same arguments as Load, repeated each time the form itself
    ''' receives focus.
    ''' </summary>
    Private Sub FrmLapPenjualanPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.GotFocus
        US.F_frmrights(Ps_Group, Me.Name)
    End Sub

    ''' <summary>
    ''' Builds the combo's table by hand as two untyped columns in the order Nama, No_VC. The
    ''' preview code reads the voucher from Cells(1), so that order has to stay.
    ''' </summary>
    Private Sub FrmLapPenjualanPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Load
        US.F_frmrights(Ps_Group, Me.Name)


        Dim CL1 As New DataColumn
        Dim CL2 As New DataColumn

        CL1.ColumnName = "Nama"
        CL2.ColumnName = "No_VC"

        DT.Columns.Add(CL1)
        DT.Columns.Add(CL2)

        CN = CK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            CN.Open()
            ' distinct collapses repeated name/voucher pairs. With strAPO empty, the text reads
            ' "from SalesM a order by Nama", and the trailing space after the alias keeps the
            ' words apart.
            strSQL = "Select distinct Nama,No_Vc from SalesM a " + strAPO + "order by Nama"
            CM = New MySqlCommand(strSQL, CN)
            Dim MyData As MySqlDataReader = CM.ExecuteReader()
            Do While MyData.Read

                Dim row As DataRow = DT.NewRow()

                ' A NULL name or voucher is stored as an empty string, so the combo never shows
                ' DBNull. Selecting a row whose No_VC is empty later counts as no filter, because
                ' the preview tests the trimmed text.
                row(0) = IIf(IsDBNull(MyData("Nama")), "", MyData("Nama"))
                row(1) = IIf(IsDBNull(MyData("No_VC")), "", MyData("No_VC"))

                DT.Rows.Add(row)
            Loop
            MyData.Close()

        Catch ex As Exception
            MessageBox.Show("Error message: " & ex.Message)
        End Try
        ' Reached after a caught exception too, so the connection closes and any rows read before
        ' the failure are still bound to the combo.
        CN.Close()

        ' Widths are set by band column index, 0 for the name and 1 for the voucher number,
        ' matching the order in which the columns were added.
        Me.CBoCus.DataSource = DT
        CBoCus.DisplayLayout.Bands(0).Columns(0).Width = 225
        CBoCus.DisplayLayout.Bands(0).Columns(1).Width = 88
    End Sub

    ''' <summary>
    ''' Toggles the criteria panel between collapsed (20) and expanded (68) and moves the viewer's
    ''' top padding by the same amount, so the report is not hidden behind the panel. Any height
    ''' other than 20 is treated as expanded and collapses.
    ''' </summary>
    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        If UltraGroupBox1.Height = 20 Then
            UltraGroupBox1.Height = 68
            LblMin.Text = "Mimimize"
            CRptV.DockPadding.Top = 68
        Else
            LblMin.Text = "Maximize"
            UltraGroupBox1.Height = 20
            CRptV.DockPadding.Top = 20
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the Detil report over the range Dtp1 to Dtp2. When RBtn2 is checked, the range check
    ''' is skipped and POut does all the work.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim strAP, strD1, strD2 As String
        Dim TDt1 As Date
        Dim ds As DSLapPenjualan

        ' The dates are compared as yyyy-MM-dd strings, so the time of day is ignored. This check
        ' is skipped for Rekap, which uses only Dtp1 while Dtp2 is hidden.
        If Not RBtn2.Checked AndAlso Dtp1.Value.ToString("yyyy-MM-dd") > Dtp2.Value.ToString("yyyy-MM-dd") Then
            ErrProv.SetError(Dtp1, "Tanggal Awal harus sama dengan Tanggal Akhir...Cek!!!")
            Dtp1.Focus()
            Exit Sub
        End If
        If RBtn2.Checked Then
            POut()
            Exit Sub
        End If
        Dim V, NC As String
        CN = New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        strD1 = TR.F_formcode("102")
        strD2 = TR.F_formcode("109")
        NC = ""
        ' A customer filter applies only when the combo has an active row. Column 1 (No_VC)
        ' decides whether to filter, and the query filters on it as well.
        If CBoCus.ActiveRow IsNot Nothing Then
            NC = CBoCus.ActiveRow.Cells(1).Text.Trim
        End If
        CN = CK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ds = New DSLapPenjualan
        Try
            CN.Open()
            ' The two query texts are identical except for the extra VC=@vc condition. A change to
            ' columns, joins or grouping has to be made in both, and in POut as well.
            If NC.Trim = "" Then
                strSQL = "Select distinct SD.No,IfNull(SD.F_Cust,'') F_Cust,Tgl,IfNull(SD.Kd_B,'') Kd_B,IfNull(Merk,'') Merk," + _
                "sum(SDD.QPC) QPC,sum(SDD.QDOS) QDOS,sum(sdd.SAT) Sat,VC,M_modal,L_satuan,Ukuran,sdd.No_Faktur,VO,HJ,Kode,"
                strSQL += "sum(Sub_Tot) Sub_Tot "
                strSQL = strSQL + _
                "from .SalesD SD inner join .SalesDD SDD on (SD.No=SDD.No and SD.Kd_B=SDD.Kd_B and SD.f_Cust=SDD.f_Cust) " + _
                "inner join .SalesM SM on SD.VC=SM.No_VC " + _
                "left join .cust c on sd.f_cust=c.kd_c " + strAPO + _
                "where Tgl Between @d1 and @d2 "
                strSQL += "group by SD.No,F_Cust,Tgl,Kd_B,Merk,VC,M_modal,L_satuan,Ukuran order by SD.No"
            Else
                strSQL = "Select distinct SD.No,IfNull(SD.F_Cust,'') F_Cust,Tgl,IfNull(SD.Kd_B,'') Kd_B,IfNull(Merk,'') Merk," + _
                "sum(SDD.QPC) QPC,sum(SDD.QDOS) QDOS,sum(sdd.SAT) Sat,VC,M_modal,L_satuan,Ukuran,sdd.No_Faktur,VO,HJ,Kode,"
                strSQL += "sum(Sub_Tot) Sub_Tot "
                strSQL = strSQL + _
                "from .SalesD SD inner join .SalesDD SDD on (SD.No=SDD.No and SD.Kd_B=SDD.Kd_B and SD.f_Cust=SDD.f_Cust) " + _
                "inner join .SalesM SM on SD.VC=SM.No_VC " + _
                "left join .cust c on sd.f_cust=c.kd_c " + strAPO + _
                "where Tgl Between @d1 and @d2 and VC=@vc "
                strSQL += "group by SD.No,F_Cust,Tgl,Kd_B,Merk,VC,M_modal,L_satuan,Ukuran order by SD.No"
            End If
            Dim Cmd As New MySqlCommand(strSQL, CN)
            ' Dates go in as yyyy-MM-dd strings, and BETWEEN includes both bounds.
            Cmd.Parameters.AddWithValue("@d1", Dtp1.Value.ToString("yyyy-MM-dd"))
            Cmd.Parameters.AddWithValue("@d2", Dtp2.Value.ToString("yyyy-MM-dd"))
            If NC.Trim <> "" Then
                ' Reached only when NC is non-empty, which means ActiveRow was not Nothing, so
                ' this second read of the same cell cannot hit a null row.
                Cmd.Parameters.AddWithValue("@vc", Me.CBoCus.ActiveRow.Cells(1).Text.Trim)
            End If
            Dim MyData As MySqlDataReader = Cmd.ExecuteReader()
            ' Each preview starts from a new DSLapPenjualan, so rows from an earlier preview never
            ' mix into this one.
            ds.Tables("TDSLapPenjualan").Clear()
            Do While MyData.Read
                ' Tgl is converted straight to a Date with no DBNull check. A NULL date raises an
                ' exception, which ends the loop and leaves only the rows read so far for the
                ' report.
                TDt1 = MyData("Tgl")
                ' M_Modal decides the unit conversion below. NULL becomes an empty string, which
                ' is handled like any value other than T.
                Dim Mdl As String = IIf(IsDBNull(MyData("M_Modal")), "", MyData("M_Modal"))
                Dim row As DataRow = ds.Tables("TDSLapPenjualan").NewRow()

                row("No") = IIf(IsDBNull(MyData("No")), "", MyData("No"))
                row("Tgl") = TDt1
                row("Kd_Cust") = IIf(IsDBNull(MyData("F_Cust")), "", MyData("F_Cust"))
                row("Kd_Brg") = IIf(IsDBNull(MyData("Kd_B")), "", MyData("Kd_B"))
                row("Merk") = IIf(IsDBNull(MyData("Merk")), "", MyData("Merk"))
                row("QPC") = IIf(IsDBNull(MyData("QPC")), 0, MyData("QPC"))
                row("QDOS") = IIf(IsDBNull(MyData("QDOS")), 0, MyData("QDOS"))
                row("Sat") = IIf(IsDBNull(MyData("Sat")), "", MyData("Sat"))
                V = IIf(IsDBNull(MyData("VO")), "", MyData("VO"))
                row("HJ") = IIf(IsDBNull(MyData("HJ")), 0, MyData("HJ"))
                row("Nota") = IIf(IsDBNull(MyData("No_Faktur")), "", MyData("No_Faktur"))

                ' For rows whose M_Modal is not T, loose QDOS units are folded into QPC at 36 per
                ' QPC on or after a fixed cutoff date and at 24 per QPC before it. Example: QPC 2
                ' and QDOS 18 give 2.5 after the cutoff and 2.75 before it. Rows marked T keep
                ' both values as read.
                If Mdl <> "T" Then
                    If TDt1.ToString("yyyy-MM-dd") >= "2014-03-11" Then
                        row("QPC") = row("QPC") + row("QDOS") / 36
                    Else
                        row("QPC") = row("QPC") + row("QDOS") / 24
                    End If
                End If
                ' Once folded, QDOS is set to 0 on both sides of the cutoff, so the same quantity
                ' is not counted twice in the report.
                If Mdl <> "T" Then
                    If TDt1.ToString("yyyy-MM-dd") >= "2014-03-11" Then
                        row("QDOS") = 0
                    Else
                        row("QDOS") = 0
                    End If
                End If
                ' Disc first holds the raw summed Sub_Tot and only becomes an amount in the block
                ' below. Netto starts as the gross QPC times HJ.
                row("Disc") = IIf(IsDBNull(MyData("Sub_Tot")), 0, MyData("Sub_Tot"))
                row("Netto") = row("QPC") * row("HJ")

                Dim dVal As Decimal = 0
                ' The QPC > 0 guard prevents a division by zero. Rows with QPC zero or below keep
                ' Disc equal to the raw Sub_Tot and Netto equal to QPC times HJ. Example: QPC 2.5,
                ' HJ 100 and Sub_Tot 0.5 give Netto 250, Disc 0.5 × 40 = 20, and a final Netto of
                ' 230.
                If row("QPC") > 0 Then
                    dVal = (row("Disc") * (row("HJ") / row("QPC")))
                    row("Disc") = dVal
                    row("Netto") = row("Netto") - row("Disc")
                End If

                row("Kode") = IIf(IsDBNull(MyData("Kode")), "", MyData("Kode"))

                ' Rows arrive ordered by SD.No and the check only sees rows already added. The
                ' first row of each No therefore keeps its database Kode, and every later row with
                ' the same No gets Kode 1.
                If ds.Tables("TDSLapPenjualan").Select("no='" & row("No") & "'").Length > 0 Then
                    row("Kode") = 1
                End If

                ds.Tables("TDSLapPenjualan").Rows.Add(row)
            Loop
            MyData.Close()

        Catch ex As Exception
            MessageBox.Show("Error message: " & ex.Message)
        End Try

        CN.Close()
        ' The report and its parameters are built even after a failed query, so the viewer then
        ' shows an empty or partial dataset.
        Dim Rpt As New RptFrmLapPenjualan
        ' The hour, minute and second are appended zero-padded. For example, 09:05:07
        ' adds "090507", so this part has a fixed width.
        strAP = "Penjualan" + Ps_User.ToUpper.Trim + "" + _
                Now.Year.ToString + _
                Microsoft.VisualBasic.Right("0" + Now.Month.ToString, 2) + _
                Microsoft.VisualBasic.Right("0" + Now.Day.ToString, 2) + "" + _
                Microsoft.VisualBasic.Right("0" + Now.TimeOfDay.Hours.ToString, 2) + _
                Microsoft.VisualBasic.Right("0" + Now.TimeOfDay.Minutes.ToString, 2) + _
                Microsoft.VisualBasic.Right("0" + Now.TimeOfDay.Seconds.ToString, 2)

        ' App carries the user-and-timestamp tag built above, and Periode prints both picker dates
        ' as dd-MMM-yyyy joined by "s/d".
        Rpt.SetDataSource(ds)
        Rpt.SetParameterValue("App", strAP)
        Rpt.SetParameterValue("Periode", Dtp1.Value.ToString("dd-MMM-yyyy") + _
                                        " s/d " + _
                                        Dtp2.Value.ToString("dd-MMM-yyyy"))
        Rpt.SetParameterValue("Header", TR.F_formcode("66"))

        CRptV.Visible = True
        SetReportSource(CRptV, Rpt)
        ' Print and export are shown only when the user's level Ps_ap11 is 1; any other value hides
        ' both.
        If Ps_ap11 = 1 Then
            Me.CRptV.ShowPrintButton = True
            Me.CRptV.ShowExportButton = True
        Else
            Me.CRptV.ShowPrintButton = False
            Me.CRptV.ShowExportButton = False
        End If
        ' The wait cursor set before the query is reset here on every path that reaches the end,
        ' including after a caught exception.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Called from BtnPreview_Click when RBtn2 is checked. It repeats the detail query for the
    ''' single day in Dtp1 and binds the rows to RptFrmLapPenjualanO.
    ''' </summary>
    Sub POut()
        Dim strAP, strD1, strD2 As String
        Dim TDt1 As Date
        Dim ds As DSLapPenjualan
        Dim V, NC As String
        CN = New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        strD1 = TR.F_formcode("102")
        strD2 = TR.F_formcode("109")
        NC = ""
        If CBoCus.ActiveRow IsNot Nothing Then
            NC = CBoCus.ActiveRow.Cells(1).Text.Trim
        End If
        CN = CK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ds = New DSLapPenjualan
        Try
            CN.Open()
            ' Both bounds of BETWEEN use @d1, so only Dtp1's day is selected and the hidden Dtp2
            ' plays no part. The two texts again differ only by VC=@vc.
            If NC.Trim = "" Then
                strSQL = "Select distinct SD.No,IfNull(SD.F_Cust,'') F_Cust,Tgl,IfNull(SD.Kd_B,'') Kd_B,IfNull(Merk,'') Merk," + _
                "sum(SDD.QPC) QPC,sum(SDD.QDOS) QDOS,sum(sdd.SAT) Sat,VC,M_modal,L_satuan,Ukuran,sdd.No_Faktur,VO,HJ,Kode,"
                strSQL += "sum(Sub_Tot) Sub_Tot "
                strSQL = strSQL + _
                "from .SalesD SD inner join .SalesDD SDD on (SD.No=SDD.No and SD.Kd_B=SDD.Kd_B and SD.f_Cust=SDD.f_Cust) " + _
                "inner join .SalesM SM on SD.VC=SM.No_VC " + _
                "left join .cust c on sd.f_cust=c.kd_c " + strAPO + _
                "where Tgl Between @d1 and @d1 "
                strSQL += "group by SD.No,F_Cust,Tgl,Kd_B,Merk,VC,M_modal,L_satuan,Ukuran " + _
                "order by SD.No"
            Else
                strSQL = "Select distinct SD.No,IfNull(SD.F_Cust,'') F_Cust,Tgl,IfNull(SD.Kd_B,'') Kd_B,IfNull(Merk,'') Merk," + _
                "sum(SDD.QPC) QPC,sum(SDD.QDOS) QDOS,sum(sdd.SAT) Sat,VC,M_modal,L_satuan,Ukuran,sdd.No_Faktur,VO,HJ,Kode,"
                strSQL += "sum(Sub_Tot) Sub_Tot "
                strSQL = strSQL + _
                "from .SalesD SD inner join .SalesDD SDD on (SD.No=SDD.No and SD.Kd_B=SDD.Kd_B and SD.f_Cust=SDD.f_Cust) " + _
                "inner join .SalesM SM on SD.VC=SM.No_VC " + _
                "left join .cust c on sd.f_cust=c.kd_c " + strAPO + _
                "where Tgl Between @d1 and @d1 and VC=@vc "
                strSQL += "group by SD.No,F_Cust,Tgl,Kd_B,Merk,VC,M_modal,L_satuan,Ukuran " + _
                "order by SD.No"
            End If
            Dim Cmd As New MySqlCommand(strSQL, CN)
            ' Only @d1 is added, because it is the only date placeholder in either query text.
            Cmd.Parameters.AddWithValue("@d1", Dtp1.Value.ToString("yyyy-MM-dd"))
            If NC.Trim <> "" Then
                Cmd.Parameters.AddWithValue("@vc", Me.CBoCus.ActiveRow.Cells(1).Text.Trim)
            End If
            Dim MyData As MySqlDataReader = Cmd.ExecuteReader()
            ds.Tables("TDSLapPenjualan").Clear()
            Do While MyData.Read
                TDt1 = MyData("Tgl")
                Dim Mdl As String = IIf(IsDBNull(MyData("M_Modal")), "", MyData("M_Modal"))
                Dim row As DataRow = ds.Tables("TDSLapPenjualan").NewRow()

                ' Row mapping, unit folding and discount arithmetic match BtnPreview_Click. The
                ' Kode column is not filled here, and no duplicate-No marking is done.
                row("No") = IIf(IsDBNull(MyData("No")), "", MyData("No"))
                row("Tgl") = TDt1
                row("Kd_Cust") = IIf(IsDBNull(MyData("F_Cust")), "", MyData("F_Cust"))
                row("Kd_Brg") = IIf(IsDBNull(MyData("Kd_B")), "", MyData("Kd_B"))
                row("Merk") = IIf(IsDBNull(MyData("Merk")), "", MyData("Merk"))
                row("QPC") = IIf(IsDBNull(MyData("QPC")), 0, MyData("QPC"))
                row("QDOS") = IIf(IsDBNull(MyData("QDOS")), 0, MyData("QDOS"))
                row("Sat") = IIf(IsDBNull(MyData("Sat")), "", MyData("Sat"))
                V = IIf(IsDBNull(MyData("VO")), "", MyData("VO"))
                row("HJ") = IIf(IsDBNull(MyData("HJ")), 0, MyData("HJ"))
                row("Nota") = IIf(IsDBNull(MyData("No_Faktur")), "", MyData("No_Faktur"))

                If Mdl <> "T" Then
                    If TDt1.ToString("yyyy-MM-dd") >= "2014-03-11" Then
                        row("QPC") = row("QPC") + row("QDOS") / 36
                    Else
                        row("QPC") = row("QPC") + row("QDOS") / 24
                    End If
                End If
                If Mdl <> "T" Then
                    If TDt1.ToString("yyyy-MM-dd") >= "2014-03-11" Then
                        row("QDOS") = 0
                    Else
                        row("QDOS") = 0
                    End If
                End If
                row("Disc") = IIf(IsDBNull(MyData("Sub_Tot")), 0, MyData("Sub_Tot"))
                row("Netto") = row("QPC") * row("HJ")

                Dim dVal As Decimal = 0
                If row("QPC") > 0 Then
                    dVal = (row("Disc") * (row("HJ") / row("QPC")))
                    row("Disc") = dVal
                    row("Netto") = row("Netto") - row("Disc")
                End If

                ds.Tables("TDSLapPenjualan").Rows.Add(row)
            Loop
            MyData.Close()

        Catch ex As Exception
            MessageBox.Show("Error message: " & ex.Message)
        End Try

        CN.Close()
        Dim Rpt As New RptFrmLapPenjualanO
        strAP = "Penjualan" + Ps_User.ToUpper.Trim + "" + _
                Now.Year.ToString + _
                Microsoft.VisualBasic.Right("0" + Now.Month.ToString, 2) + _
                Microsoft.VisualBasic.Right("0" + Now.Day.ToString, 2) + "" + _
                Microsoft.VisualBasic.Right("0" + Now.TimeOfDay.Hours.ToString, 2) + _
                Microsoft.VisualBasic.Right("0" + Now.TimeOfDay.Minutes.ToString, 2) + _
                Microsoft.VisualBasic.Right("0" + Now.TimeOfDay.Seconds.ToString, 2)

        Rpt.SetDataSource(ds)
        Rpt.SetParameterValue("App", strAP)
        ' Periode shows Dtp1 on both sides of "s/d" to match the one-day selection, and Header
        ' takes F_formcode("109") instead of "66".
        Rpt.SetParameterValue("Periode", Dtp1.Value.ToString("dd-MMM-yyyy") + _
                                        " s/d " + _
                                        Dtp1.Value.ToString("dd-MMM-yyyy"))
        Rpt.SetParameterValue("Header", TR.F_formcode("109"))

        CRptV.Visible = True
        SetReportSource(CRptV, Rpt)
        If Ps_ap11 = 1 Then
            Me.CRptV.ShowPrintButton = True
            Me.CRptV.ShowExportButton = True
        Else
            Me.CRptV.ShowPrintButton = False
            Me.CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Detil mode shows the end date picker and its label, because the Detil query reads both Dtp1
    ''' and Dtp2.
    ''' </summary>
    Private Sub RBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn1.Click
        Label1.Text = "Detil"
        Label5.Visible = True
        Dtp2.Visible = True
    End Sub

    ''' <summary>
    ''' Rekap mode hides Dtp2 and its label. In this mode POut ignores Dtp2, and BtnPreview_Click
    ''' skips its range check.
    ''' </summary>
    Private Sub RBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn2.Click
        Label1.Text = "Rekap"
        Label5.Visible = False
        Dtp2.Visible = False
    End Sub
End Class
