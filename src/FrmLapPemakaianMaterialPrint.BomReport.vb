' Builds a material-usage report for production card lines flagged BOM with NA 'N', processed
' between Dtp1 and Dtp2 and optionally narrowed by the category and type combo boxes. Three
' queries run in turn on one connection and all write into table TABEL2 of a DSLapProduksi
' dataset. The first adds one row per item from tbl_barang_master, and the two later ones add
' their quantities from tbl_barang_masuk onto rows with the same item code or append new rows. The
' filled dataset and title parameters then go to RptFrmLapPemakaianMaterialPrint3, shown in CRptV.
Imports MySql.Data.MySqlClient

Partial Public Class FrmLapPemakaianMaterialPrint

    Public Sub PBom()
        Dim cn As New MySqlConnection
        ' The wait cursor is put back at the end of the method; the Catch below absorbs query
        ' errors, so the report step after it still runs.
        Me.Cursor = Cursors.WaitCursor
        Dim SL As String = ""


        ' The connection comes from the shared server, user, password and database settings; it is
        ' opened inside the Try and closed after the Try ends.
        cn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        If Not CBoLok.Text.Trim = "" AndAlso CBoLok.ActiveRow IsNot Nothing Then
            Dim sLok As String = CBoLok.ActiveRow.Cells(CCNamaLokasi).Text.Trim
        End If
        ' TABEL2 columns are reused with other names: kode_produk holds the machine code,
        ' nama_produk the machine name, kode_notrans the item code, nama_notrans the item name,
        ' nama_pemasok the location, kategori the unit and berat the summed hasil.
        Dim dsLap As New DSLapProduksi
        Dim rptS As RptFrmLapPemakaianMaterialPrint3
        Dim nTitle1, nTitle2 As String
        Try

            cn.Open()
            ' First pass: the LEFT JOIN to tbl_mesin keeps card lines with no matching machine,
            ' whose kode_mesin then comes back null, while the inner join to tbl_lokasi_gudang
            ' leaves out lines without a matching location.
            SL = " SELECT " & _
            "u.kode_mesin,u.nama_mesin as nm_mesin, " & _
            "sum(tbl_kartu_proses_produksi_pot.hasil)as hslBom, " & _
            "tbl_barang_master.kode_barang,tbl_barang_master.nama_barang as nm_brg, " & _
            "tbl_lokasi_gudang.nama_lokasi,tbl_barang_master.satuan_dasar,  " & _
            "tbl_kartu_proses_produksi_pot.no_label " & _
            "From tbl_barang_master  " & _
            "INNER Join tbl_kartu_proses_produksi_pot On tbl_kartu_proses_produksi_pot.kode_barang = tbl_barang_master.kode_barang  " & _
            "LEFT JOIN tbl_mesin u ON u.kode_mesin=tbl_kartu_proses_produksi_pot.kode_mesin " & _
            "Inner Join tbl_lokasi_gudang " & _
            "On tbl_kartu_proses_produksi_pot.kode_lokasi = tbl_lokasi_gudang.kode_lokasi  " & _
            "Where tbl_kartu_proses_produksi_pot.NA ='N' and tbl_kartu_proses_produksi_pot.flag = 'BOM' " & _
            "and tbl_kartu_proses_produksi_pot.tgl_proses between "
            ' Both dates are formatted with FormatTanggalMySQL and quoted into the SQL text;
            ' BETWEEN includes both end values.
            SL &= "'" & Dtp1.Value.ToString(FormatTanggalMySQL) & "' And '" & Dtp2.Value.ToString(FormatTanggalMySQL) & "'  "
            ' An empty combo adds no clause, so that filter then covers every category; the same
            ' holds for type below.
            If Not CBoxKategori.Text = "" Then
                SL = SL & "AND tbl_kartu_proses_produksi_pot.kategori=@kategori "
            End If
            If Not CBoxTipe.Text = "" Then
                SL = SL & "AND tbl_kartu_proses_produksi_pot.tipe=@tipe "
            End If

            ' Grouping by item code alone gives one result row per item, with hslBom as the sum of
            ' hasil over all of that item's matching lines.
            SL = SL & "GROUP BY tbl_kartu_proses_produksi_pot.kode_barang "
            SL = SL & "ORDER BY tbl_kartu_proses_produksi_pot.kode_mesin,tbl_kartu_proses_produksi_pot.kode_barang asc"
            Dim cmd As New MySqlCommand(SL, cn)
            ' Both parameters are added every time, but each is used only if its clause was
            ' appended above.
            cmd.Parameters.AddWithValue("@kategori", CBoxKategori.Text)
            cmd.Parameters.AddWithValue("@tipe", CBoxTipe.Text)
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            ' Clearing first keeps rows from an earlier run out of this report.
            dsLap.Tables("TABEL2").Clear()
            Dim r_baru As DataRow

            'langkah 1)

            While dr.Read
                r_baru = dsLap.Tables("TABEL2").NewRow

                ' A null machine code is shown as "nihil", other null texts as empty strings and a
                ' null sum as 0; nm_mesin is copied as it comes, DBNull included.
                r_baru("kode_produk") = IIf(IsDBNull(dr("kode_mesin")), "nihil", dr("kode_mesin"))
                r_baru("nama_produk") = dr("nm_mesin")
                r_baru("kode_notrans") = IIf(IsDBNull(dr("kode_barang")), "", dr("kode_barang"))
                r_baru("nama_notrans") = IIf(IsDBNull(dr("nm_brg")), "", dr("nm_brg"))
                r_baru("nama_pemasok") = IIf(IsDBNull(dr("nama_lokasi")), "", dr("nama_lokasi"))
                r_baru("kategori") = IIf(IsDBNull(dr("satuan_dasar")), "", dr("satuan_dasar"))
                r_baru("berat") = IIf(IsDBNull(dr("hslBom")), 0, dr("hslBom"))
                r_baru("flag") = "CLOSE"
                r_baru("no_label") = IIf(IsDBNull(dr("no_label")), "", dr("no_label"))


                dsLap.Tables("TABEL2").Rows.Add(r_baru)
            End While
            dr.Close()

            'UPDATE DATA PER INNER JOIN
            If dsLap.Tables("TABEL2").Rows.Count > 0 Then
                ' The merge passes run only when the first pass found rows; otherwise the report
                ' is built from an empty table. This query has the same filters, but takes items
                ' from tbl_barang_masuk matched through kode_barang_masuk.
                SL = " SELECT " & _
            "u.kode_mesin,u.nama_mesin as nm_mesin, " & _
            "sum(tbl_kartu_proses_produksi_pot.hasil)as hslBom, " & _
            "tbl_barang_masuk.kode_barang_masuk,tbl_barang_masuk.nama_barang as nm_brg, " & _
            "tbl_lokasi_gudang.nama_lokasi,tbl_barang_masuk.satuan,  " & _
            "tbl_kartu_proses_produksi_pot.no_label " & _
            "From tbl_barang_masuk  " & _
            "INNER Join tbl_kartu_proses_produksi_pot On tbl_kartu_proses_produksi_pot.kode_barang = tbl_barang_masuk.kode_barang_masuk  " & _
            "LEFT JOIN tbl_mesin u ON u.kode_mesin=tbl_kartu_proses_produksi_pot.kode_mesin " & _
            "Inner Join tbl_lokasi_gudang " & _
            "On tbl_kartu_proses_produksi_pot.kode_lokasi = tbl_lokasi_gudang.kode_lokasi  " & _
            "Where tbl_kartu_proses_produksi_pot.NA ='N' and tbl_kartu_proses_produksi_pot.flag = 'BOM' " & _
            "and tbl_kartu_proses_produksi_pot.tgl_proses between "
                SL &= "'" & Dtp1.Value.ToString(FormatTanggalMySQL) & "' And '" & Dtp2.Value.ToString(FormatTanggalMySQL) & "'  "
                If Not CBoxKategori.Text = "" Then
                    SL = SL & "AND tbl_kartu_proses_produksi_pot.kategori=@kategori "
                End If
                If Not CBoxTipe.Text = "" Then
                    SL = SL & "AND tbl_kartu_proses_produksi_pot.tipe=@tipe "
                End If
                SL = SL & "GROUP BY tbl_kartu_proses_produksi_pot.kode_barang "
                SL = SL & "ORDER BY tbl_kartu_proses_produksi_pot.kode_mesin,tbl_kartu_proses_produksi_pot.kode_barang asc"

                cmd = New MySqlCommand(SL, cn)
                cmd.Parameters.AddWithValue("@kategori", CBoxKategori.Text)
                cmd.Parameters.AddWithValue("@tipe", CBoxTipe.Text)
                dr = cmd.ExecuteReader
                Dim intRow As Integer
                Dim KdNoTrans As String
                Dim blnFound As Boolean = False
                Dim Rows() As DataRow
                Dim my_row As DataRow
                While dr.Read
                    'baca
                    intRow = IIf(IsDBNull(dr("kode_mesin")), 0, dr("kode_mesin"))
                    ' A null code becomes "", so it merges into a row whose kode_notrans was also
                    ' stored as "".
                    KdNoTrans = IIf(IsDBNull(dr("kode_barang_masuk")), "", dr("kode_barang_masuk"))
                    blnFound = False
                    ' cari data 

                    Rows = dsLap.Tables("TABEL2").Select("KODE_NOTRANS = '" & KdNoTrans.Replace("'", "''") & "'", "")
                    ' Doubling apostrophes keeps the DataTable filter literal valid when a code
                    ' contains one. Exit For means only the first matching row is updated, even if
                    ' several share the code.
                    For Each baris_row In Rows
                        my_row = baris_row
                        ' Example: if the first pass gave item X a berat of 10 and this row brings
                        ' hslBom 4 for X, that row's berat becomes 14 and no new row is added.
                        my_row.Item("berat") += IIf(IsDBNull(dr("hslBom")), 0, dr("hslBom"))

                        blnFound = True
                        Exit For
                    Next
                    'kalau ndak ada
                    If blnFound = False Then
                        ' A code not yet in TABEL2 gets a new row; here a null machine code
                        ' becomes 0 instead of "nihil", and nm_brg and satuan are copied with no
                        ' null check.
                        r_baru = dsLap.Tables("TABEL2").NewRow

                        r_baru("kode_produk") = intRow
                        r_baru("nama_produk") = dr("nm_mesin")
                        r_baru("kode_notrans") = KdNoTrans
                        r_baru("nama_notrans") = dr("nm_brg")
                        r_baru("nama_pemasok") = IIf(IsDBNull(dr("nama_lokasi")), "", dr("nama_lokasi"))
                        r_baru("kategori") = dr("satuan")
                        r_baru("berat") = IIf(IsDBNull(dr("hslBom")), 0, dr("hslBom"))
                        r_baru("flag") = "CLOSE"
                        r_baru("no_label") = IIf(IsDBNull(dr("no_label")), "", dr("no_label"))


                        dsLap.Tables("TABEL2").Rows.Add(r_baru)
                    End If
                End While
                dr.Close()

                ' The third pass repeats the second, with the join and the key both on
                ' tbl_barang_masuk.kode_barang rather than kode_barang_masuk.
                SL = " SELECT " & _
            "u.kode_mesin,u.nama_mesin as nm_mesin, " & _
            "sum(tbl_kartu_proses_produksi_pot.hasil)as hslBom, " & _
            "tbl_barang_masuk.kode_barang,tbl_barang_masuk.nama_barang as nm_brg, " & _
            "tbl_lokasi_gudang.nama_lokasi,tbl_barang_masuk.satuan,  " & _
            "tbl_kartu_proses_produksi_pot.no_label " & _
            "From tbl_barang_masuk  " & _
            "INNER Join tbl_kartu_proses_produksi_pot On tbl_kartu_proses_produksi_pot.kode_barang = tbl_barang_masuk.kode_barang  " & _
            "LEFT JOIN tbl_mesin u ON u.kode_mesin=tbl_kartu_proses_produksi_pot.kode_mesin " & _
            "Inner Join tbl_lokasi_gudang " & _
            "On tbl_kartu_proses_produksi_pot.kode_lokasi = tbl_lokasi_gudang.kode_lokasi  " & _
            "Where tbl_kartu_proses_produksi_pot.NA ='N' and tbl_kartu_proses_produksi_pot.flag = 'BOM' " & _
            "and tbl_kartu_proses_produksi_pot.tgl_proses between "
                SL &= "'" & Dtp1.Value.ToString(FormatTanggalMySQL) & "' And '" & Dtp2.Value.ToString(FormatTanggalMySQL) & "'  "
                If Not CBoxKategori.Text = "" Then
                    SL = SL & "AND tbl_kartu_proses_produksi_pot.kategori=@kategori "
                End If
                If Not CBoxTipe.Text = "" Then
                    SL = SL & "AND tbl_kartu_proses_produksi_pot.tipe=@tipe "
                End If
                SL = SL & "GROUP BY tbl_kartu_proses_produksi_pot.kode_barang "
                SL = SL & "ORDER BY tbl_kartu_proses_produksi_pot.kode_mesin,tbl_kartu_proses_produksi_pot.kode_barang asc"

                cmd = New MySqlCommand(SL, cn)
                cmd.Parameters.AddWithValue("@kategori", CBoxKategori.Text)
                cmd.Parameters.AddWithValue("@tipe", CBoxTipe.Text)
                dr = cmd.ExecuteReader
                While dr.Read
                    'baca
                    intRow = IIf(IsDBNull(dr("kode_mesin")), 0, dr("kode_mesin"))
                    KdNoTrans = IIf(IsDBNull(dr("kode_barang")), "", dr("kode_barang"))
                    blnFound = False
                    ' cari data 

                    Rows = dsLap.Tables("TABEL2").Select("KODE_NOTRANS = '" & KdNoTrans.Replace("'", "''") & "'", "")
                    ' The lookup also covers rows appended by the second pass, so a code that pass
                    ' added is updated here rather than added a second time.
                    For Each baris_row In Rows
                        my_row = baris_row
                        my_row.Item("berat") += IIf(IsDBNull(dr("hslBom")), 0, dr("hslBom"))

                        blnFound = True
                        Exit For
                    Next
                    'kalau ndak ada
                    If blnFound = False Then
                        r_baru = dsLap.Tables("TABEL2").NewRow

                        r_baru("kode_produk") = intRow
                        r_baru("nama_produk") = dr("nm_mesin")
                        r_baru("kode_notrans") = KdNoTrans
                        r_baru("nama_notrans") = dr("nm_brg")
                        r_baru("nama_pemasok") = IIf(IsDBNull(dr("nama_lokasi")), "", dr("nama_lokasi"))
                        r_baru("kategori") = dr("satuan")
                        r_baru("berat") = IIf(IsDBNull(dr("hslBom")), 0, dr("hslBom"))
                        r_baru("flag") = "CLOSE"
                        r_baru("no_label") = IIf(IsDBNull(dr("no_label")), "", dr("no_label"))


                        dsLap.Tables("TABEL2").Rows.Add(r_baru)
                    End If
                End While
                dr.Close()
            End If
        Catch ex As Exception
            ' The message shows only the exception text. Rows loaded before the failure stay in
            ' dsLap, and the report below is still built from them.
            Dim dhg As System.Windows.Forms.DialogResult

            dhg = MessageBox.Show("Ada Gangguan : " & ex.Message)
        End Try
        ' The close sits after the Try block, so it runs whether or not a query failed.
        cn.Close()


        rptS = New RptFrmLapPemakaianMaterialPrint3
        ' Only the month is zero-padded, through Right("0" & month, 2): 3 becomes "03" and 11
        ' becomes "11", from "011". The day, hours, minutes and seconds are added unpadded.
        Dim np As String = "PEMAKAIAN MATERIAL PER ITEM dengan Label BOM " & "/" & Now.Year & Strings.Right("0" & Now.Month, 2) & "-" & "/" & Now.Day & "-" & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds
        ' The subtitle shows the chosen range with a fixed yyyy-MM-dd format, separate from the
        ' SQL date format used above.
        nTitle2 = "DARI : " & Dtp1.Value.ToString("yyyy-MM-dd") & " S/D " & Dtp2.Value.ToString("yyyy-MM-dd")
        rptS.SetDataSource(dsLap)
        ' The report parameter NmPerusahaan receives the generated title text in np, and
        ' NmPerusahaan2 receives the date-range line.
        rptS.SetParameterValue("NmPerusahaan", np)
        rptS.SetParameterValue("NmPerusahaan2", nTitle2)
        'CODE ================================================================================
        'FormCode
        rptS.SetParameterValue("FormCode", ClsTra.F_formcode("MDI_PRD_LAP_PEM_DETAIL"))
        '====================================================================================
        CRptV.Visible = True
        ' The viewer is made visible first, and then SetReportSource attaches the filled report to
        ' it.
        SetReportSource(CRptV, rptS)

        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        End If
        ' The cursor is put back only here, after the report has been handed to the viewer.
        Me.Cursor = Cursors.Default

    End Sub

End Class
