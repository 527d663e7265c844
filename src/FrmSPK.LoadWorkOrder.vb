' Loads one work order by transaction number into this form's controls and its four grid tables,
' then decides which controls can be edited. FTampil1 first disables save and delete, empties the
' process, BOM, product and design tables, and seeds the process table with eleven fixed steps. It
' then reads the header row from tbl_spk into text boxes, radio buttons and form-level fields.
' Only when a header row was found does it run follow-up queries for process quantities, BOM
' lines, product lines and, depending on the pattern status from the header, design entries. Later
' queries depend on fields the header loop sets, so the order of the steps matters.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if at least one tbl_spk row matched strtrno; on no match, or an exception
    ''' before the first read, it returns False and the tables stay in their reset state. It is
    ''' declared without As, so the Boolean is returned as Object.
    ''' </summary>
    Public Function FTampil1(ByVal strtrno As String)
        ' Save and delete start disabled, and only the final block can turn save back on; delete
        ' stays off in this method.
        TBarMgr.Tools("Tsave").SharedProps.Enabled = False
        TBarMgr.Tools("Tdel").SharedProps.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        ' The connection is opened inside the Try below and closed after it, so all queries in
        ' this method share that one open connection.
        con = clWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' The subquery replaces the raw NOMC_Spk key with the NoMco number from tbl_mco, returned
        ' as the NoMC_Spk column that fills TBoxNoMC.
        sqlstring = "select *,(Select NoMco from tbl_mco Where TrNo = tbl_spk.NOMC_Spk) as NoMC_Spk from tbl_spk Where TrNo = @TrNo order by TrNo"
        ' Cleared before the query so an empty or failed load cannot carry over the previous
        ' record's value, which the final block uses to decide whether save is enabled.
        StrStatUbahBahan = ""

        Dim loaded As Boolean = False
        ' All four tables are emptied up front, so a failed load shows no lines from another
        ' record.
        DTProses.Rows.Clear()
        DtBom.Rows.Clear()
        DtProd.Rows.Clear()
        DtSJ.Rows.Clear()
        Dim x As Integer = 0
        ' Builds eleven process rows with IDs 1 to 11; x runs 0 through 10 and the case picks the
        ' step name, e.g. x=4 gives ID 5 "Cutting". The quantities start at zero and Selected
        ' copies the ID.
        Do While x <= 10
            Dim r As DataRow = DTProses.NewRow
            r("ID") = (x + 1)
            Select Case x
                Case 0
                    r("Proses") = "Slitting"
                Case 1
                    r("Proses") = "Cetak"
                Case 2
                    r("Proses") = "Laminasi"
                Case 3
                    r("Proses") = "Surface"
                Case 4
                    r("Proses") = "Cutting"
                Case 5
                    r("Proses") = "Sortir"
                Case 6
                    r("Proses") = "Laser"
                Case 7
                    r("Proses") = "Sealing"
                Case 8
                    r("Proses") = "Oval"
                Case 9
                    r("Proses") = "Handle"
                Case 10
                    r("Proses") = "Reinforce"
            End Select
            r("_cetak1") = 0
            r("_cetak2") = 0
            r("_cetak3") = 0
            r("hasil") = 0
            r("Selected") = (x + 1)
            DTProses.Rows.Add(r)
            x = x + 1
        Loop
        Try
            con.Open()

            cmd = New MySqlCommand(sqlstring, con)
            cmd.Parameters.AddWithValue("@TrNo", strtrno)
            Dim rs As MySqlDataReader = cmd.ExecuteReader
            ' Each matching header row overwrites the same controls, so if rows repeat, the last
            ' one read is what stays on screen.
            Do While rs.Read

                loaded = True
                StatTampil = False
                StrStatUbahBahan = ""
                tampil_stgl = strtrno
                tampil_tggltrx = rs.Item("TGGLTRX")
                ' The machine code is compared in lower case; a null or any value other than j1/j2
                ' leaves both radio buttons as they were.
                Dim strmc As String = CStr(IIf(IsDBNull(rs.Item("BuMC")), "", rs.Item("BuMC"))).ToLower
                Select Case strmc
                    Case "j1"
                        RBtnJ1.Checked = True
                    Case "j2"
                        RBtnJ2.Checked = True
                End Select

                tampil_sbu = IIf(IsDBNull(rs.Item("Bu")), "", rs.Item("Bu"))
                tampil_dtBAT = rs.Item("DtBat")
                TBoxProduct.Text = IIf(IsDBNull(rs.Item("NO_KD")), "", rs.Item("NO_KD"))
                TBoxNama.Text = IIf(IsDBNull(rs.Item("NA_KD")), "", rs.Item("NA_KD"))
                TBoxTipe.Text = IIf(IsDBNull(rs.Item("TI_KD")), "", rs.Item("TI_KD"))
                TBoxStok.Value = IIf(IsDBNull(rs.Item("Size")), 0, rs.Item("Size"))
                TBoxStdu.Text = IIf(IsDBNull(rs.Item("Stdu")), "", rs.Item("Stdu"))
                TBoxNoMC.Text = IIf(IsDBNull(rs.Item("NoMC_Spk")), "", rs.Item("NoMC_Spk"))
                ' Judul picks one of two radio buttons, compared in lower case; any other text
                ' leaves both unchanged.
                Dim strJudul As String = IIf(IsDBNull(rs.Item("Judul")), "", rs.Item("Judul"))
                TBoxUkuran.Text = IIf(IsDBNull(rs.Item("Ukuran")), "", rs.Item("Ukuran"))
                Select Case strJudul.ToLower
                    Case "bahan utama"
                        RBtn1.Checked = True
                    Case "produk jadi"
                        RBtn2.Checked = True
                End Select

                tampil_JmlCOASLI = IIf(IsDBNull(rs.Item("Qty")), 0, rs.Item("Qty"))
                TboxJlhCO.Text = IIf(IsDBNull(rs.Item("Bu_Ukuran")), 0, rs.Item("Bu_Ukuran"))
                TboxPelanggan.Text = IIf(IsDBNull(rs.Item("NoCp")), "", rs.Item("NoCp"))
                TBoxAlamat.Text = IIf(IsDBNull(rs.Item("Al_Cp")), "", rs.Item("Al_Cp"))
                TBoxUJ1.Text = IIf(IsDBNull(rs.Item("NoJ1")), "", rs.Item("NoJ1"))
                TBoxUP.Text = IIf(IsDBNull(rs.Item("NoPro")), "", rs.Item("NoPro"))
                TBoxUP1.Text = IIf(IsDBNull(rs.Item("NoPro1")), "", rs.Item("NoPro1"))
                TBoxJP.Text = IIf(IsDBNull(rs.Item("NoProJ")), "", rs.Item("NoProJ"))
                TBoxJP1.Text = IIf(IsDBNull(rs.Item("NoProJ1")), "", rs.Item("NoProJ1"))
                TBoxProduk1.Text = IIf(IsDBNull(rs.Item("NO_BH")), "", rs.Item("NO_BH"))
                TBoxNama1.Text = IIf(IsDBNull(rs.Item("NO_Pro1")), "", rs.Item("NO_Pro1"))
                tampil_NO_APPROVE = TBoxProduk1.Text
                TBoxCruise.Text = IIf(IsDBNull(rs.Item("NO_APPROVEDX")), "", rs.Item("NO_APPROVEDX"))
                TboxProses.Text = IIf(IsDBNull(rs.Item("IdSPK")), "", rs.Item("IdSPK"))
                TBoxSF.Text = IIf(IsDBNull(rs.Item("N_File")), "", rs.Item("N_File"))
                TBoxSFJ.Text = IIf(IsDBNull(rs.Item("N_FileJ")), "", rs.Item("N_FileJ"))
                tampil_ketSPK = IIf(IsDBNull(rs.Item("KET")), "", rs.Item("KET"))
                TBoxCO.Text = tampil_sbu
                DtpTgl.Value = tampil_tggltrx
                DtpKirim.Value = tampil_dtBAT

                ' These form-level fields keep copies of box values taken right after loading,
                ' alongside the controls themselves.
                tampil_BU1 = TBoxUJ1.Text
                tampil_BUJ1 = TBoxSFJ.Text
                tampil_bu1cruise = TBoxUP1.Text

                TBoxJlh.Text = tampil_JmlCOASLI
                TBoxKet.Text = tampil_ketSPK
                ' A non-empty UbahBahan is one of the two conditions for enabling save at the end.
                StrStatUbahBahan = IIf(IsDBNull(rs.Item("UbahBahan")), "", rs.Item("UbahBahan"))
                ' PolaDipake selects the design query further down: "Packaging" or "Packaging
                ' Bentuk Khusus"; any other value skips the design table.
                StatusPolaDipake = IIf(IsDBNull(rs.Item("PolaDipake")), "", rs.Item("PolaDipake"))
                MinStockDipakai = IIf(IsDBNull(rs.Item("MinStockDipakai")), 0, rs.Item("MinStockDipakai"))
                MinStockTdkDipakai = IIf(IsDBNull(rs.Item("MinStockTdkDipakai")), 0, rs.Item("MinStockTdkDipakai"))
                TBoxKDesign.Text = IIf(IsDBNull(rs.Item("BuDesign")), "", rs.Item("BuDesign"))
                TBoxKFilm.Text = IIf(IsDBNull(rs.Item("BuFilm")), "", rs.Item("BuFilm"))
                TBoxKPisau.Text = IIf(IsDBNull(rs.Item("BuPisau")), "", rs.Item("BuPisau"))
                STi_Design = TBoxKDesign.Text
                STi_Film = TBoxKFilm.Text
                STi_Pisau = TBoxKPisau.Text
                ' Every process row gets the header's Stdu text in Hasil as a default; the next
                ' query overwrites it for the step named by IdSPK.
                For Each r As Object In DTProses.Rows
                    r("Hasil") = TBoxStdu.Text
                Next
            Loop
            rs.Close()
            ' Follow-up queries run only when the header was found, so a missing record makes no
            ' further round-trips.
            If loaded = True Then
                ' This re-reads the same tbl_spk row; its IdSPK names the process step whose row
                ' receives the three Cetak quantities. Example: IdSPK "Laminasi" matches row ID 3,
                ' which gets Cetak1 to Cetak3, Stdu in Hasil, and 4 in jml1 and jml2.
                sqlstring = "select S.*, if((Select NoMco from tbl_mco Where TrNo = S.Cetak1) is null,'', (Select NoMco from tbl_mco Where TrNo = S.Cetak1)) as NoMC_Cetak1 " &
                    "from tbl_spk S where S.TrNo = @TrNo order by S.TrNo"
                cmd = New MySqlCommand(sqlstring, con)
                cmd.Parameters.AddWithValue("@TrNo", strtrno)
                rs = cmd.ExecuteReader
                Dim j As Integer
                Do While rs.Read
                    Dim strKet As String = IIf(IsDBNull(rs.Item("IdSPK")), "", rs.Item("IdSPK"))
                    ' The step name is matched against the Proses column; a name that is not one
                    ' of the eleven seeded steps matches nothing and no row changes.
                    Dim row() As DataRow = DTProses.Select("Proses='" & strKet & "'", "Proses")
                    For j = 0 To row.Length - 1
                        row(j)("_cetak1") = If(IsDBNull(rs.Item("Cetak1")), 0D, rs.GetDecimal("Cetak1"))
                        row(j)("_cetak2") = If(IsDBNull(rs.Item("Cetak2")), 0D, rs.GetDecimal("Cetak2"))
                        row(j)("_cetak3") = If(IsDBNull(rs.Item("Cetak3")), 0D, rs.GetDecimal("Cetak3"))
                        row(j)("Hasil") = IIf(IsDBNull(rs.Item("Stdu")), "", rs.Item("Stdu"))
                        row(j)("jml1") = 4
                        row(j)("jml2") = 4
                        Exit For
                    Next
                Loop
                rs.Close()

                ' BOM lines for this work order, numbered 1, 2, 3 and so on in Trno order through
                ' x1; Qty is set to 1 and Satuan to 0 rather than read from the row.
                sqlstring = "select *,(Select NoMco from tbl_mco where Trno = tbl_spk_Bom.MCO) as NoMCO " &
                    "from tbl_spk_Bom where TrnoSpk = @TrNo order by Trno"
                cmd = New MySqlCommand(sqlstring, con)
                cmd.Parameters.AddWithValue("@TrNo", strtrno)
                rs = cmd.ExecuteReader
                Dim x1 As Integer = 0
                Do While rs.Read
                    x1 += 1
                    Dim r As DataRow = DtBom.NewRow
                    r("ID") = x1
                    r("Nama") = IIf(IsDBNull(rs.Item("NO_KD")), "", rs.Item("NO_KD"))
                    r("Tipe") = IIf(IsDBNull(rs.Item("NA_KD")), "", rs.Item("NA_KD"))
                    r("Panjang") = If(IsDBNull(rs.Item("St_Pjg")), 0D, rs.GetDecimal("St_Pjg"))
                    r("Lebar") = If(IsDBNull(rs.Item("St_Lbr")), 0D, rs.GetDecimal("St_Lbr"))
                    r("Stdu") = IIf(IsDBNull(rs.Item("Stdu")), "", rs.Item("Stdu"))
                    r("Qty") = 1
                    r("Satuan") = 0
                    r("Selected") = IIf(IsDBNull(rs.Item("Sel")), 0, rs.Item("Sel"))
                    r("Approved") = If(IsDBNull(rs.Item("Appr")), 0D, rs.GetDecimal("Appr"))
                    DtBom.Rows.Add(r)
                Loop
                rs.Close()

                ' Product lines are numbered through x2 in Trno order; Qty comes from the line's
                ' Cetak2 column, Size from St_Pjg, and Approved is set to 0.
                sqlstring = "select *," &
                    "(Select NoMco from tbl_mco where TrNo = TrnoMco) as No_MCO " &
                    "from tbl_spk_prod where TrnoSPK = @TrNo order by Trno"
                cmd = New MySqlCommand(sqlstring, con)
                cmd.Parameters.AddWithValue("@TrNo", strtrno)
                rs = cmd.ExecuteReader
                Dim x2 As Integer = 0
                Do While rs.Read
                    x2 += 1
                    Dim r As DataRow = DtProd.NewRow
                    r("ID") = x2
                    r("Nama") = IIf(IsDBNull(rs.Item("NO_KD")), "", rs.Item("NO_KD"))
                    r("Tipe") = IIf(IsDBNull(rs.Item("NA_KD")), "", rs.Item("NA_KD"))
                    r("MCO") = IIf(IsDBNull(rs.Item("No_MCO")), "", rs.Item("No_MCO"))
                    r("Size") = If(IsDBNull(rs.Item("St_Pjg")), 0D, rs.GetDecimal("St_Pjg"))
                    r("Qty") = If(IsDBNull(rs.Item("Cetak2")), 0D, rs.GetDecimal("Cetak2"))
                    r("Selected") = IIf(IsDBNull(rs.Item("Sel")), 0, rs.Item("Sel"))
                    r("Satuan") = 0
                    r("Approved") = 0
                    r("Stdu") = IIf(IsDBNull(rs.Item("Stdu")), "", rs.Item("Stdu"))
                    DtProd.Rows.Add(r)
                Loop
                rs.Close()

                ' An empty sqlstring means no design query; the two checks below set it only for
                ' the two known patterns, filtering on Stdu 'PBB' or 'PBBK'.
                sqlstring = ""
                If StatusPolaDipake = "Packaging" Then
                    sqlstring = "select *,KD_D as Desainer,KD_F as Operator from tbl_design where NA_TR = @NaTr and NO_TR = @NoTr and Stdu = 'PBB'"
                End If
                If StatusPolaDipake = "Packaging Bentuk Khusus" Then
                    sqlstring = "select *,KD_D as Desainer,KD_F as Operator " &
                        "from tbl_design " &
                        "where NA_TR = @NaTr and NO_TR = @NoTr and Stdu = 'PBBK'"
                End If
                If sqlstring <> "" Then
                cmd = New MySqlCommand(sqlstring, con)
                cmd.Parameters.AddWithValue("@TrNo", strtrno)
                ' Design rows are matched on the header's Bu value and product code, so this must
                ' run after the header loop has filled them.
                cmd.Parameters.AddWithValue("@NaTr", tampil_sbu)
                cmd.Parameters.AddWithValue("@NoTr", TBoxProduct.Text)
                rs = cmd.ExecuteReader

                ' Design entries are numbered 1, 2, 3 in read order, each taking its QR code,
                ' date, St_Pjg and Stdu values.
                Dim x3 As Integer = 0
                Do While rs.Read
                    x3 += 1
                    Dim r As DataRow = DtSJ.NewRow
                    r("ID") = x3
                    r("No_Trans") = IIf(IsDBNull(rs.Item("QRCode")), "", rs.Item("QRCode"))
                    r("Tgl_Trans") = rs.Item("TGGLTRX")
                    r("Desainer") = IIf(IsDBNull(rs.Item("St_Pjg")), 0, rs.Item("St_Pjg"))
                    r("Keterangan") = IIf(IsDBNull(rs.Item("Stdu")), "", rs.Item("Stdu"))
                    DtSJ.Rows.Add(r)
                Loop
                rs.Close()
                End If


            End If
        Catch ex As Exception
            ' An error stops the remaining queries; tables keep any rows added before the failure,
            ' and loaded may already be True.
            MessageBox.Show("Error = " & ex.Message)
        End Try
        ' Runs after the Try whether or not an exception was caught.
        con.Close()

        ' The key boxes are enabled only when a record was loaded.
        If loaded = True Then
            TBoxCO.Enabled = True
            TBoxProduct.Enabled = True
            TBoxUJ1.Enabled = True
            TBoxUP1.Enabled = True
            ' Save and the row selectors on both material grids are turned on only when UbahBahan
            ' is non-empty and tampil_chkRevSPK is 0; otherwise the selectors are hidden and save
            ' stays disabled from the start of the method.
            If StrStatUbahBahan <> "" And tampil_chkRevSPK = 0 Then
                TBarMgr.Tools("Tsave").SharedProps.Enabled = True
                GrdBahan.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
                GrdBahanUlang.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                GrdBahan.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
                GrdBahanUlang.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            End If
        End If
        ' The wait cursor is reset here on every path, since nothing above returns early.
        Me.Cursor = Cursors.Default

        Return loaded
    End Function

End Class
