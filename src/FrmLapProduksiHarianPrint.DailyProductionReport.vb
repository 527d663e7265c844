' Builds the daily production report by querying production rows for a date range and joining them
' to their master tables over MySQL. PPH1 copies the result into the DataLaporHarian table of a
' typed dataset and binds that dataset to one of two Crystal Reports in the CRptV viewer. RBtn1
' and RBtn2 choose both the query variant and the report class. An optional process name can
' filter either layout, and an optional location can filter the second. Printing and export on the
' viewer are switched on only when Ps_ap11 equals 1.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic.Logging
Partial Public Class FrmLapProduksiHarianPrint
    Inherits Form

    ''' <summary>
    ''' Shows a wait cursor while it runs and restores it at the end. If opening, querying or
    ''' reading fails, the error appears in a message box, but execution carries on: the connection
    ''' is closed and the report is still bound with whatever rows were loaded before the failure.
    ''' </summary>
    Sub PPH1()
        Dim Cn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim Sql As String = ""
        Cn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim FltLokasiID As String = ""
        ' The location filter comes from the lok_id cell of the selected row, not from the
        ' displayed text. It stays empty when the box is blank or no row is active, and an empty
        ' value means no location condition is added later.
        If CBoLok.Text.Trim <> "" AndAlso CBoLok.ActiveRow IsNot Nothing Then FltLokasiID = CBoLok.ActiveRow.Cells("lok_id").Text.Trim
        Dim DSR As New DSLapProduksi
        Dim DR As MySqlDataReader

        Try
            Cn.Open()
            If RBtn1.Checked = True Then
                ' The comma-separated FROM list acts as a set of inner joins. A production row
                ' with no match in any one of the seven master tables is therefore left out of the
                ' report entirely. This layout ignores the location choice.
                Sql = "Select A.r_nomor,DATE_FORMAT(A.r_tanggal,'%d-%m-%Y %H:%i') as r_tanggal,B.k_nama,A.r_berat,D.br_nama,A.r_tot_berat,"
                Sql = Sql & "E.p_nama,A.pst_nama,A.pst_index,F.s_nama,"
                Sql = Sql & "G.cust_kode,G.cust_nama,"
                Sql = Sql & "H.lok_nama,A.r_operator,I.prs_nama,A.r_masuk,A.r_keluar,A.r_ket,A.r_posted "
                Sql = Sql & "from dttproduksi A,"
                Sql = Sql & "masterpotongan B,masterstandard F,"
                Sql = Sql & "masterbarang D,masterprodukjenis E,mastercustomer G,masterlokasi H,masterproduk I "
                Sql = Sql & "Where A.r_tanggal >= @Tgl1 "
                Sql = Sql & "And A.r_tanggal <= @Tgl2 "
                Sql = Sql & "And A.r_nomor = B.k_nomor "
                Sql = Sql & "and A.b_kode = D.br_kode "
                Sql = Sql & "and A.pst_pr = E.p_nama "
                Sql = Sql & "and A.s_standard = F.s_kode "
                Sql = Sql & "and A.cust_kode = G.cust_kode "
                Sql = Sql & "and A.r_lokerja = H.lok_kode "
                Sql = Sql & "and A.prs_kode = I.prs_kode "
                ' The process condition is added only when the text is non-empty. It is matched
                ' exactly against prs_nama with no trimming, so a stray space in the combo text
                ' becomes part of the value compared.
                If CboProses.Text <> "" Then
                    Sql = Sql & " AND prs_nama=@Proses"
                End If
            End If

            If RBtn2.Checked = True Then
                ' With no location chosen, the query is identical to the first layout's. Otherwise
                ' an extra condition requires r_lokerja to equal the selected lok_id.
                If FltLokasiID.Trim = "" Then
                    Sql = "Select A.r_nomor,DATE_FORMAT(A.r_tanggal,'%d-%m-%Y %H:%i') as r_tanggal,B.k_nama,A.r_berat,D.br_nama,A.r_tot_berat,"
                    Sql = Sql & "E.p_nama,A.pst_nama,A.pst_index,F.s_nama,"
                    Sql = Sql & "G.cust_kode,G.cust_nama,"
                    Sql = Sql & "H.lok_nama,A.r_operator,I.prs_nama,A.r_masuk,A.r_keluar,A.r_ket,A.r_posted "
                    Sql = Sql & "from dttproduksi A,"
                    Sql = Sql & "masterpotongan B,masterstandard F,"
                    Sql = Sql & "masterbarang D,masterprodukjenis E,mastercustomer G,masterlokasi H,masterproduk I "
                    Sql = Sql & "Where A.r_tanggal >= @Tgl1 "
                    Sql = Sql & "And A.r_tanggal <= @Tgl2 "
                    Sql = Sql & "And A.r_nomor = B.k_nomor "
                    Sql = Sql & "and A.b_kode = D.br_kode "
                    Sql = Sql & "and A.pst_pr = E.p_nama "
                    Sql = Sql & "and A.s_standard = F.s_kode "
                    Sql = Sql & "and A.cust_kode = G.cust_kode "
                    Sql = Sql & "and A.r_lokerja = H.lok_kode "
                    Sql = Sql & "and A.prs_kode = I.prs_kode "
                Else
                    Sql = "Select A.r_nomor,DATE_FORMAT(A.r_tanggal,'%d-%m-%Y %H:%i') as r_tanggal,B.k_nama,A.r_berat,D.br_nama,A.r_tot_berat,"
                    Sql = Sql & "E.p_nama,A.pst_nama,A.pst_index,F.s_nama,"
                    Sql = Sql & "G.cust_kode,G.cust_nama,"
                    Sql = Sql & "H.lok_nama,A.r_operator,I.prs_nama,A.r_masuk,A.r_keluar,A.r_ket,A.r_posted "
                    Sql = Sql & "from dttproduksi A,"
                    Sql = Sql & "masterpotongan B,masterstandard F,"
                    Sql = Sql & "masterbarang D,masterprodukjenis E,mastercustomer G,masterlokasi H,masterproduk I "
                    Sql = Sql & "Where A.r_tanggal >= @Tgl1 "
                    Sql = Sql & "And A.r_tanggal <= @Tgl2 "
                    Sql = Sql & "And A.r_nomor = B.k_nomor "
                    Sql = Sql & "and A.b_kode = D.br_kode "
                    Sql = Sql & "and A.pst_pr = E.p_nama "
                    Sql = Sql & "and A.s_standard = F.s_kode "
                    Sql = Sql & "and A.cust_kode = G.cust_kode "
                    Sql = Sql & "and A.r_lokerja = H.lok_kode "
                    Sql = Sql & "and A.prs_kode = I.prs_kode "
                    Sql = Sql & "AND A.r_lokerja=@Lokasi "
                End If

                If CboProses.Text <> "" Then
                    Sql = Sql & " AND prs_nama=@Proses"
                End If
            End If
            ' All four parameters are added no matter which placeholders the built text contains.
            ' @Lokasi and @Proses are simply unused when their conditions were not appended.
            Dim CmdR As MySqlCommand = New MySqlCommand(Sql, Cn)
            ' The bounds are sent as date text in yyyy-MM-dd form, the end bound carrying the last
            ' second of its day, while the Periode caption below shows them as dd-MM-yyyy.
            CmdR.Parameters.AddWithValue("@Tgl1", Format(Dtp1.Value, "yyyy-MM-dd"))
            CmdR.Parameters.AddWithValue("@Tgl2", Format(Dtp2.Value, "yyyy-MM-dd") & " 23:59:59")
            CmdR.Parameters.AddWithValue("@Proses", CboProses.Text)
            CmdR.Parameters.AddWithValue("@Lokasi", FltLokasiID.Trim)
            DR = CmdR.ExecuteReader
            ' Each database null becomes an empty string, except standard, process and posted,
            ' which become "-". Tanggal is copied without a null check and arrives as text already
            ' formatted by DATE_FORMAT, day first.
            DSR.Tables("DataLaporHarian").Clear()
            Do While DR.Read
                Dim drow As DataRow
                drow = DSR.Tables("DataLaporHarian").NewRow
                drow("Nomor") = IIf(IsDBNull(DR.Item("r_nomor")) = True, "", DR.Item("r_nomor"))
                drow("Tanggal") = DR.Item("r_tanggal")
                drow("NamaPotongan") = IIf(IsDBNull(DR.Item("k_nama")) = True, "", DR.Item("k_nama"))
                drow("BObot") = IIf(IsDBNull(DR.Item("r_berat")) = True, "", DR.Item("r_berat"))
                drow("NamaBarang") = IIf(IsDBNull(DR.Item("br_nama")) = True, "", DR.Item("br_nama"))
                drow("TotBerat") = IIf(IsDBNull(DR.Item("r_tot_berat")) = True, "", DR.Item("r_tot_berat"))
                drow("PProduk") = IIf(IsDBNull(DR.Item("p_nama")) = True, "", DR.Item("p_nama"))
                drow("TObat") = IIf(IsDBNull(DR.Item("pst_nama")) = True, "", DR.Item("pst_nama"))
                drow("TObatIdx") = IIf(IsDBNull(DR.Item("pst_index")) = True, "", DR.Item("pst_index"))
                drow("KStandard") = IIf(IsDBNull(DR.Item("s_nama")) = True, "-", DR.Item("s_nama"))
                drow("KodeCust") = IIf(IsDBNull(DR.Item("cust_kode")) = True, "", DR.Item("cust_kode"))
                drow("NamaCust") = IIf(IsDBNull(DR.Item("cust_nama")) = True, "", DR.Item("cust_nama"))
                drow("Lokasi") = IIf(IsDBNull(DR.Item("lok_nama")) = True, "", DR.Item("lok_nama"))
                drow("Operator") = IIf(IsDBNull(DR.Item("r_operator")) = True, "", DR.Item("r_operator"))
                drow("Proses") = IIf(IsDBNull(DR.Item("prs_nama")) = True, "-", DR.Item("prs_nama"))
                drow("Masuk") = IIf(IsDBNull(DR.Item("r_masuk")) = True, "", DR.Item("r_masuk"))
                drow("Keluar") = IIf(IsDBNull(DR.Item("r_keluar")) = True, "", DR.Item("r_keluar"))
                drow("Ket") = IIf(IsDBNull(DR.Item("r_ket")) = True, "", DR.Item("r_ket"))
                drow("Posted") = IIf(IsDBNull(DR.Item("r_posted")) = True, "-", DR.Item("r_posted"))
                DSR.Tables("DataLaporHarian").Rows.Add(drow)
            Loop
            DR.Close()
        Catch ex As Exception
            Dim pesan As DialogResult = MessageBox.Show("Terjadi Kesalahan Saat Tampil Data" & ex.Message)
        End Try
        ' Runs after both success and failure, so the report section below always executes for the
        ' checked option.
        Cn.Close()
        If RBtn1.Checked = True Then
            Dim Ckr0 As New RptLapFrmPHPrint1
            ' Builds a three-line title from the company ID, a fixed heading and the print time.
            ' Month and day are padded by taking the last two characters of "0" plus the number:
            ' month 3 gives "03" and month 12 gives "12". Hours, minutes and seconds are not
            ' padded, so 9 hours 7 minutes 3 seconds shows as "9:7:3".
            Dim Pn1 = Ps_comID.ToUpper.Trim & "" & Chr(10) & "LAPORAN PRODUKSI HARIAN" & Chr(10) & "Tanggal " & Format(Now.Year) & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & " " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds
            Dim Pn2 = Dtp1.Value.ToString("dd-MM-yyyy") & " s/d " & Dtp2.Value.ToString("dd-MM-yyyy")
            Ckr0.SetDataSource(DSR)
            Ckr0.SetParameterValue("Judul", Pn1)
            Ckr0.SetParameterValue("Periode", Pn2)
            ' Only the first layout receives the View and UserID parameters, each looked up
            ' through ClsTra.F_formcode.
            Ckr0.SetParameterValue("View", ClsTra.F_formcode("__FORMCODE__.ReportingPROD"))
            Ckr0.SetParameterValue("UserID", ClsTra.F_formcode("__FORMCODE__.UsrID"))
            CRptV.Visible = True
            SetReportSource(CRptV, Ckr0)
            ' The viewer's print and export buttons are enabled only when Ps_ap11 is exactly 1;
            ' any other value hides both.
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If

        If RBtn2.Checked = True Then
            ' The second layout gets the same title and period text but only the Judul and Periode
            ' parameters.
            Dim Ckr0 As New RptLapFrmPHPrint2
            Dim Pn1 = Ps_comID.ToUpper.Trim & "" & Chr(10) & "LAPORAN PRODUKSI HARIAN" & Chr(10) & "Tanggal " & Format(Now.Year) & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & " " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds
            Dim Pn2 = Dtp1.Value.ToString("dd-MM-yyyy") & " s/d " & Dtp2.Value.ToString("dd-MM-yyyy")
            Ckr0.SetDataSource(DSR)
            Ckr0.SetParameterValue("Judul", Pn1)
            Ckr0.SetParameterValue("Periode", Pn2)
            CRptV.Visible = True
            SetReportSource(CRptV, Ckr0)
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If
        ' Reached after either report branch, or after neither if no option is checked.
        Me.Cursor = Cursors.Default
    End Sub

End Class
