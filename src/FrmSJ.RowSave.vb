' Saves one row of the GridSJ grid, together with its note header, to MySQL. PSavedBaris first
' checks the open period, the header fields and the stock available for the row. It then builds
' one multi-statement SQL text: a tbl_SJ header insert or changed-field update, a tbl_SJ_dtl line
' insert or update, a tbl_co balance adjustment and a stssj flag. The numbers go in as parameters.
' On success it posts stock moves through StokUpd and refreshes the Conv_ snapshot fields and the
' row's _old cells, so the next save compares against what was just written. flg_New then turns
' False, so the rows saved after the first one update the same header.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports System.Math
Imports Infragistics.Win

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ' The row save's state: the open period, new or existing note, the note as last saved (which
    ' the next save compares against), its SQL text, connection and command, and the note's
    ' addresses and numbers.
    Dim Conn_prdbase As String = ""
    Dim flg_New As Boolean = True
    Dim Conv_nosj As String = ""
    Dim Conv_Tgl As Date
    Dim Conv_co, Conv_plat, Conv_ket, Conv_addr As String
    Dim Conv_omz As Decimal
    Dim strstatement As String
    Dim MySqlKonersi As MySqlConnection
    Dim MySqlComm As MySqlCommand
    ''' <summary>
    ''' Address lookup table with columns kdaddr, address and daddr. PSavedBaris matches CboAddr's
    ''' text against kdaddr to find the address and the satno value written into the header.
    ''' </summary>
    Dim DTAdrSJ As DataTable = NewTable("kdaddr", "address", "daddr")
    ''' <summary>
    ''' Row limit for intbarisunit. intbarisunit restarts at 1 on each call and rises to at most 2,
    ''' so the message about exceeding the panel shows only when brsdt is below 2.
    ''' </summary>
    Dim brsdt As Integer = 2
    ''' <summary>
    ''' Passed with KodeCabang to F_Generate when a new note needs its number.
    ''' </summary>
    Dim StrKdSJ As String = "SJ"
    ''' <summary>
    ''' stringcust, intawal, intakhir and decomz are read here but set elsewhere. All four go into
    ''' the header insert. decomz is also compared with Conv_omz when an existing header is updated.
    ''' </summary>
    Dim stringcust As String = ""
    Dim intawal, intakhir As Integer
    Dim decomz As Decimal

    ''' <summary>
    ''' intbaris indexes GridSJ.Rows. Each failed check either marks ErrProv or shows a message and
    ''' returns before anything is written. Nothing is returned to the caller; the result shows in
    ''' the grid, the Conv_ fields and the database.
    ''' </summary>
    Public Sub PSavedBaris(ByVal intbaris As Integer)
        Dim blnError As Boolean = False
        ' Commits any cell still being edited, so the cell values read below hold what the user
        ' typed.
        GridSJ.UpdateData()
        Dim objTra As New WELTEVIKTra
        Dim groupno As Integer
        Dim Cek_stok As Decimal
        Dim blnSukses As Boolean
        'Check yang kosong atau error
        If objTra.F_Period(DtpTgl.Value) <> Conn_prdbase Then
            Dim tampilpesan = MessageBox.Show("Tanggal Surat Jalan Lewat Tahun Buku " & DtpTgl.Value.ToString("dd/MM/yyyy") & ", Jika ingin save periode, Tgl. Input diganti pada Master Produk !")
            Exit Sub
        End If
        ' The empty-field checks only set blnError instead of exiting, so every empty box is
        ' marked in one pass. ErrProv is not cleared in this method.
        If TBoxCO.Text.Trim = "" Then
            ErrProv.SetError(TBoxCO, "Tidak Boleh Kosong")
            blnError = True
        End If
        If TBoxPlat.Text.Trim = "" Then
            ErrProv.SetError(TBoxPlat, "Tidak Boleh Kosong")
            blnError = True
        End If
        If CboAddr.Text.Trim = "" Then
            ErrProv.SetError(CboAddr, "Tidak Boleh Kosong")
            blnError = True
        End If
        ' A new note whose number box differs from Conv_nosj is blocked, and the error
        ' is shown on the date picker.
        If flg_New = True And TBoxNo.Text.Trim <> Conv_nosj.Trim Then
            ErrProv.SetError(DtpTgl, "periode bukan periode terbuka, tanggal harus di isi setelah tanggal ")
            blnError = True
        End If

        ' An empty product code blocks the save without marking any control.
        If GridSJ.Rows(intbaris).Cells("kdprd").Value = "" Then blnError = True

        If Not blnError Then
            Dim intnoco As Integer = 0
            Try
                ' A non-numeric order number leaves intnoco at 0. That 0 is written as co and
                ' used as no_co in every tbl_co statement below.
                intnoco = Integer.Parse(TBoxCO.Text)
            Catch ex As Exception
            End Try
            strstatement = ""
            Dim stringtgl As String = DtpTgl.Value.ToString("yyyy/MM/dd")
            Dim stringsatno As String = ""
            Dim stringaddress As String = ""

            ' Only the first matching address row is used. If no row matches, stringaddress and
            ' stringsatno stay empty and are saved that way.
            For Each drAddr As DataRow In DTAdrSJ.Select("kdaddr ='" & CboAddr.Text.Trim & "'", "")
                stringaddress = drAddr("address")
                stringsatno = drAddr("daddr")
                Exit For
            Next

            Dim intbarisunit As Integer = 1

            If GridSJ.Rows(intbaris).Cells("kdprd").Value <> "" Then
                ' A blank result from FTampilProduk is treated as an unknown product code.
                If FTampilProduk(CStr(GridSJ.Rows(intbaris).Cells("kdprd").Value), "").Trim = "" Then
                    Dim tampilpesan = MessageBox.Show("Kode Produk >> " & GridSJ.Rows(intbaris).Cells("Kdprd").Text & " << tidak terdapat pada data")
                    Exit Sub
                ElseIf GridSJ.Rows(intbaris).Cells("stok").Value = 0 Then
                    GridSJ.Rows(intbaris).Cells("kdprd").Value = ""
                    GridSJ.Rows(intbaris).Cells("nmprd").Value = ""
                    GridSJ.Rows(intbaris).Cells("qty").Value = 0
                    GridSJ.Rows(intbaris).Cells("jmlprd").Value = 0
                    GridSJ.Rows(intbaris).Cells("stok").Value = 0
                    Dim tampilpesan = MessageBox.Show("Kode Produk >> " & GridSJ.Rows(intbaris).Cells("Kdprd").Text & " << tidak terdapat pada data")
                    Exit Sub
                ElseIf GridSJ.Rows(intbaris).Cells("edit").Value = 1 Then
                    If GridSJ.Rows(intbaris).Cells("kunci").Value = 0 And GridSJ.Rows(intbaris).Cells("tutup").Value = 0 Then
                        ' When the row's product identity changed (code, name, unit or currency),
                        ' the full quantity is compared with the F_stok result, because none of
                        ' the old quantity was taken from the new product. Each message names the
                        ' field that changed.
                        If GridSJ.Rows(intbaris).Cells("nmprd").Text <> GridSJ.Rows(intbaris).Cells("nmprd_old").Text Or GridSJ.Rows(intbaris).Cells("unit").Text <> GridSJ.Rows(intbaris).Cells("unit_old").Text Or GridSJ.Rows(intbaris).Cells("nmmtuang").Text <> GridSJ.Rows(intbaris).Cells("nmmtuang_old").Text Or GridSJ.Rows(intbaris).Cells("kdprd").Value <> GridSJ.Rows(intbaris).Cells("kdprd_old").Value Then
                            Cek_stok = objTra.F_stok(GridSJ.Rows(intbaris).Cells("kdprd").Text, GridSJ.Rows(intbaris).Cells("nmprd").Text, GridSJ.Rows(intbaris).Cells("unit").Text, GridSJ.Rows(intbaris).Cells("nmmtuang").Text, CDec(GridSJ.Rows(intbaris).Cells("jmlprd").Value))
                            If GridSJ.Rows(intbaris).Cells("qty").Value > Cek_stok Then
                                If GridSJ.Rows(intbaris).Cells("kdprd").Text <> GridSJ.Rows(intbaris).Cells("kdprd_old").Text Or GridSJ.Rows(intbaris).Cells("nmprd").Value <> GridSJ.Rows(intbaris).Cells("nmprd_old").Value Then
                                    Dim tampilpesan = MessageBox.Show("Kode Produk " & GridSJ.Rows(intbaris).Cells("Kdprd").Text.Trim & ", Stok tidak mencukupi. Sisa stok = " & Format(Cek_stok, "#,##0.00"))
                                    Exit Sub
                                End If
                                If GridSJ.Rows(intbaris).Cells("unit").Text <> GridSJ.Rows(intbaris).Cells("unit_old").Text Then
                                    Dim tampilpesan = MessageBox.Show("Unit Produk " & GridSJ.Rows(intbaris).Cells("Kdprd").Text.Trim & ", Stok tidak mencukupi. Sisa stok = " & Format(Cek_stok, "#,##0.00"))
                                    Exit Sub
                                End If
                                If GridSJ.Rows(intbaris).Cells("nmmtuang").Text <> GridSJ.Rows(intbaris).Cells("nmmtuang_old").Text Then
                                    Dim tampilpesan = MessageBox.Show("Mata Uang Produk " & GridSJ.Rows(intbaris).Cells("Kdprd").Text.Trim & ", Stok tidak mencukupi. Sisa stok = " & Format(Cek_stok, "#,##0.00"))
                                    Exit Sub
                                End If
                            End If
                        End If
                        ' When the quantity only grew past jmlprd, just the increase must fit.
                        ' With jmlprd 10, qty 15 and Cek_stok 3, the increase of 5 exceeds 3 and
                        ' is blocked, and the message shows 10 + 3 = 13 as the remaining stock.
                        If GridSJ.Rows(intbaris).Cells("qty").Value > GridSJ.Rows(intbaris).Cells("jmlprd").Value Then
                            Cek_stok = objTra.F_stok(GridSJ.Rows(intbaris).Cells("kdprd").Text, GridSJ.Rows(intbaris).Cells("nmprd").Text, GridSJ.Rows(intbaris).Cells("unit").Text, GridSJ.Rows(intbaris).Cells("nmmtuang").Text, CDec(GridSJ.Rows(intbaris).Cells("jmlprd").Value))
                            If GridSJ.Rows(intbaris).Cells("qty").Value - GridSJ.Rows(intbaris).Cells("jmlprd").Value > Cek_stok Then
                                Dim tampilpesan = MessageBox.Show("Produk " & GridSJ.Rows(intbaris).Cells("Kdprd").Text.Trim & ", Stok tidak cukup. Sisa stok = " & Format(GridSJ.Rows(intbaris).Cells("jmlprd").Value + Cek_stok, "#,##0.00"))
                                Exit Sub
                            End If
                        End If
                    End If
                ElseIf GridSJ.Rows(intbaris).Cells("baru").Value = 1 Then
                    Cek_stok = objTra.F_stok(GridSJ.Rows(intbaris).Cells("kdprd").Text, GridSJ.Rows(intbaris).Cells("nmprd").Text, GridSJ.Rows(intbaris).Cells("unit").Text, GridSJ.Rows(intbaris).Cells("nmmtuang").Text, CDec(GridSJ.Rows(intbaris).Cells("jmlprd").Value))
                    If GridSJ.Rows(intbaris).Cells("qty").Value > Cek_stok Then
                        Dim tampilpesan = MessageBox.Show("Produk " & GridSJ.Rows(intbaris).Cells("Kdprd").Text.Trim & ", Stok tidak cukup. Sisa stok = " & Format(Cek_stok, "#,##0.00"))
                        Exit Sub
                    End If
                End If
            End If

            If GridSJ.Rows(intbaris).Cells("kdprd").Value <> "" And GridSJ.Rows(intbaris).Cells("qty").Value > 0 And GridSJ.Rows(intbaris).Cells("jmlprd").Value > 0 And GridSJ.Rows(intbaris).Cells("Kdprd").Text.Trim <> "" And GridSJ.Rows(intbaris).Cells("nmprd").Text.Trim <> "" Then
                intbarisunit = intbarisunit + 1
                If intbarisunit > brsdt Then
                    MessageBox.Show("Kode Barang pada kolom pertama jumlahnya melebihi panel. Simpan ke baris yang kedua.")
                    Exit Sub
                End If
            End If
            'save
            Dim strqry As String = ""
            Dim stringsql As String = ""
            Dim stringprd As String = CStr(GridSJ.Rows(intbaris).Cells("kdprd").Value)
            Dim stringunit As String = GridSJ.Rows(intbaris).Cells("unit").Text
            Dim stringnmmtuang As String = GridSJ.Rows(intbaris).Cells("nmmtuang").Text
            Dim decqty As Decimal = CDec(GridSJ.Rows(intbaris).Cells("qty").Value)
            Dim decqtyprd As Decimal = CDec(GridSJ.Rows(intbaris).Cells("jmlprd").Value)
            Dim stringnmprd As String = GridSJ.Rows(intbaris).Cells("nmprd").Text
            Dim stringsatket As String = GridSJ.Rows(intbaris).Cells("satket").Text
            Dim shtbaru As Short = CShort(GridSJ.Rows(intbaris).Cells("baru").Value)
            Dim shtedit As Short = CShort(GridSJ.Rows(intbaris).Cells("edit").Value)
            Dim shtseq As Short = CShort(GridSJ.Rows(intbaris).Cells("seq").Value)
            Dim decklr As Decimal = CDec(GridSJ.Rows(intbaris).Cells("krtpngms").Value)
            Dim stringspc As String = GridSJ.Rows(intbaris).Cells("specification").Text
            Dim stringspc2 As String = GridSJ.Rows(intbaris).Cells("spc2").Text
            Dim stringspc3 As String = GridSJ.Rows(intbaris).Cells("spc3").Text
            Dim stringspc4 As String = GridSJ.Rows(intbaris).Cells("spc4").Text
            Dim stringpo As String = GridSJ.Rows(intbaris).Cells("po").Text
            Dim deckomp As Decimal = CDec(GridSJ.Rows(intbaris).Cells("kmpnstk").Value)
            ' The row is written only when code, name and satket are filled and both quantities
            ' are above 0. Otherwise stringsql stays empty, nothing is executed, and groupno stays
            ' 0.
            If stringprd.Trim <> "" And decqty > 0 And decqtyprd > 0 And stringnmprd.Trim <> "" And stringsatket.Trim <> "" Then 'parameter kode barang tidak kosong
                If flg_New = True Then
                    'Get group id
                    groupno = objTra.F_Generate(KodeCabang, StrKdSJ)
                    If groupno = 0 Then
                        Dim tampilpesan = MessageBox.Show("Gagal Generate Nomor")
                        Exit Sub
                    End If
                Else
                    groupno = Integer.Parse(TBoxNo.Text)
                End If
                strstatement = ""
                If flg_New = True Then
                    ' The header insert is built only while flg_New is True, which is the first
                    ' successful row save of a new note.
                    strstatement = "INSERT INTO tbl_SJ (kdcomp, usr, kd, no_sj, tgl_sj, co, satno, address, plat, ket, cust, awal, akhir, omz)"
                    strstatement = strstatement & " VALUES ('" & MySqlHelper.EscapeString(Ps_comID) & "', '" & MySqlHelper.EscapeString(Ps_ID) & "', '" & MySqlHelper.EscapeString(KodeCabang) & "', " & groupno & ", '" & stringtgl & "', " & intnoco _
                        & ", '" & MySqlHelper.EscapeString(stringsatno) & "', '" & MySqlHelper.EscapeString(stringaddress) & "', '" & MySqlHelper.EscapeString(TBoxPlat.Text) & "', '" & MySqlHelper.EscapeString(TBoxKet.Text) & "', '" & MySqlHelper.EscapeString(stringcust) _
                        & "', " & intawal & ", " & intakhir & ", " & decomz & ");"
                Else
                    ' For an existing note, the SET list gets only the fields that differ from the
                    ' Conv_ snapshot. With nothing changed, strstatement stays empty and tbl_SJ is
                    ' not touched.
                    If DtpTgl.Value.ToString("yyyy/MM/dd") <> Conv_Tgl.ToString("yyyy/MM/dd") Then
                        If strstatement.Trim = "" Then
                            strstatement = "tgl_sj = '" & stringtgl & "'"
                        Else
                            strstatement = strstatement & ", tgl_sj = '" & stringtgl & "'"
                        End If
                    End If
                    If TBoxPlat.Text <> Conv_plat Then
                        If strstatement.Trim = "" Then
                            strstatement = "plat = '" & MySqlHelper.EscapeString(TBoxPlat.Text) & "'"
                        Else
                            strstatement = strstatement & ", plat = '" & MySqlHelper.EscapeString(TBoxPlat.Text) & "'"
                        End If
                    End If
                    If stringaddress <> Conv_addr Then
                        If strstatement.Trim = "" Then
                            strstatement = "address = '" & MySqlHelper.EscapeString(stringaddress) & "'"
                        Else
                            strstatement = strstatement & ", address = '" & MySqlHelper.EscapeString(stringaddress) & "'"
                        End If
                    End If
                    If TBoxKet.Text <> Conv_ket Then
                        If strstatement.Trim = "" Then
                            strstatement = "ket = '" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                        Else
                            strstatement = strstatement & ", ket = '" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                        End If
                    End If
                    If decomz <> Conv_omz Then
                        If strstatement.Trim = "" Then
                            strstatement = "omz = " & decomz
                        Else
                            strstatement = strstatement & ", omz = " & decomz
                        End If
                    End If
                    If strstatement.Trim <> "" Then
                        ' kdcomp and usr are prefixed only when at least one header field changed.
                        strstatement = "kdcomp = '" & MySqlHelper.EscapeString(Ps_comID) & "', usr = '" & MySqlHelper.EscapeString(Ps_ID) & "', " & strstatement
                        strstatement = "UPDATE tbl_SJ SET " & strstatement & " WHERE kd = '" & MySqlHelper.EscapeString(KodeCabang) & "' AND no_sj = " & groupno & ";"
                    End If
                End If

                'Menentukan string sql yang harus di eksekusi
                stringsql = strstatement
                ' strstatement is reused for the line statement, because the header statement is
                ' already held in stringsql.
                strstatement = ""
                strqry = ""
                ' A new line inserts the detail row and lowers the order's sisa by the full
                ' quantity, matched on no_co and the row's seqco. qty 5 lowers sisa by 5.
                If shtbaru = 1 Then
                    strstatement = "INSERT INTO tbl_SJ_dtl (kdcomp, usr, kd, no_sj, nmmtuang, kdprd, unit, qty, nmprd, jmlprd, satket, krtpngms, rate, amt1, kmpnstk2, specification, spc2, spc3, spc4, po, kmpnstk, seq, kombinasi)"
                    strstatement = strstatement & " VALUES ('" & MySqlHelper.EscapeString(Ps_comID) & "', '" & MySqlHelper.EscapeString(Ps_ID) & "', '" & MySqlHelper.EscapeString(KodeCabang) & "', '" & groupno & "', '" & MySqlHelper.EscapeString(stringnmmtuang) _
                        & "', '" & MySqlHelper.EscapeString(stringprd) & "', '" & MySqlHelper.EscapeString(stringunit) & "', @qty, '" & MySqlHelper.EscapeString(stringnmprd) & "', @jmlprd, '" & MySqlHelper.EscapeString(stringsatket) & "', @krtpngms" _
                        & ", @rate, @amt1, @kmpnstk2" _
                        & ", '" & MySqlHelper.EscapeString(stringspc) & "', '" & MySqlHelper.EscapeString(stringspc2) & "', '" & MySqlHelper.EscapeString(stringspc3) & "', '" & MySqlHelper.EscapeString(stringspc4) & "', '" & MySqlHelper.EscapeString(stringpo) _
                        & "', @kmpnstk, " & shtseq & ", @kombinasi);"
                    strqry = "UPDATE tbl_co SET kdcomp = '" & MySqlHelper.EscapeString(Ps_comID) & "', usr = '" & MySqlHelper.EscapeString(Ps_ID) & "', sisa = sisa - @qty WHERE kd = '" & MySqlHelper.EscapeString(KodeCabang) & "' AND no_co = " & intnoco & " AND seq = " & GridSJ.Rows(intbaris).Cells("seqco").Value & ";"
                ElseIf shtedit = 1 Then
                    strstatement = "kdcomp = '" & MySqlHelper.EscapeString(Ps_comID) & "', usr = '" & MySqlHelper.EscapeString(Ps_ID) & "', nmmtuang = '" & MySqlHelper.EscapeString(stringnmmtuang) & "', kdprd = '" & MySqlHelper.EscapeString(stringprd) _
                        & "', unit = '" & MySqlHelper.EscapeString(stringunit) & "', qty = @qty, nmprd = '" & MySqlHelper.EscapeString(stringnmprd) & "', jmlprd = @jmlprd, satket = '" & MySqlHelper.EscapeString(stringsatket) & "', krtpngms = @krtpngms" _
                        & ", rate = @rate, amt1 = @amt1, kmpnstk2 = @kmpnstk2" _
                        & ", specification = '" & MySqlHelper.EscapeString(stringspc) & "', spc2 = '" & MySqlHelper.EscapeString(stringspc2) & "', spc3 = '" & MySqlHelper.EscapeString(stringspc3) & "', spc4 = '" & MySqlHelper.EscapeString(stringspc4) _
                        & "', po = '" & MySqlHelper.EscapeString(stringpo) & "', kmpnstk = @kmpnstk, kombinasi = @kombinasi"
                    strstatement = "UPDATE tbl_SJ_dtl SET " & strstatement & " WHERE kd = '" & MySqlHelper.EscapeString(KodeCabang) & "' AND no_sj = " & groupno & " AND seq = " & shtseq & ";"
                    If GridSJ.Rows(intbaris).Cells("qty").Value <> GridSJ.Rows(intbaris).Cells("qty_old").Value Then
                        ' On an edit only the change in quantity moves the order balance:
                        ' qty_old 10 and qty 12 subtract 2 from sisa, while qty 8 subtracts -2,
                        ' which adds 2 back.
                        strqry = "UPDATE tbl_co SET kdcomp = '" & MySqlHelper.EscapeString(Ps_comID) & "', usr = '" & MySqlHelper.EscapeString(Ps_ID) & "', sisa = sisa - (@qty - @qty_old)" _
                            & " WHERE kd = '" & MySqlHelper.EscapeString(KodeCabang) & "' AND no_co = " & intnoco & " AND seq = " & GridSJ.Rows(intbaris).Cells("seqco").Value & ";"
                    End If
                End If
                ' The header part comes first, then the line, then the tbl_co adjustment. A row
                ' that is neither new nor edited contributes only the header part, which may be
                ' empty.
                stringsql = stringsql & strstatement & strqry
            End If

            If stringsql <> "" Then
                ' The order is flagged with stssj = 1 whenever any statement will run, on the same
                ' no_co used above.
                stringsql = stringsql & "UPDATE tbl_co SET stssj = 1 WHERE kd = '" & MySqlHelper.EscapeString(KodeCabang) & "' AND no_co = " & intnoco & ";"
                Cursor = Cursors.WaitCursor
                ' A new connection is taken from myReg.F_con for each save and closed after it.
                MySqlKonersi = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    MySqlKonersi.Open()
                    MySqlComm = New MySqlCommand(stringsql, MySqlKonersi)
                    ' The line's numbers go as parameters, so a decimal comma of the machine's
                    ' culture never reaches the SQL text.
                    MySqlComm.Parameters.AddWithValue("@qty", decqty)
                    ' @qty_old is added on every save but appears only in the edit branch's tbl_co
                    ' statement.
                    MySqlComm.Parameters.AddWithValue("@qty_old", GridSJ.Rows(intbaris).Cells("qty_old").Value)
                    MySqlComm.Parameters.AddWithValue("@jmlprd", decqtyprd)
                    MySqlComm.Parameters.AddWithValue("@krtpngms", decklr)
                    MySqlComm.Parameters.AddWithValue("@rate", GridSJ.Rows(intbaris).Cells("rate").Value)
                    MySqlComm.Parameters.AddWithValue("@amt1", GridSJ.Rows(intbaris).Cells("amt1").Value)
                    MySqlComm.Parameters.AddWithValue("@kmpnstk2", GridSJ.Rows(intbaris).Cells("kmpnstk2").Value)
                    MySqlComm.Parameters.AddWithValue("@kmpnstk", deckomp)
                    MySqlComm.Parameters.AddWithValue("@kombinasi", GridSJ.Rows(intbaris).Cells("kombinasi").Value)
                    ' All concatenated statements run in one ExecuteNonQuery call. blnSukses is
                    ' set only when that call returns.
                    Dim nRow As Integer = MySqlComm.ExecuteNonQuery()
                    blnSukses = True
                Catch ex As Exception
                    ' On failure blnSukses stays False. Stock, the snapshot and the grid flags are
                    ' then left untouched, so the row stays marked new or edited and can be saved
                    ' again.
                    Dim tampilpesan = MessageBox.Show("Terjadi Kesalahan Saat Simpan Data, Error >>> " & ex.Message)
                End Try
                ' Reached after both success and failure, including a failed Open.
                MySqlKonersi.Close()
            End If

            ' Stock is posted only after a successful execute and only for rows with a code and a
            ' positive quantity.
            If GridSJ.Rows(intbaris).Cells("kdprd").Text.Trim <> "" And GridSJ.Rows(intbaris).Cells("qty").Value > 0 And blnSukses Then
                If GridSJ.Rows(intbaris).Cells("baru").Value = 1 Then
                    ' A new row posts the negated quantity. qty 5 posts -5.
                    If GridSJ.Rows(intbaris).Cells("updstok").Value = 1 Then
                        objTra.StokUpd(KodeCabang, GridSJ.Rows(intbaris).Cells("Kdprd").Text, GridSJ.Rows(intbaris).Cells("Nmprd").Text, GridSJ.Rows(intbaris).Cells("Unit").Text, GridSJ.Rows(intbaris).Cells("Nmmtuang").Text, CDec(GridSJ.Rows(intbaris).Cells("Jmlprd").Value), CDec(-GridSJ.Rows(intbaris).Cells("Qty").Value))
                    End If
                ElseIf GridSJ.Rows(intbaris).Cells("edit").Value = 1 Then
                    ' An edit first gives back qty_old under the old product identity, then takes
                    ' qty under the new one. With the same product, qty_old 10 and qty 12 post +10
                    ' then -12, a net -2. The updstok_old and updstok flags control each half
                    ' separately.
                    If GridSJ.Rows(intbaris).Cells("updstok_old").Value = 1 Then
                        objTra.StokUpd(KodeCabang, GridSJ.Rows(intbaris).Cells("kdprd_old").Text, GridSJ.Rows(intbaris).Cells("nmprd_old").Text, GridSJ.Rows(intbaris).Cells("unit_old").Text, GridSJ.Rows(intbaris).Cells("nmmtuang_old").Text, CDec(GridSJ.Rows(intbaris).Cells("Jmlprd").Value), CDec(GridSJ.Rows(intbaris).Cells("qty_old").Value))
                    End If
                    If GridSJ.Rows(intbaris).Cells("updstok").Value = 1 Then
                        objTra.StokUpd(KodeCabang, GridSJ.Rows(intbaris).Cells("Kdprd").Text, GridSJ.Rows(intbaris).Cells("Nmprd").Text, GridSJ.Rows(intbaris).Cells("Unit").Text, GridSJ.Rows(intbaris).Cells("Nmmtuang").Text, CDec(GridSJ.Rows(intbaris).Cells("Jmlprd").Value), CDec(-GridSJ.Rows(intbaris).Cells("Qty").Value))
                    End If
                End If

                ' From here on the note counts as saved, so later rows take the update path with
                ' the number now in TBoxNo.
                flg_New = False

                TBoxNo.Text = groupno
                ' Making Conv_nosj equal TBoxNo lets the next row pass the number check for new
                ' notes.
                Conv_nosj = groupno
                Conv_Tgl = DtpTgl.Value
                Conv_ket = TBoxKet.Text
                Conv_co = TBoxCO.Text
                Conv_plat = TBoxPlat.Text

                ' Clearing baru and edit and copying the current values into the _old cells makes
                ' the next save compare against the state just written.
                GridSJ.Rows(intbaris).Cells("baru").Value = 0
                GridSJ.Rows(intbaris).Cells("edit").Value = 0
                GridSJ.Rows(intbaris).Cells("kdprd_old").Value = GridSJ.Rows(intbaris).Cells("kdprd").Text
                GridSJ.Rows(intbaris).Cells("nmprd_old").Value = GridSJ.Rows(intbaris).Cells("nmprd").Text
                GridSJ.Rows(intbaris).Cells("qty_old").Value = GridSJ.Rows(intbaris).Cells("qty").Value
                GridSJ.Rows(intbaris).Cells("updstok_old").Value = GridSJ.Rows(intbaris).Cells("updstok").Value
                GridSJ.Rows(intbaris).Cells("unit_old").Value = GridSJ.Rows(intbaris).Cells("unit").Text
                GridSJ.Rows(intbaris).Cells("nmmtuang_old").Value = GridSJ.Rows(intbaris).Cells("nmmtuang").Text
                GridSJ.Rows(intbaris).Cells("satket_old").Value = GridSJ.Rows(intbaris).Cells("satket").Text
                GridSJ.Rows(intbaris).Cells("krtpngms_old").Value = GridSJ.Rows(intbaris).Cells("krtpngms").Text
                GridSJ.Rows(intbaris).Cells("specification_old").Value = GridSJ.Rows(intbaris).Cells("specification").Text
                GridSJ.Rows(intbaris).Cells("spc2_old").Value = GridSJ.Rows(intbaris).Cells("spc2").Text
                GridSJ.Rows(intbaris).Cells("spc3_old").Value = GridSJ.Rows(intbaris).Cells("spc3").Text
                GridSJ.Rows(intbaris).Cells("spc4_old").Value = GridSJ.Rows(intbaris).Cells("spc4").Text
                GridSJ.Rows(intbaris).Cells("po_old").Value = GridSJ.Rows(intbaris).Cells("po").Text
                GridSJ.Rows(intbaris).Cells("kmpnstk_old").Value = GridSJ.Rows(intbaris).Cells("kmpnstk").Text
                GridSJ.Rows(intbaris).Cells("kombinasi_old").Value = GridSJ.Rows(intbaris).Cells("kombinasi").Text
                Try
                    ' sisa grows by jmlprd - qty: jmlprd 20 and qty 5 add 15. amt1 becomes qty *
                    ' rate. Any conversion error in these two lines is swallowed, leaving the
                    ' cells as they were.
                    GridSJ.Rows(intbaris).Cells("sisa").Value += GridSJ.Rows(intbaris).Cells("jmlprd").Value - GridSJ.Rows(intbaris).Cells("qty").Value
                    GridSJ.Rows(intbaris).Cells("amt1").Value = GridSJ.Rows(intbaris).Cells("qty").Value * GridSJ.Rows(intbaris).Cells("rate").Value
                Catch ex As Exception
                End Try
                GridSJ.UpdateData()

                Dim isdataorder As Boolean = False
                ' DELETE is disabled when no row of DTSJ has a non-empty kon_tr. This method never
                ' enables it again.
                Dim dRowsToUpdate() As DataRow = DTSJ.Select("kon_tr <> ''", "")
                For Each dRow As DataRow In dRowsToUpdate
                    isdataorder = True
                    Exit For
                Next
                If isdataorder = False Then
                    TBarMgr.Tools("DELETE").SharedProps.Enabled = False
                End If
            End If

            ' The cursor reset is reached whether or not anything was executed, since every early
            ' exit happens before WaitCursor is set.
            Cursor = Cursors.Default
            ' FCheckTotal gets the note number as text only when a number was obtained. When the
            ' row was skipped before saving, groupno stays 0.
            If groupno > 0 Then
                FCheckTotal(CStr(groupno))
            End If
        End If
    End Sub

End Class
