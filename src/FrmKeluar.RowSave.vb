' Saves one row of GridKeluar as an outgoing-goods line in MySQL, after checking the period, the
' header fields and the available stock. PSavedBaris first validates the form and the row. It then
' picks the header number: a new one from F_Generate on the first save, otherwise the number in
' TBoxNo. Next it builds one batch of semicolon-separated INSERT or UPDATE statements for
' tbkeluarhead, tbkeluardetail, tbpermintaan and tbpo and runs them as a single command. Only
' after that command succeeds does it call StokUpd and copy the saved values into the row's
' snapshot columns, which the next save compares against; the form-level fields blnTgl, cDgvNoFoc,
' sDgvTgl and sketD carry header state from one save to the next.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmKeluar
    Inherits Form

    ''' <summary>
    ''' cPilTBar holds the period this form accepts. blnTgl stays True until the first successful
    ''' save and then switches the header from INSERT to UPDATE. cDgvNoFoc keeps the saved header
    ''' number for the check that TBoxNo was not changed.
    ''' </summary>
    Dim cPilTBar As String = Periode_, blnTgl As Boolean = True, cDgvNoFoc As String = "", strHead As String, cFormatNumber As String = "#,##0.00", cBtnSave As String = "save"
    ''' <summary>
    ''' Column indexes into band 0 of GridKeluar, used as Cells(index) throughout PSavedBaris;
    ''' reordering the grid's columns means changing these numbers.
    ''' </summary>
    Dim cGridTipe As Integer = 1, cGridWRK As Integer = 2, cGridTipeTrans As Integer = 3, cGridRak As Integer = 5, cGridNoR As Integer = 6, cGridBin As Integer = 7, cGridNoSih As Integer = 8
    ''' <summary>
    ''' cGridFocDr, cGridFocKe, cGridNoBox and cGridSiapK receive the part, warehouse, rak and qty
    ''' as last saved, and cGridBoxMnl receives the bin; the next save compares the first four with
    ''' the live columns to detect an edit.
    ''' </summary>
    Dim cGridBoxMnl As Integer = 10, cGridNoFoc As Integer = 12, cGridFocDr As Integer = 13, cGridFocKe As Integer = 14, cGridNoBox As Integer = 15, cGridSiapK As Integer = 16
    Dim cGridBrg As Integer = 18, cGridQty As Integer = 21, cGridStok As Integer = 22, cGridPricer As Integer = 22, cGridNoFocStr As Integer = 23, cGridQtyK As Integer = 24
    ''' <summary>
    ''' Table names written into tbkeluarhead.tujuan, each with its own lookup DataTable; As New
    ''' gives each of the three variables a separate DataTable instance.
    ''' </summary>
    Dim cTbM As String = "master", cTbMistri As String = "masteristri", cTbSetor As String = "mastersetor", DTCustom, DTCustomMisteri, DTCustomSetor As New DataTable
    ''' <summary>
    ''' cField_Upper is the column searched with LIKE and cca_Field the column read as the code when
    ''' resolving CboKe. sDgvTgl and sketD keep the saved date and ket, so a later save updates only
    ''' the header fields that changed.
    ''' </summary>
    Dim cField_Upper As String = "nama", cca_Field As String = "kode", cField_FocStr As String = "", sKdDok As String = "", sDgvTgl As Date, sketD, sDgvJenis, sdgfil, cSDgTuji, Sdghwl As String
    ''' <summary>
    ''' nPcLog is written as pc_upd in every statement; clsKon builds the connection that
    ''' PSavedBaris opens and closes on each save.
    ''' </summary>
    Dim clsKon As New WELTEVIK, conn As MySqlConnection, nPcLog As String = Environment.MachineName, cSavErr As String = "Simpan gagal : ", psnphone As String

    ''' <summary>
    ''' intbaris indexes GridKeluar.Rows. A rejected row returns before any database work, and the
    ''' database is written in one command before any stock update or grid change.
    ''' </summary>
    Sub PSavedBaris(ByVal intbaris As Integer)
        Dim nohead As Integer
        Dim blnhsl As Boolean
        ' The cursor is reset in the Finally block, so every early Exit Sub below also restores
        ' it.
        Cursor = Cursors.WaitCursor
        Try
        Dim blnTampil As Boolean = False
        ' Commits any pending cell edit so the Value and Text reads below see what the user typed.
        GridKeluar.UpdateData()
        Dim Tgl, Jenis, pil, fil As String
        Dim kTra As New WELTEVIKTra
        Dim nohead1, noHeadpo As Integer
        Dim colStok As Decimal
        Dim strQuery As String
        ' The picker date must fall in the period the form was opened for: F_Period of that date
        ' must equal cPilTBar.
        If kTra.F_Period(DtpTgl.Value) <> cPilTBar Then
            MessageBox.Show("Laporan Periode Berbeda dgn. tgl ini," & _
                   vbCrLf & "Anda tdk bisa simpan datanya" & _
                   vbCrLf & "Silahkan cek lagi datanya. (tgl=" & _
                               DtpTgl.Value.ToString("MMMM yyyy") & ")")
            Exit Sub
        End If

        ' All of these checks run, so every missing field is marked at once; blnTampil then skips
        ' the whole save without a message box, and an empty part cell blocks it silently.
        If CBoJenis.Text.Trim = "" Then
            ErrProv.SetError(CBoJenis, "Data Jenis harus didefinisikan dulu !")
            blnTampil = True
        End If
        If CboKe.Text.Trim = "" Then
            ErrProv.SetError(CboKe, "Data CUSTOMER harus didefinisikan dulu !")
            blnTampil = True
        End If
        ' Once a header exists (blnTgl False), TBoxNo must still show the number kept in
        ' cDgvNoFoc; otherwise the detail would be attached to a different header.
        If blnTgl = False And TBoxNo.Text.Trim <> cDgvNoFoc.Trim Then
            ErrProv.SetError(DtpTgl, "Periksa Nomor transaksinya, harus urut secara otomatis. Silahkan batal pd baris ini dan pilih No. yg dimaksud !")
            blnTampil = True
        End If
        If GridKeluar.Rows(intbaris).Cells(cGridBrg).Value = "" Then
            blnTampil = True
        End If
        If Not blnTampil Then
            ' Non-numeric or empty text leaves 0 instead of raising, and that 0 is then written
            ' into noref and nopo and used in the tbpermintaan and tbpo WHERE clauses.
            nohead1 = 0
            Try
                nohead1 = Integer.Parse(TBoxNo1.Text)
            Catch ex As Exception
            End Try
            noHeadpo = 0
            Try
                noHeadpo = Integer.Parse(TBoxPO.Text)
            Catch ex As Exception
            End Try

            strHead = ""
            Tgl = DtpTgl.Value.ToString("MM/dd/yyyy")
            fil = ""
            ' pil defaults to the master table when CBoKe1 matches none of the cases, and fil
            ' stays empty when no row's nama contains the CboKe text.
            pil = cTbM
            Select Case CBoKe1.Text.Trim.ToLower
                Case "master"
                    pil = cTbM
                    ' Single quotes are doubled so a name with an apostrophe keeps the filter
                    ' expression valid. The match is a substring match, so "ab" also matches
                    ' "xaby", and only the first matching row is used.
                    For Each dr As DataRow In DTCustom.Select(cField_Upper & " like '%" & CboKe.Text.Trim.Replace("'", "''") & "%'", "")
                        fil = dr.Item(cca_Field)
                        Exit For
                    Next
                Case "masteristri"
                    pil = cTbMistri
                    For Each dr As DataRow In DTCustomMisteri.Select(cField_Upper & " like '%" & CboKe.Text.Trim.Replace("'", "''") & "%'", "")
                        fil = dr.Item(cca_Field)
                        Exit For
                    Next
                Case "mastersetor"
                    pil = cTbSetor
                    For Each dr As DataRow In DTCustomSetor.Select(cField_Upper & " like '%" & CboKe.Text.Trim.Replace("'", "''") & "%'", "")
                        fil = dr.Item(cca_Field)
                        Exit For
                    Next
            End Select
            Jenis = CBoJenis.Text
            ' FTampilProduk looks up the part; a blank result stops the save with a message.
            Dim nofocmstr As String = FTampilProduk(GridKeluar.Rows(intbaris).Cells(cGridBrg).Text, cField_FocStr)
            If nofocmstr.Trim = "" Then
                Dim tampilmsg As DialogResult
                tampilmsg = MessageBox.Show("Part.no: " & GridKeluar.Rows(intbaris).Cells(cGridBrg).Text & _
                                " : tdk ada di Master Part")
                Exit Sub
            End If
            ' Tipe 1 with TipeTrans 2 marks a row already saved, which is checked against its
            ' snapshot columns; any other row is checked as a fresh line against its full
            ' quantity.
            If GridKeluar.Rows(intbaris).Cells(cGridTipe).Value = 1 Then
                If GridKeluar.Rows(intbaris).Cells(cGridTipeTrans).Value = 2 Then
                    ' Runs when part, warehouse, rak or qty differ from the saved snapshot. QtyK
                    ' must then not exceed the stock F_stok reports, and the message that appears
                    ' names which change caused the rejection.
                    If (GridKeluar.Rows(intbaris).Cells(cGridBrg).Text <> GridKeluar.Rows(intbaris).Cells(cGridFocDr).Text) Or (GridKeluar.Rows(intbaris).Cells(cGridWRK).Text <> GridKeluar.Rows(intbaris).Cells(cGridFocKe).Text) Or (GridKeluar.Rows(intbaris).Cells(cGridRak).Text <> GridKeluar.Rows(intbaris).Cells(cGridNoBox).Text) Or (GridKeluar.Rows(intbaris).Cells(cGridQty).Value <> GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value) Then
                        colStok = kTra.F_stok(GridKeluar.Rows(intbaris).Cells(cGridBrg).Text, GridKeluar.Rows(intbaris).Cells(cGridWRK).Text, GridKeluar.Rows(intbaris).Cells(cGridRak).Text, GridKeluar.Rows(intbaris).Cells(cGridBin).Text, GridKeluar.Rows(intbaris).Cells(cGridQty).Value)
                        If GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value > colStok Then
                            If (GridKeluar.Rows(intbaris).Cells(cGridBrg).Text <> GridKeluar.Rows(intbaris).Cells(cGridFocDr).Text) Or (GridKeluar.Rows(intbaris).Cells(cGridQty).Value <> GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value) Then
                                MessageBox.Show("Qty Permintaan utk Part.no: " & GridKeluar.Rows(intbaris).Cells(cGridBrg).Text.Trim() & " sisa Qty di Stok-nya = " & Format(colStok, cFormatNumber))
                                Exit Sub
                            End If
                            If GridKeluar.Rows(intbaris).Cells(cGridWRK).Text <> GridKeluar.Rows(intbaris).Cells(cGridFocKe).Text Then
                                Dim tampilMsg As DialogResult
                                tampilMsg = MessageBox.Show("Part.no ini bukan berasal dari Gudang: " & GridKeluar.Rows(intbaris).Cells(cGridWRK).Text.Trim() & " sisa Qty di Stok-nya = " & Format(colStok, cFormatNumber))
                                Exit Sub
                            End If
                            If GridKeluar.Rows(intbaris).Cells(cGridRak).Text <> GridKeluar.Rows(intbaris).Cells(cGridNoBox).Text Then
                                Dim tampilMsg As DialogResult
                                tampilMsg = MessageBox.Show("Part.no ini bukan berasal dari Rak: " & GridKeluar.Rows(intbaris).Cells(cGridRak).Text.Trim() & " sisa Qty di Stok-nya = " & Format(colStok, cFormatNumber))
                                Exit Sub
                            End If
                        End If
                    End If
                    ' Only a raised quantity needs more stock. For example, saved SiapK 5 and new
                    ' Qty 8 need 3 more, so a colStok of 2 rejects the save and the message shows
                    ' 5 + 2 = 7 as the most allowed.
                    If GridKeluar.Rows(intbaris).Cells(cGridQty).Value > GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value Then
                        ' For retur the increase itself must not exceed QtyK. With Qty 8, SiapK 5
                        ' and QtyK 2, the increase of 3 is refused.
                        If CBoJenis.Text.Trim.ToLower = "retur" Then
                            If (GridKeluar.Rows(intbaris).Cells(cGridQty).Value - GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value) > GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value Then
                                Dim tampilMsg As DialogResult
                                tampilMsg = MessageBox.Show("Jml Retur-nya lebih banyak dr. permintaannya, Part.no: " & GridKeluar.Rows(intbaris).Cells(cGridBrg).Text.Trim() & _
                                            ", sedang jml Sisa-nya = " & Format(GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value + GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value, cFormatNumber))
                                Exit Sub
                            End If
                        End If
                        colStok = kTra.F_stok(GridKeluar.Rows(intbaris).Cells(cGridBrg).Text, GridKeluar.Rows(intbaris).Cells(cGridWRK).Text, GridKeluar.Rows(intbaris).Cells(cGridRak).Text, GridKeluar.Rows(intbaris).Cells(cGridBin).Text, GridKeluar.Rows(intbaris).Cells(cGridQty).Value)
                        If (GridKeluar.Rows(intbaris).Cells(cGridQty).Value - GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value) > colStok Then
                            Dim tampilMsg As DialogResult
                            tampilMsg = MessageBox.Show("Jml Pengeluarannya lebih banyak dr. stoknya, Part.no: " & GridKeluar.Rows(intbaris).Cells(cGridBrg).Text.Trim() & _
                                        ", sedang jml Sisa-nya = " & Format(GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value + colStok, cFormatNumber))
                            Exit Sub
                        End If
                    End If
                End If
            Else
                ' A new row: for retur, QtyK may not exceed Qty, and for every kind the full Qty
                ' must be covered by stock.
                If CBoJenis.Text.Trim.ToLower = "retur" Then
                    If GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value > GridKeluar.Rows(intbaris).Cells(cGridQty).Value Then
                        Dim tampilMsg As DialogResult
                        tampilMsg = MessageBox.Show("Jml Retur-nya lebih banyak dr. permintaannya, Part.no: " & GridKeluar.Rows(intbaris).Cells(cGridBrg).Text.Trim() & _
                                        ", sedang jml Sisa-nya = " & Format(GridKeluar.Rows(intbaris).Cells(cGridQty).Value, cFormatNumber))
                        Exit Sub
                    End If
                End If
                colStok = kTra.F_stok(GridKeluar.Rows(intbaris).Cells(cGridBrg).Text, GridKeluar.Rows(intbaris).Cells(cGridWRK).Text, GridKeluar.Rows(intbaris).Cells(cGridRak).Text, GridKeluar.Rows(intbaris).Cells(cGridBin).Text, GridKeluar.Rows(intbaris).Cells(cGridQty).Value)
                If GridKeluar.Rows(intbaris).Cells(cGridQty).Value > colStok Then
                    Dim tampilMsg As DialogResult
                    tampilMsg = MessageBox.Show("Jml Pengeluarannya lebih banyak dr. stoknya, Part.no: " & GridKeluar.Rows(intbaris).Cells(cGridBrg).Text.Trim() & _
                                    ", sedang jml Sisa-nya = " & Format(colStok, cFormatNumber))
                    Exit Sub
                End If
            End If
            ' strQuery collects every statement for the single command. It stays empty, and
            ' nothing is written, unless the row has a nosup, a positive qty, a rak and a bin.
            strQuery = ""
            Dim nosupid As String = GridKeluar.Rows(intbaris).Cells(cGridNoR).Value
            Dim bar As String = GridKeluar.Rows(intbaris).Cells(cGridBrg).Text
            Dim wrk As String = GridKeluar.Rows(intbaris).Cells(cGridWRK).Text
            Dim jmlQK As Decimal = GridKeluar.Rows(intbaris).Cells(cGridQty).Value
            Dim sisaQty As Decimal = GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value
            Dim rak As String = GridKeluar.Rows(intbaris).Cells(cGridRak).Text
            Dim bin As String = GridKeluar.Rows(intbaris).Cells(cGridBin).Text
            Dim tipeD As Short = GridKeluar.Rows(intbaris).Cells(cGridTipe).Value
            Dim tipeT As Short = GridKeluar.Rows(intbaris).Cells(cGridTipeTrans).Value
            Dim nofoC As Short = GridKeluar.Rows(intbaris).Cells(cGridNoFoc).Value
            ' nofoCS is written into the detail's stok column.
            Dim nofoCS As Decimal = GridKeluar.Rows(intbaris).Cells(cGridNoFocStr).Value

            If nosupid.Trim <> "" And jmlQK > 0 And jmlQK > 0 And rak.Trim <> "" And bin.Trim <> "" Then
                ' The header number is generated only on the first save; if F_Generate returns 0,
                ' the save stops before any SQL runs.
                If blnTgl Then
                    nohead = kTra.F_Generate(KodeCabang, sKdDok)
                    If nohead = 0 Then
                        Dim tampilMsg As DialogResult
                        tampilMsg = MessageBox.Show("No. dokumen gagal digenerate, periksa lagi datanya, atau hubungi Opt. Sdr.!")
                        Exit Sub
                    End If
                Else
                    nohead = Integer.Parse(TBoxNo.Text)
                End If
                strHead = ""
                ' A new header is inserted. An existing one is updated only for a tgl or ket that
                ' differs from the snapshot taken at the last save, so an unchanged header adds no
                ' statement.
                If blnTgl Then
                    strHead = "INSERT INTO tbkeluarhead (usr_upd, pc_upd, cus, nohead, tgl, jenis, noref, tujuan, kode, ket, nopo)"
                    strHead = strHead & " VALUES (@usr, @pc, @cus," & nohead & ",'" & Tgl & "',@jenis," & _
                        nohead1 & ",'" & pil & "',@fil,@ket," & noHeadpo & ");"
                Else
                    If DtpTgl.Value.ToString("MM/dd/yyyy") <> sDgvTgl.ToString("MM/dd/yyyy") Then
                        If strHead.Trim = "" Then
                            strHead = "tgl='" & Tgl & "'"
                        Else
                            strHead = strHead & ", tgl='" & Tgl & "'"
                        End If
                    End If
                    If TBoxKet.Text <> sketD Then
                        If strHead.Trim = "" Then
                            strHead = "ket=@ket"
                        Else
                            strHead = strHead & ", ket=@ket"
                        End If
                    End If
                    If strHead.Trim <> "" Then
                        strHead = "usr_upd=@usr,pc_upd=@pc," & strHead
                        strHead = "UPDATE tbkeluarhead SET " & strHead & " WHERE cus=@cus AND nohead=" & nohead & ";"
                    End If
                End If
                strQuery = strHead
                strHead = ""
                ' tipeD 0 is a row never saved. Its detail is inserted, and the full jmlQK is
                ' added to qtykeluar or qtyretur in tbpermintaan (matched on idx=@nosih) and in
                ' tbpo (matched on part).
                If tipeD = 0 Then
                    strHead = "INSERT INTO tbkeluardetail (usr_upd, pc_upd, cus, nohead, gudang, nosup, part, qty, rak, qtyk, bin, stok, stokawal, harga, nosih)"
                    strHead = strHead & " VALUES (@usr, @pc, @cus,'" & nohead & "',@wrk,@nosup,@bar," & _
                        jmlQK & ",@rak," & sisaQty & ",@bin," & nofoCS & ",@stokawal," & _
                        "@harga,@nosih);"
                    strQuery += strHead
                    If CBoJenis.Text.ToLower = "pengeluaran" Then
                        strQuery = strQuery & "UPDATE tbpermintaan SET usr_upd=@usr,pc_upd=@pc,qtykeluar=qtykeluar+" & jmlQK & _
                            " WHERE cus=@cus AND nohead=" & nohead1 & " AND idx=@nosih;"
                        strQuery = strQuery & "UPDATE tbpo SET usr_upd=@usr,pc_upd=@pc,qtykeluar=qtykeluar+" & jmlQK & _
                            " WHERE cus=@cus AND nohead=" & noHeadpo & " AND part=@bar;"
                    End If
                    If CBoJenis.Text.ToLower = "retur" Then
                        strQuery = strQuery & "UPDATE tbpermintaan SET usr_upd=@usr,pc_upd=@pc,qtyretur=qtyretur+" & jmlQK & _
                            " WHERE cus=@cus AND nohead=" & nohead1 & " AND idx=@nosih;"
                        strQuery = strQuery & "UPDATE tbpo SET usr_upd=@usr,pc_upd=@pc,qtyretur=qtyretur+" & jmlQK & _
                            " WHERE cus=@cus AND nohead=" & noHeadpo & " AND part=@bar;"
                    End If
                ElseIf tipeT = 2 Then
                    ' A saved row is updated in place by idx=nofoC, and the request and PO receive
                    ' only the change, jmlQK minus SiapK. Saved 5 and now 8 adds 3; now 3 adds -2.
                    ' A row with tipeD not 0 and tipeT not 2 gets no detail statement.
                    strHead = "usr_upd=@usr,pc_upd=@pc,gudang=@wrk,nosup=@nosup,part=@bar,qty=" & jmlQK & _
                        ",rak=@rak,qtyk=" & sisaQty & ",bin=@bin,stok=" & nofoCS & ",stokawal=@stokawal" & _
                        ",harga=@harga"
                    strHead = "UPDATE tbkeluardetail SET " & strHead & " WHERE cus=@cus AND nohead=" & nohead & " AND idx='" & nofoC & "';"
                    strQuery += strHead
                    If CBoJenis.Text.ToLower = "pengeluaran" Then
                        strQuery = strQuery & "UPDATE tbpermintaan SET usr_upd=@usr,pc_upd=@pc,qtykeluar=qtykeluar+" & _
                            (jmlQK - GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value) & " WHERE cus=@cus AND nohead=" & nohead1 & _
                            " AND idx=@nosih;"
                        strQuery = strQuery & "UPDATE tbpo SET usr_upd=@usr,pc_upd=@pc,qtykeluar=qtykeluar+" & _
                            (jmlQK - GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value) & " WHERE cus=@cus AND nohead=" & noHeadpo & _
                            " AND part=@bar;"
                    End If
                    If CBoJenis.Text.ToLower = "retur" Then
                        strQuery = strQuery & "UPDATE tbpermintaan SET usr_upd=@usr,pc_upd=@pc,qtyretur=qtyretur+" & _
                            (jmlQK - GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value) & " WHERE cus=@cus AND nohead=" & nohead1 & _
                            " AND idx=@nosih;"
                        strQuery = strQuery & "UPDATE tbpo SET usr_upd=@usr,pc_upd=@pc,qtyretur=qtyretur+" & _
                            (jmlQK - GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value) & " WHERE cus=@cus AND nohead=" & noHeadpo & _
                            " AND part=@bar;"
                    End If
                End If
            End If
            ' All statements run in one ExecuteNonQuery. blnhsl becomes True only if that call
            ' does not throw; on an error the message is shown and the stock and grid steps below
            ' are skipped.
            If strQuery <> "" Then
                conn = clsKon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    conn.Open()
                    cmd = New MySqlCommand(strQuery, conn)
                    ' Text typed by the user goes in as parameters, while the numeric values were
                    ' already concatenated into strQuery.
                    cmd.Parameters.AddWithValue("@jenis", Jenis)
                    cmd.Parameters.AddWithValue("@fil", fil)
                    cmd.Parameters.AddWithValue("@ket", TBoxKet.Text)
                    cmd.Parameters.AddWithValue("@wrk", wrk)
                    cmd.Parameters.AddWithValue("@nosup", nosupid)
                    cmd.Parameters.AddWithValue("@bar", bar)
                    cmd.Parameters.AddWithValue("@rak", rak)
                    cmd.Parameters.AddWithValue("@bin", bin)
                    cmd.Parameters.AddWithValue("@usr", Ps_User)
                    cmd.Parameters.AddWithValue("@pc", nPcLog)
                    cmd.Parameters.AddWithValue("@cus", KodeCabang)
                    cmd.Parameters.AddWithValue("@nosih", GridKeluar.Rows(intbaris).Cells(cGridNoSih).Value)
                    cmd.Parameters.AddWithValue("@stokawal", GridKeluar.Rows(intbaris).Cells(cGridStok).Value)
                    cmd.Parameters.AddWithValue("@harga", GridKeluar.Rows(intbaris).Cells(cGridPricer).Value)
                    Dim blnKondisi = cmd.ExecuteNonQuery
                    blnhsl = True
                Catch ex As Exception
                    MessageBox.Show(cSavErr & ex.Message)
                End Try
                ' Placed after the Try so the connection is closed whether or not the command
                ' failed.
                conn.Close()
            End If

            psnphone = ""
            ' Stock is adjusted only after the command succeeded. TipeTrans is read before it is
            ' reset below, so a newly inserted row uses its original value.
            If blnhsl Then
                ' With TipeTrans 1, StokUpd is called once with -QtyK; with TipeTrans 2, it is
                ' called with +QtyK and then with -QtyK.
                If GridKeluar.Rows(intbaris).Cells(cGridTipeTrans).Value = 1 Then
                    kTra.StokUpd(KodeCabang, GridKeluar.Rows(intbaris).Cells(cGridBrg).Text, _
             GridKeluar.Rows(intbaris).Cells(cGridWRK).Text, GridKeluar.Rows(intbaris).Cells(cGridRak).Text, _
             GridKeluar.Rows(intbaris).Cells(cGridBin).Text, GridKeluar.Rows(intbaris).Cells(cGridQty).Value, -(GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value))
                ElseIf GridKeluar.Rows(intbaris).Cells(cGridTipeTrans).Value = 2 Then
                    kTra.StokUpd(KodeCabang, GridKeluar.Rows(intbaris).Cells(cGridBrg).Text, _
             GridKeluar.Rows(intbaris).Cells(cGridWRK).Text, GridKeluar.Rows(intbaris).Cells(cGridRak).Text, _
             GridKeluar.Rows(intbaris).Cells(cGridBin).Text, GridKeluar.Rows(intbaris).Cells(cGridQty).Value, GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value)
                    kTra.StokUpd(KodeCabang, GridKeluar.Rows(intbaris).Cells(cGridBrg).Text, _
             GridKeluar.Rows(intbaris).Cells(cGridWRK).Text, GridKeluar.Rows(intbaris).Cells(cGridRak).Text, _
             GridKeluar.Rows(intbaris).Cells(cGridBin).Text, GridKeluar.Rows(intbaris).Cells(cGridQty).Value, -(GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value))
                End If
                ' From here on the form updates header nohead instead of generating a new one, and
                ' the snapshot fields let the next save compare tgl, ket and the header number.
                blnTgl = False
                TBoxNo.Text = nohead
                cDgvNoFoc = nohead
                sDgvTgl = DtpTgl.Value
                sDgvJenis = CBoJenis.Text
                sdgfil = fil
                cSDgTuji = pil
                Sdghwl = nohead1
                sketD = TBoxKet.Text
                ' These controls are switched off while the row is rewritten and switched back on
                ' after UpdateData below.
                CBoJenis.Enabled = False
                CboKe.Enabled = False
                CBoKe1.Enabled = False
                TBoxNo1.Enabled = False
                Dim bln As Boolean
                If sDgvJenis.ToLower = "pengeluaran" Or sDgvJenis.ToLower = "retur" Then
                    Try
                        ' Adding Qty - QtyK makes QtyK equal to Qty: QtyK 2 and Qty 8 give 2 + 6 =
                        ' 8. Stok then becomes Qty times QtyK, 64 in this example. Errors from
                        ' empty cells are ignored.
                        GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value += (GridKeluar.Rows(intbaris).Cells(cGridQty).Value - GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value)
                        GridKeluar.Rows(intbaris).Cells(cGridStok).Value = GridKeluar.Rows(intbaris).Cells(cGridQty).Value * GridKeluar.Rows(intbaris).Cells(cGridQtyK).Value
                    Catch ex As Exception
                    End Try
                    ' QtyK is locked for pengeluaran and retur; for any other kind, both QtyK and
                    ' Stok are hidden.
                    GridKeluar.DisplayLayout.Bands(0).Columns(cGridQtyK).CellActivation = Activation.NoEdit
                Else
                    GridKeluar.DisplayLayout.Bands(0).Columns(cGridQtyK).Hidden = True
                    GridKeluar.DisplayLayout.Bands(0).Columns(cGridStok).Hidden = True
                End If
                ' The saved values become the new snapshot that the next save's change checks
                ' compare against. NoFocStr is reset to 0 so its value is not written again as
                ' stok.
                GridKeluar.Rows(intbaris).Cells(cGridNoFoc).Value = nofoC
                GridKeluar.Rows(intbaris).Cells(cGridNoFocStr).Value = 0
                GridKeluar.Rows(intbaris).Cells(cGridFocKe).Value = GridKeluar.Rows(intbaris).Cells(cGridWRK).Text
                GridKeluar.Rows(intbaris).Cells(cGridFocDr).Value = GridKeluar.Rows(intbaris).Cells(cGridBrg).Text
                GridKeluar.Rows(intbaris).Cells(cGridSiapK).Value = GridKeluar.Rows(intbaris).Cells(cGridQty).Value
                GridKeluar.Rows(intbaris).Cells(cGridNoBox).Value = GridKeluar.Rows(intbaris).Cells(cGridRak).Text
                GridKeluar.Rows(intbaris).Cells(cGridBoxMnl).Value = GridKeluar.Rows(intbaris).Cells(cGridBin).Text
                ' An inserted row is now a saved one (Tipe 1, TipeTrans 2), so its next save updates
                ' it and adds only the difference.
                If tipeD = 0 Then
                    GridKeluar.Rows(intbaris).Cells(cGridTipe).Value = 1
                    GridKeluar.Rows(intbaris).Cells(cGridTipeTrans).Value = 2
                End If
                ' Pushes the rewritten cells back into the grid's data source.
                GridKeluar.UpdateData()
                CBoJenis.Enabled = True
                CboKe.Enabled = True
                CBoKe1.Enabled = True
                TBoxNo1.Enabled = True
                bln = False
                ' Select with an empty filter returns all rows of DTKeluar; when it returns none,
                ' the save tool is disabled.
                For Each dr1 As DataRow In DTKeluar.Select("", "")
                    bln = True
                    Exit For
                Next
                If bln = False Then
                    TBarMgr.Tools(cBtnSave).SharedProps.Enabled = False
                End If
            End If
        End If
        Finally
            ' Runs on every path, including the early Exit Sub calls inside the Try.
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
