' Saves a sales invoice from the form into MySQL, either as a new or edited invoice or, when
' called with "Pembayaran", as a payment that marks it 'Lunas'. BtnSave_Click first validates the
' period and the fields, then resolves customer, sales and address codes from DTCus, DTSales and
' DTAddr, and checks every product in GrdCO through FTampilProduk before opening Conn. It then
' takes the invoice number (generated or typed), writes the header and detail SQL, closes Conn,
' and calls PSet once for each qualifying grid row. The CS_ fields and xCls_DP hold the invoice as
' loaded, and for an existing invoice only the columns whose current value differs from them are
' updated, so they must be filled before this save runs.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ' The save's SQL text and command, its settings, and the values of the invoice as loaded,
    ' which the save compares against.
    Dim cscom As String
    ''' <summary>
    ''' Reused for every statement the save sends; a new MySqlCommand is created over Conn for each
    ''' ExecuteNonQuery.
    ''' </summary>
    Dim Command As MySqlCommand
    ''' <summary>
    ''' True means a new invoice: its number comes from F_Generate and the header is inserted. False
    ''' means an existing invoice: its number is parsed from TBoxNo and only changed columns are
    ''' updated.
    ''' </summary>
    Dim vCekOtoGenerate As Boolean = False
    ''' <summary>
    ''' When vCekOtoGenerate is True, TBoxNo must match this value after trimming, or the save is
    ''' blocked with an error on DtpTgl.
    ''' </summary>
    Dim vLokasi As String = ""
    ''' <summary>
    ''' A field initializer, so it is evaluated once when the form instance is created and keeps
    ''' that date for every save made by this instance; it is written to tgl_update.
    ''' </summary>
    Dim G_sys_date As String = Now.ToString("yyyy-MM-dd")
    ''' <summary>
    ''' Passed as the second argument to FTampilProduk for each grid product; an empty result from
    ''' that call aborts the save.
    ''' </summary>
    Dim CS_Produk As String = ""
    ''' <summary>
    ''' Passed with KodeCabang to F_Generate when a new invoice number is needed.
    ''' </summary>
    Dim CS_Inv As String = "FrmCO"
    ''' <summary>
    ''' Both dates are compared as yyyy-MM-dd strings, so a difference only in the time of day does
    ''' not count as a change.
    ''' </summary>
    Dim CS_Tgl, CS_Del As Date
    ''' <summary>
    ''' Loaded header values; each is compared with its current counterpart, and any difference adds
    ''' that column to the UPDATE.
    ''' </summary>
    Dim CS_KdCus, CS_KdSales, CS_NmSales, cs_ket, CS_JT, CS_PO, CS_Jenis As String
    ''' <summary>
    ''' Compared with VJml (from NUDLama), and a change writes the lama column, not top.
    ''' </summary>
    Dim CS_Top As Integer
    ''' <summary>
    ''' Compared with the currency editors by exact decimal equality; any difference, however small,
    ''' rewrites that column.
    ''' </summary>
    Dim xCls_DP, CS_Disc1, CS_Disc2, CS_Total As Decimal

    ''' <summary>
    ''' codebtn "Pembayaran" selects payment mode; any other value saves the invoice. It takes a
    ''' string instead of event arguments, so it is invoked from other handlers.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal codebtn As String)
        Me.Cursor = Cursors.WaitCursor
        Dim Valid As Boolean = False
        ' Commits pending cell edits into the grid's data so the row reads below see the values
        ' the user typed last.
        GrdCO.UpdateData()
        ' The period check runs before all other checks and exits on its own, without setting
        ' ErrProv errors.
        If _ClassWELTEVIKTra.F_Period(DtpTgl.Value) <> Label17.Text Then
            Dim resultIn As DialogResult = MessageBox.Show("Tanggal diluar periode, silahkan ganti periode dahulu... ! [ " & DtpTgl.Value.ToString("dd-MM-yyyy") & " ]")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Each failed check sets an ErrProv message and sets Valid to True; every check runs, so
        ' all bad fields are flagged in one pass.
        If CBoSales.Text.Trim = "" Then
            ErrProv.SetError(CBoSales, "Fieldname ''Sales'' Not Valid... ! ")
            Valid = True
        End If
        If CboCus.Text.Trim = "" Then
            ErrProv.SetError(CboCus, "Fieldname ''Customer'' Not Valid... ! ")
            Valid = True
        End If
        If CboAddr.Text.Trim = "" Then
            ErrProv.SetError(CboAddr, "Fieldname ''Alamat Customer'' Not Valid... ! ")
            Valid = True
        End If
        If CEdtBayar.Value = 0 Then
            ErrProv.SetError(CEdtBayar, "Total Bayar masih bernilai 0, silahkan check kembali... ")
            Valid = True
        End If
        If vCekOtoGenerate = True And TBoxNo.Text.Trim <> vLokasi.Trim Then
            ErrProv.SetError(DtpTgl, "Nomor Invoice bukan merupakan nomor terakhir, silahkan ganti nomor sementara sampai nomor terakhir... ")
            Valid = True
        End If
        ' The detail checks run only outside payment mode.
        If codebtn <> "Pembayaran" Then
            If DTCO.Rows.Count <= 0 Then
                Dim resultIn As DialogResult = MessageBox.Show("Produk masih kosong, silahkan masukan detailnya... ")
                Valid = True
            Else
                Dim VValDet As Boolean = True
                Dim j As Integer
                ' Looks for at least one row with a non-empty product in cell 1 and stops at the
                ' first; if none is found, the grid counts as empty even when DTCO has rows.
                For j = 0 To GrdCO.Rows.Count - 1 Step +1
                    If GrdCO.Rows(j).Cells(1).Value <> "" Then
                        VValDet = False
                        Exit For
                    End If
                Next
                If VValDet = True Then
                    Dim resultIn As DialogResult = MessageBox.Show("Produk masih kosong, silahkan masukan detailnya... ")
                    Valid = True
                End If
            End If
        End If
        ' Valid blocks the save only outside payment mode; with "Pembayaran" the save goes ahead
        ' even when fields were flagged above, for example an empty Sales.
        If Not (Valid And codebtn <> "Pembayaran") Then
            cscom = ""
            Dim VTgl As String = DtpTgl.Value.ToString("yyyy-MM-dd")
            Dim VTglDel As String = DtpDel.Value.ToString("yyyy-MM-dd")
            Dim VKdCus, VNmSales As String
            Dim VJT As String = ""
            Dim VKdSales As String
            VKdCus = ""
            VNmSales = ""
            Dim xVDP As Decimal
            Dim VDisc1, VDisc2 As Decimal
            Dim Vbayar As Decimal
            VDisc1 = CEdtDisc.Value
            VDisc2 = CEdtDiscA.Value
            Vbayar = CEdtBayar.Value
            xVDP = CEdtDP.Value
            Dim VJml As Integer = 0
            VJml = Convert.ToInt32(NUDLama.Value)
            ' The radio buttons give VJT "7", "14" or "30"; with none checked it stays "", and if
            ' more than one is checked the later test wins.
            If RBtn1.Checked = True Then
                VJT = "7"
            End If
            If RBtn2.Checked = True Then
                VJT = "14"
            End If
            If RBtn3.Checked = True Then
                VJT = "30"
            End If
            ' The due date adds NUDLama days to DtpTgl, not VJT; with NUDLama at 30, jatuh_tempo
            ' is 30 days after the invoice date.
            Dim VDtpJT As String = DtpTgl.Value.AddDays(VJml).ToString("yyyy-MM-dd")
            Dim Dr As DataRow
            ' The customer code is column 0 of the first DTCus row whose column 1 matches the
            ' combo text after trimming; with no match VKdCus stays "".
            For Each Dr In DTCus.Rows
                If Dr(1).ToString.Trim = CboCus.Text.Trim Then
                    VKdCus = Dr(0)
                    Exit For
                End If
            Next
            ' Takes column 1 of the matching row, the name itself, so VNmSales stays "" only when
            ' no row matches.
            For Each Dr In DTSales.Rows
                If Dr(1).ToString.Trim = CBoSales.Text.Trim Then
                    VNmSales = Dr(1)
                    Exit For
                End If
            Next
            ' The sales id comes from column 1 of the first DTAddr row whose NamaCab equals the
            ' address text, with quotes doubled for DataTable.Select syntax; no match or a
            ' non-numeric value gives "0".
            VKdSales = "0"
            Dim filt As String = "NamaCab = '" & CboAddr.Text.Trim.Replace("'", "''") & "'"
            For Each Dr In DTAddr.Select(filt, "")
                VKdSales = Dr(1)
                Exit For
            Next
            If IsNumeric(VKdSales) = False Then
                VKdSales = "0"
            End If
            ' Every product is resolved before Conn is opened, so an unknown product aborts the
            ' save with nothing written.
            For Each Row As UltraGridRow In GrdCO.Rows
                If Row.Cells(1).Value <> "" Then
                    Dim VKdProd As String = FTampilProduk(Row.Cells(1).Text.Trim, CS_Produk).Trim
                    If VKdProd = "" Then
                        Dim resultIn1 As DialogResult = MessageBox.Show("Produk [ " & Row.Cells(1).Text & " ], tidak ada, silahkan dihapus terlebih dahulu... ")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            Next
            Try

                ' Conn is shared by the whole save and is closed on each exit path below:
                ' generation failure, normal end and the Catch.
                Conn.Open()
                Dim Vno As Integer
                Dim NoInsert As Integer = 0
                ' A generated number of 0 is treated as failure and stops the save before any SQL
                ' runs.
                If vCekOtoGenerate = True Then
                    Vno = _ClassWELTEVIKTra.F_Generate(KodeCabang, CS_Inv)
                    If Vno = 0 Then
                        Dim resultIn1 As DialogResult = MessageBox.Show("Generate Nomor gagal... ! ")
                        Conn.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    ' Integer.Parse throws on non-numeric text, which lands in the outer Catch and
                    ' shows the save-failed message.
                    Vno = Integer.Parse(TBoxNo.Text)
                End If
                ' A missing or non-numeric TBoxNo1 leaves NoInsert at 0, which means no linked
                ' t_order row is touched below.
                Try
                    NoInsert = Integer.Parse(TBoxNo1.Text)
                Catch ex As Exception

                End Try

                cscom = ""
                ' Payment mode sends one batched command that sets Status 'Lunas' in four tables
                ' for this branch and number, and removes the t_order row when NoInsert is above
                ' 0.
                If codebtn = "Pembayaran" Then
                    cscom = "update t_sales set Status = 'Lunas' where Kode_Cab = '" & KodeCabang & "' and no_sales = '" & Vno & "'; "
                    cscom = cscom & "update t_salesdetail set Status = 'Lunas' where Kode_Cab = '" & KodeCabang & "' and no_sales = '" & Vno & "'; "
                    cscom = cscom & "update t_piutang set Status = 'Lunas' where Kode_Cab = '" & KodeCabang & "' and no_sales = '" & Vno & "'; "
                    cscom = cscom & "update t_kas set Status = 'Lunas' where Kode_Cab = '" & KodeCabang & "' and no_sales = '" & Vno & "'; "
                    If NoInsert > 0 Then
                        cscom = cscom & "delete from t_order where Kode_Cab = '" & KodeCabang & "' and no_sales = '" & NoInsert & "'; "
                    End If
                    Command = New MySqlCommand(cscom, Conn)
                    Dim execInsert As Integer = Command.ExecuteNonQuery()
                Else
                    cscom = ""
                    If vCekOtoGenerate = True Then
                        ' Decimals are formatted with the invariant culture so the SQL always uses
                        ' a dot as separator; 1500.5 is written as 1500.5, never 1500,5.
                        cscom = "insert into t_sales (user_p,tgl_update,Kode_Cab,no_sales,tgl_penj,alamat_kirim,no_order,id_customer,id_sales,nm_sales,keterangan,tgl_kirim,top,jenis,lama,dp,Disc_B,Disc_C,total,jatuh_tempo) values "
                        cscom &= "('" & MySqlHelper.EscapeString(Ps_User) & "','" & G_sys_date & "','" & KodeCabang & "','" & Vno & "','" & VTgl & "','" & MySqlHelper.EscapeString(TBoxPO.Text) & "'," & NoInsert & ",'" & MySqlHelper.EscapeString(VKdCus) & "','" & VKdSales & "','" & MySqlHelper.EscapeString(VNmSales) & "','" & MySqlHelper.EscapeString(TBoxKet.Text) & "','" & VTglDel & "','" & VJT & "','" & MySqlHelper.EscapeString(CBoJenis.Text) & "','" & VJml & "','" & xVDP.ToString(System.Globalization.CultureInfo.InvariantCulture) & "','" & VDisc1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "','" & VDisc2.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'," & Vbayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & VDtpJT & "')"
                        ' Re-points the linked t_order rows from their NoInsert number to the new
                        ' invoice number, in the same batch as the insert.
                        If NoInsert > 0 Then
                            cscom &= "; update t_order set no_sales = '" & Vno & "' where Kode_Cab = '" & KodeCabang & "' and no_sales = '" & NoInsert & "'; "
                        End If
                    Else
                        ' For an existing invoice, a comma-separated SET list is built from the
                        ' changed columns only; the cscom.Trim = "" test decides whether a leading
                        ' comma is needed. A date change also rewrites jatuh_tempo.
                        If DtpTgl.Value.ToString("yyyy-MM-dd") <> CS_Tgl.ToString("yyyy-MM-dd") Then
                            If cscom.Trim = "" Then
                                cscom = "tgl_penj = '" & VTgl & "'"
                            Else
                                cscom &= ",tgl_penj = '" & VTgl & "'"
                            End If
                            cscom &= ",jatuh_tempo = '" & VDtpJT & "'"
                        End If
                        If VKdCus <> CS_KdCus Then
                            If cscom.Trim = "" Then
                                cscom = "id_customer = '" & MySqlHelper.EscapeString(VKdCus) & "'"
                            Else
                                cscom &= ",id_customer = '" & MySqlHelper.EscapeString(VKdCus) & "'"
                            End If
                        End If
                        If VKdSales <> CS_KdSales Then
                            If cscom.Trim = "" Then
                                cscom = "id_sales = '" & VKdSales & "'"
                            Else
                                cscom &= ",id_sales = '" & VKdSales & "'"
                            End If
                        End If
                        If VNmSales <> CS_NmSales Then
                            If cscom.Trim = "" Then
                                cscom = "nm_sales = '" & MySqlHelper.EscapeString(VNmSales) & "'"
                            Else
                                cscom &= ",nm_sales = '" & MySqlHelper.EscapeString(VNmSales) & "'"
                            End If
                        End If
                        If TBoxKet.Text <> cs_ket Then
                            If cscom.Trim = "" Then
                                cscom = "keterangan = '" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                            Else
                                cscom &= ",keterangan = '" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                            End If
                        End If
                        ' VJT is "" when no radio button is checked, so loading a value and then
                        ' unchecking all three still writes top = ''.
                        If VJT <> CS_JT Then
                            If cscom.Trim = "" Then
                                cscom = "top = '" & VJT & "'"
                            Else
                                cscom &= ",top = '" & VJT & "'"
                            End If
                        End If
                        If TBoxPO.Text <> CS_PO Then
                            If cscom.Trim = "" Then
                                cscom = "alamat_kirim = '" & MySqlHelper.EscapeString(TBoxPO.Text) & "'"
                            Else
                                cscom &= ",alamat_kirim = '" & MySqlHelper.EscapeString(TBoxPO.Text) & "'"
                            End If
                        End If
                        If DtpDel.Value.ToString("yyyy-MM-dd") <> CS_Del.ToString("yyyy-MM-dd") Then
                            If cscom.Trim = "" Then
                                cscom = "tgl_kirim = '" & VTglDel & "'"
                            Else
                                cscom &= ",tgl_kirim = '" & VTglDel & "'"
                            End If
                        End If
                        ' For example, if the invoice was loaded with CS_Top 30 and NUDLama now
                        ' shows 14, the SET list gains lama = '14'.
                        If VJml <> CS_Top Then
                            If cscom.Trim = "" Then
                                cscom = "lama = '" & VJml & "'"
                            Else
                                cscom &= ",lama = '" & VJml & "'"
                            End If
                        End If
                        If CBoJenis.Text <> CS_Jenis Then
                            If cscom.Trim = "" Then
                                cscom = "jenis = '" & MySqlHelper.EscapeString(CBoJenis.Text) & "'"
                            Else
                                cscom &= ",jenis = '" & MySqlHelper.EscapeString(CBoJenis.Text) & "'"
                            End If
                        End If
                        If CEdtDP.Value <> xCls_DP Then
                            If cscom.Trim = "" Then
                                cscom = "dp = '" & CEdtDP.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            Else
                                cscom &= ",dp = '" & CEdtDP.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            End If
                        End If
                        If CEdtDisc.Value <> CS_Disc1 Then
                            If cscom.Trim = "" Then
                                cscom = "Disc_B = '" & CEdtDisc.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            Else
                                cscom &= ",Disc_B = '" & CEdtDisc.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            End If
                        End If
                        If CEdtDiscA.Value <> CS_Disc2 Then
                            If cscom.Trim = "" Then
                                cscom = "Disc_C = '" & CEdtDiscA.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            Else
                                cscom &= ",Disc_C = '" & CEdtDiscA.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            End If
                        End If
                        If Vbayar <> CS_Total Then
                            If cscom.Trim = "" Then
                                cscom = "total = '" & Vbayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            Else
                                cscom &= ",total = '" & Vbayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            End If
                        End If
                        ' When nothing changed, cscom stays "" and no UPDATE is sent, so user_p
                        ' and tgl_update are left untouched.
                        If cscom.Trim <> "" Then
                            cscom = "user_p = '" & MySqlHelper.EscapeString(Ps_User) & "',tgl_update = '" & G_sys_date & "'," & cscom
                            cscom = "update t_sales set " & cscom & " where Kode_Cab = '" & KodeCabang & "' and no_sales = '" & Vno & "'"
                        End If
                    End If
                    ' Covers both the insert and the update; an empty cscom means there is no
                    ' header statement to send.
                    If cscom <> "" Then
                        Command = New MySqlCommand(cscom, Conn)
                        Dim execInsert As Integer = Command.ExecuteNonQuery()
                    End If

                    Dim VnoSer, VKdProd As String
                    Dim VHrg, VDisc, vDpp, VPpnA As Decimal
                    ' Grid cell values are converted implicitly to these types; a value that
                    ' cannot convert throws into the outer Catch after the header was already
                    ' written.
                    Dim VItem_ID, VItem_KET, VTot_Del As Short
                    Dim vAddrInsert As String = ""
                    Dim vAddrFix As String = ""
                    For Each rowIn As UltraGridRow In GrdCO.Rows
                        VnoSer = rowIn.Cells(0).Value
                        VKdProd = rowIn.Cells(1).Text
                        VHrg = rowIn.Cells(3).Value
                        VDisc = rowIn.Cells(4).Value
                        vDpp = rowIn.Cells(5).Value
                        VPpnA = rowIn.Cells(6).Value
                        VItem_ID = rowIn.Cells(7).Value
                        VItem_KET = rowIn.Cells(8).Value
                        VTot_Del = rowIn.Cells(9).Value

                        ' Rows with an empty cell 0 or a price of 0 or less add no detail SQL.
                        If VnoSer.Trim <> "" And VHrg > 0 Then
                            cscom = ""
                            ' Rows with cell 7 equal to 1 are collected into one multi-row
                            ' REPLACE; otherwise, rows with cell 8 equal to 2 get their own UPDATE
                            ' keyed by id_barang = cell 9. Rows matching neither add no SQL.
                            If VItem_ID = 1 Then
                                If vAddrInsert = "" Then
                                    vAddrInsert = "('" & MySqlHelper.EscapeString(Ps_User) & "','" & G_sys_date & "','" & KodeCabang & "','" & Vno & "','" & MySqlHelper.EscapeString(VnoSer) & "'," & VHrg.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & MySqlHelper.EscapeString(VKdProd) & "'," & VDisc.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & vDpp.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & VPpnA.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & MySqlHelper.EscapeString(Convert.ToString(rowIn.Cells(2).Value)) & "'," & VTot_Del & ")"
                                Else
                                    vAddrInsert = vAddrInsert & ",('" & MySqlHelper.EscapeString(Ps_User) & "','" & G_sys_date & "','" & KodeCabang & "','" & Vno & "','" & MySqlHelper.EscapeString(VnoSer) & "'," & VHrg.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & MySqlHelper.EscapeString(VKdProd) & "'," & VDisc.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & vDpp.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & VPpnA.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & MySqlHelper.EscapeString(Convert.ToString(rowIn.Cells(2).Value)) & "'," & VTot_Del & ")"
                                End If
                            ElseIf VItem_KET = 2 Then
                                cscom = "user_p = '" & MySqlHelper.EscapeString(Ps_User) & "',tgl_update = '" & G_sys_date & "',id_jual = '" & MySqlHelper.EscapeString(VnoSer) & "',harga1 = " & VHrg.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",kd_produk = '" & MySqlHelper.EscapeString(VKdProd) & "',disc_a = " & VDisc.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",dpp = " & vDpp.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",ppn = " & VPpnA.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",kd_aks = '" & MySqlHelper.EscapeString(Convert.ToString(rowIn.Cells(2).Value)) & "'"
                                cscom = "update t_salesdetail set " & cscom & " where Kode_Cab = '" & KodeCabang & "' and no_sales = '" & Vno & "' and id_barang = '" & VTot_Del & "'; "
                                If vAddrFix = "" Then
                                    vAddrFix = cscom
                                Else
                                    vAddrFix = vAddrFix & " " & cscom
                                End If
                            End If
                        End If
                    Next
                    If vAddrInsert <> "" Then
                        ' REPLACE overwrites any existing row that matches on the table's primary
                        ' or unique keys, and inserts the row otherwise.
                        vAddrInsert = "REPLACE into t_salesdetail (user_p,tgl_update,kode_cab,no_sales,id_jual,harga1,kd_produk,disc_a,dpp,ppn,kd_aks,id_barang) values " & vAddrInsert & "; "
                    End If

                    If vAddrInsert <> "" Or vAddrFix <> "" Then
                        ' The per-row UPDATEs are placed before the REPLACE, and both go out in a
                        ' single ExecuteNonQuery.
                        vAddrInsert = vAddrFix & " " & vAddrInsert
                        Command = New MySqlCommand(vAddrInsert, Conn)
                        Dim execInsert As Integer = Command.ExecuteNonQuery()
                    End If
                End If

                ' The connection is closed before the per-row PSet calls, which receive only
                ' values read from the grid.
                Conn.Close()
                If codebtn = "Pembayaran" Then
                    ' In payment mode a row is passed to PSet as "Keluar" when cell 8 is 0, it has
                    ' a product, and its price is above 0. The amount is cell 3 times cell 6; for
                    ' example 10000 and 2 give 20000.
                    For Each Row As UltraGridRow In GrdCO.Rows
                        If Row.Cells(8).Value = 0 And Row.Cells(1).Text <> "" And Row.Cells(3).Value > 0 Then
                            PSet("Keluar", Vno, Row.Cells(1).Text, Row.Cells(3).Value * Row.Cells(6).Value, Row.Cells(9).Value)
                        End If
                    Next
                    Dim resultIn1 As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " No. [ " & Vno & " ] Berhasil dibayar... ")
                Else
                    ' Save mode: cell 7 = 0 with cell 8 = 0 gives "Masuk". Cell 7 = 1 where cells
                    ' 1 and 2 differ gives "Keluar" for cell 8 = 0 and "Masuk" for 1. Cell 7 = 1
                    ' where they match gives "Retur" only for cell 8 = 2.
                    For Each Row As UltraGridRow In GrdCO.Rows
                        If Row.Cells(1).Text.Trim <> "" And Row.Cells(3).Value > 0 Then
                            If Row.Cells(7).Value = 0 Then
                                If Row.Cells(8).Value = 0 Then
                                    PSet("Masuk", Vno, Row.Cells(1).Text, Row.Cells(3).Value * Row.Cells(6).Value, Row.Cells(9).Value)
                                End If
                            ElseIf Row.Cells(7).Value = 1 Then
                                If Row.Cells(1).Text <> Row.Cells(2).Text Then
                                    If Row.Cells(8).Value = 0 Then
                                        PSet("Keluar", Vno, Row.Cells(1).Text, Row.Cells(3).Value * Row.Cells(6).Value, Row.Cells(9).Value)
                                    End If
                                    If Row.Cells(8).Value = 1 Then
                                        PSet("Masuk", Vno, Row.Cells(1).Text, Row.Cells(3).Value * Row.Cells(6).Value, Row.Cells(9).Value)
                                    End If
                                ElseIf Row.Cells(8).Value = 2 Then
                                    PSet("Retur", Vno, Row.Cells(1).Text, Row.Cells(3).Value * Row.Cells(6).Value, Row.Cells(9).Value)
                                End If
                            End If
                        End If
                    Next
                    Dim resultIn1 As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " No. [ " & Vno & " ] Berhasil diubah... ")
                End If

            Catch ex As Exception
                ' Any failure closes Conn and reports the message; statements already executed in
                ' this save are not undone here.
                Conn.Close()
                Dim resultIn As DialogResult = MessageBox.Show("Gagal menyimpan data, " + ex.Message)
            End Try
            Me.Cursor = Cursors.Default
            ' PClear runs after both success and a caught failure, but not after the early exits
            ' above.
            Call PClear()
        Else
            ' A blocked save keeps the form's values and the ErrProv messages so the user can
            ' correct them.
            Me.Cursor = Cursors.Default
        End If

    End Sub

End Class
