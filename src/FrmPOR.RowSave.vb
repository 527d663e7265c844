' Saves one row of the GrdPO grid, together with the form's header fields, to MySQL as one
' multi-statement command. PSavedBaris first validates the period, the order number, the paid
' amount and the row. It then builds the header part: an INSERT into YG01 plus a tb_po bayar
' increase while NewMode is True, otherwise an UPDATE of only the fields that differ from the Mod*
' baseline. Next it appends the row part for YG02, with a matching tb_po_det terima adjustment. A
' successful write turns NewMode off and refreshes the Mod* fields, so later calls for other rows
' send only the differences.
Imports System.Data.Sql
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors


Partial Public Class FrmPOR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves grid row intbaris: header statement(s) first, then at most one line statement, sent
    ''' together as one multi-statement command.
    ''' </summary>
    ' The row save's statement text and connection, the receipt's tables, the number's kind, the
    ' period's month and year, and the receipt as last saved.
    Dim strSQLUtama As String
    Dim Con As MySqlConnection
    Dim Cmdb As MySqlCommand
    Dim YG01 As String = "yg01", YG02 As String = "yg02", intJenis As String = ""
    ''' <summary>
    ''' Both values are cut from Periode_ when the form is created: characters 1–4 give the year and
    ''' 5–6 the month, so a Periode_ of "202403" gives UserTahun "2024" and UserBulan "03". Every
    ''' statement below stamps these values into bln and thn.
    ''' </summary>
    Dim UserBulan As String = Mid(Periode_, 5, 2), UserTahun As String = Mid(Periode_, 1, 4)
    ''' <summary>
    ''' Stays True until the first successful save and is never set back to True in this method, so
    ''' every later call takes the UPDATE path for the header.
    ''' </summary>
    Dim NewMode As Boolean = True
    ''' <summary>
    ''' The Mod* fields are assigned only after a successful write, so in update mode they hold the
    ''' header exactly as it was last stored.
    ''' </summary>
    Dim Modnomor As String = "", ModNopor, ModKdSup, ModKet, ModKurs As String
    Dim ModTgl As Date
    Dim ModDisc, ModDiscA, ModBayar As Decimal

    ''' <summary>
    ''' intbaris must be a valid index into GrdPO.Rows. Any failed check returns without writing
    ''' anything. Problems are shown through ErrProv or a message box.
    ''' </summary>
    Public Sub PSavedBaris(ByVal intbaris As Integer)
        ' Commits pending cell edits, so the cell values read below include what the user has just
        ' typed.
        GrdPO.UpdateData()
        Me.Cursor = Cursors.WaitCursor
        Dim IsError As Boolean = False
        Dim strError As String
        Dim Cmd As New WELTEVIKTra
        Dim tgl As String
        Dim nam_sup As String
        Dim dbdisc, dbdiscA, dbtot As Decimal
        Dim strtipeuang As String
        Dim noTran As Integer
        Dim noTranPo As Integer


        ' A date outside the form's period aborts before any other check. The cursor is reset here
        ' because Exit Sub skips the reset at the end of the method.
        If Cmd.F_Period(DtpTgl.Value) <> Periode_ Then
            Dim dlgi As New DialogResult
            dlgi = MessageBox.Show("Tanggal Transaksi : " & Me.DtpTgl.Value.ToString("dd/MM/yyyy") & ", diluar Periode, Proses batal")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        noTranPo = 0

        ' These checks set IsError but do not exit, so all ErrProv markers can appear together
        ' before the save is refused.
        If TBoxNopo.Text.Trim = "" Then
            ErrProv.SetError(TBoxNopo, "Belum ada Nomor PO")
            IsError = True
        End If

        If CEdtBayar.Value = 0 Then
            ErrProv.SetError(CEdtBayar, "Jumlah yang dibayar belum ada")
            IsError = True
        End If

        ' In update mode the number in TBoxNo must still match the last saved number, so a header
        ' is not rewritten under a number the user has changed.
        If NewMode = False And TBoxNo.Text.Trim <> Modnomor.Trim Then
            ErrProv.SetError(DtpTgl, "No transaksi ganda dengan nomor dibawah ini")
            IsError = True
        End If

        If GrdPO.Rows(intbaris).Cells("kode_bar").Value = "" Then
            Dim DLGA As New DialogResult
            DLGA = MessageBox.Show("Kode Barang Kosong..!")
            IsError = True
        End If

        ' The row also needs a non-blank code and a strf02 value above zero. This check gives no
        ' message of its own.
        If Not CBool(GrdPO.Rows(intbaris).Cells("kode_bar").Text.Trim <> "" And GrdPO.Rows(intbaris).Cells("strf02").Value > 0) Then
            IsError = True
        End If

        If IsError = False Then
            strSQLUtama = ""
            tgl = DtpTgl.Value.ToString("yyyy-MM-dd")
            nam_sup = ""
            dbdisc = CEdtDisc.Value
            dbdiscA = CEdtDiscA.Value
            dbtot = CEdtBayar.Value
            ' Defaults to "RP". If more than one button were checked, the last match in the order
            ' RBtn1, RBtn2, RBtn3 would win.
            strtipeuang = "RP"
            If RBtn1.Checked = True Then
                strtipeuang = "RP"
            End If
            If RBtn2.Checked = True Then
                strtipeuang = "SGD"
            End If
            If RBtn3.Checked = True Then
                strtipeuang = "USD"
            End If

            ' Looks up the supplier name by trimmed code. With no match nam_sup stays empty and is
            ' saved as empty.
            For Each DRow As DataRow In DTSUP.Rows
                If DRow("kode_sup").ToString.Trim = TBoxSup.Text.Trim Then
                    nam_sup = DRow("nama")
                    Exit For
                End If
            Next

            If NewMode = True Then
                ' A result of zero is treated as a failed number and aborts the save before any
                ' SQL is built.
                noTran = Cmd.F_Generate(KodeCabang, intJenis)
                If noTran = 0 Then
                    Dim dlgi As New DialogResult
                    dlgi = MessageBox.Show("MAAF No Transaksi Gagal Dibuat Proses Batal, mohon informasikan ke bag System Analyst")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                ' Reuses the existing number. Integer.Parse throws on non-numeric text, as it also
                ' does for TBoxNopo below, where only blankness was checked.
                noTran = Integer.Parse(TBoxNo.Text)
            End If

            noTranPo = Integer.Parse(TBoxNopo.Text)


            strSQLUtama = ""
            If NewMode = True Then
                ' Decimals are formatted with InvariantCulture so they use '.' whatever the user's
                ' locale is. Text values go through MySqlHelper.EscapeString.
                strSQLUtama = "INSERT INTO " & YG01 & " (bln, thn, kode_cab, nopor, nopo, tgl, nam_sup, ket, kurs, disc, discA, tot) VALUES ("
                strSQLUtama += "'" & UserBulan & "', '" & UserTahun & "', '" & KodeCabang & "', " & noTran & ", " & noTranPo & ", '" & tgl & "', '" & MySqlHelper.EscapeString(nam_sup) & "', '" & MySqlHelper.EscapeString(TBoxKet.Text) & "', '" & strtipeuang & "', " & dbdisc.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & dbdiscA.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & dbtot.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                ' On insert, the whole paid amount is added to the order's bayar.
                strSQLUtama += "; UPDATE tb_po SET bln='" & UserBulan & "', thn='" & UserTahun & "', bayar = bayar + " & dbtot.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE kode_cab = '" & KodeCabang & "' AND nopo=" & noTranPo & " "

            Else

                ' Each changed field is appended to a SET list. The empty test decides whether a
                ' comma goes first, so if only ket and tot changed, the list is "ket='…',
                ' tot='…'".
                If DtpTgl.Value.ToString("yyyy-MM-dd") <> ModTgl.ToString("yyyy-MM-dd") Then
                    If strSQLUtama.Trim = "" Then
                        strSQLUtama = "tgl='" & tgl & "'"
                    Else
                        strSQLUtama += ", tgl='" & tgl & "'"
                    End If
                End If

                If nam_sup <> ModKdSup Then
                    If strSQLUtama.Trim = "" Then
                        strSQLUtama = "nam_sup='" & MySqlHelper.EscapeString(nam_sup) & "'"
                    Else
                        strSQLUtama += ", nam_sup='" & MySqlHelper.EscapeString(nam_sup) & "'"
                    End If
                End If

                If TBoxKet.Text <> ModKet Then
                    If strSQLUtama.Trim = "" Then
                        strSQLUtama = "ket='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                    Else
                        strSQLUtama += ", ket='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                    End If
                End If

                If strtipeuang <> ModKurs Then
                    If strSQLUtama.Trim = "" Then
                        strSQLUtama = "kurs='" & strtipeuang & "'"
                    Else
                        strSQLUtama += ", kurs='" & strtipeuang & "'"
                    End If
                End If

                If CEdtDisc.Value <> ModDisc Then
                    If strSQLUtama.Trim = "" Then
                        strSQLUtama = "disc='" & CEdtDisc.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                    Else
                        strSQLUtama += ", disc='" & CEdtDisc.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                    End If
                End If

                If CEdtDiscA.Value <> ModDiscA Then
                    If strSQLUtama.Trim = "" Then
                        strSQLUtama = "discA='" & CEdtDiscA.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                    Else
                        strSQLUtama += ", discA='" & CEdtDiscA.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                    End If
                End If

                If dbtot <> ModBayar Then
                    If strSQLUtama.Trim = "" Then
                        strSQLUtama = "tot='" & dbtot.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                    Else
                        strSQLUtama += ", tot='" & dbtot.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                    End If
                End If

                ' If nothing changed, strSQLUtama stays empty and no header statement is sent.
                ' Otherwise bln and thn are restamped along with the changed fields.
                If strSQLUtama.Trim <> "" Then
                    strSQLUtama = "bln='" & UserBulan & "', thn='" & UserTahun & "', " & strSQLUtama
                    strSQLUtama = "UPDATE " & YG01 & " SET " & strSQLUtama & " WHERE kode_cab='" & KodeCabang & "' AND nopor=" & noTran & " "
                    If dbtot <> ModBayar Then
                        ' Only the difference goes to bayar. With ModBayar 500 and a new total of
                        ' 800 the statement adds 300; lowering the total to 200 adds -200.
                        strSQLUtama += "; UPDATE tb_po SET bln='" & UserBulan & "', thn='" & UserTahun & "', bayar = bayar + " & (dbtot - ModBayar).ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE kode_cab = '" & KodeCabang & "' AND nopo=" & noTranPo & " "
                    End If
                End If

            End If

            ' strError keeps the header part, because strSQLUtama is reused for the row part.
            strError = strSQLUtama

            Dim str_kode_bar As String
            Dim str_nam_brg As String
            Dim dbQty As Decimal
            Dim dbHarga As Decimal
            Dim dbDisc1 As Decimal
            Dim dbDisc2 As Decimal
            Dim intTop As Short
            Dim intCetak As Short
            Dim intTOP1 As Short
            Dim dbTerima As Decimal
            Dim tbarNew As Boolean


            str_kode_bar = GrdPO.Rows(intbaris).Cells("kode_bar").Value
            str_nam_brg = GrdPO.Rows(intbaris).Cells("nam_brg").Text
            dbQty = GrdPO.Rows(intbaris).Cells("jum").Value
            dbHarga = GrdPO.Rows(intbaris).Cells("harga").Value
            dbDisc1 = GrdPO.Rows(intbaris).Cells("disc").Value
            dbDisc2 = GrdPO.Rows(intbaris).Cells("discA").Value
            intTOP1 = GrdPO.Rows(intbaris).Cells("nT").Value
            intCetak = GrdPO.Rows(intbaris).Cells("nC").Value
            intTop = GrdPO.Rows(intbaris).Cells("nT2").Value
            dbTerima = CDec(GrdPO.Rows(intbaris).Cells("strf02").Value)

            strSQLUtama = ""

            ' With an empty code, or a quantity or price of zero or less, there is no row part and
            ' the batch holds only the header statement.
            If str_kode_bar.Trim <> "" And dbQty > 0 And dbHarga > 0 Then

                strSQLUtama = ""

                ' intTOP1 of zero selects an INSERT. Otherwise an UPDATE is sent only when
                ' intCetak is 1, and any other value gives no row statement.
                If intTOP1 = 0 Then
                    strSQLUtama = "INSERT INTO " & YG02 & " (bln, thn, kode_cab, nopor, kode_bar, qty, nam_brg, harga, disc, discA, nT2) VALUES ("
                    strSQLUtama += "'" & UserBulan & "', '" & UserTahun & "', '" & KodeCabang & "', '" & noTran & "', '" & MySqlHelper.EscapeString(str_kode_bar) & "', " & dbQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & MySqlHelper.EscapeString(str_nam_brg) & "', " & dbHarga.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & dbDisc1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & dbDisc2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & intTop & ")"
                    ' For a newly inserted row, terima grows by the full strf02 value. The row is
                    ' matched on the order number and intTop.
                    strSQLUtama = strSQLUtama & "; UPDATE tb_po_det SET bln='" & UserBulan & "', terima = terima + " & dbTerima.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE kode_cab='" & KodeCabang & "' AND nopo=" & noTranPo & " AND nT2=" & intTop & " "

                ElseIf intCetak = 1 Then
                    strSQLUtama = "bln='" & UserBulan & "', thn='" & UserTahun & "', kode_bar='" & MySqlHelper.EscapeString(str_kode_bar) & "', qty = " & dbQty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", nam_brg='" & MySqlHelper.EscapeString(str_nam_brg) & "', harga = " & dbHarga.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", disc = " & dbDisc1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", discA = " & dbDisc2.ToString(System.Globalization.CultureInfo.InvariantCulture)
                    strSQLUtama = "UPDATE " & YG02 & " SET " & strSQLUtama & " WHERE kode_cab='" & KodeCabang & "' AND nopor=" & noTran & " AND nT2=" & intTop & " "
                    ' discB holds the strf02 value from the last successful save (see below), so
                    ' only the change is added. A row saved at 10 and then edited to 14 adds 4 to
                    ' terima.
                    strSQLUtama = strSQLUtama & "; UPDATE tb_po_det SET bln='" & UserBulan & "', thn='" & UserTahun & "', terima = terima + " & (dbTerima - CDec(GrdPO.Rows(intbaris).Cells("discB").Value)).ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE kode_cab='" & KodeCabang & "' AND nopo=" & noTranPo & " AND nT2=" & intTop & " "

                End If

            End If


            ' The header part always comes before the line part in the batch. With no header part
            ' the line part stands alone.
            If strError = "" Then strError = strSQLUtama Else strError = strError & ";" & strSQLUtama


            If strError <> "" Then
                ' A new connection is opened for each save, and the whole batch runs in one
                ' ExecuteNonQuery call.
                Con = BCls.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try

                    Con.Open()
                    Cmdb = New MySqlCommand(strError, Con)
                    Cmdb.ExecuteNonQuery()

                Catch myerror As Exception
                    Dim dlgi As New DialogResult
                    ' The exception is shown and IsError is set, so the baseline and the row keep
                    ' their earlier values.
                    dlgi = MessageBox.Show("Error : " & myerror.Message)
                    IsError = True
                End Try

                Con.Close()

            End If

            Me.Cursor = Cursors.Default
            ' A failed write leaves the mode, the baseline and the row as they were, so the row can
            ' be saved again.
            If IsError Then Exit Sub

            ' From here on, the header exists and the Mod* fields become the baseline for the next
            ' comparison.
            NewMode = False

            TBoxNo.Text = noTran
            Modnomor = noTran
            ModNopor = TBoxNopo.Text
            ModKdSup = nam_sup
            ModTgl = DtpTgl.Value
            ModKet = TBoxKet.Text
            ModDisc = CEdtDisc.Value
            ModDiscA = CEdtDiscA.Value
            ModBayar = CEdtBayar.Value

            ' Zeroing jum and harga makes the row fail the quantity-and-price test, so saving it
            ' again sends no row statement until new values are entered.
            GrdPO.Rows(intbaris).Cells("jum").Value = 0
            GrdPO.Rows(intbaris).Cells("harga").Value = 0
            ' Records the amount already added to terima, which the UPDATE branch later subtracts.
            GrdPO.Rows(intbaris).Cells("discB").Value = GrdPO.Rows(intbaris).Cells("strf02").Value

            GrdPO.UpdateData()

            tbarNew = False
            ' The loop only tests whether DTPO has any row. TBtnNew is enabled only when DTPO is
            ' empty.
            For Each DRow As DataRow In DTPO.Select("", "")
                tbarNew = True
                Exit For
            Next

            If tbarNew = False Then
                TBarMgr.Tools.Item("TBtnNew").SharedProps.Enabled = True

            End If
        End If

        ' Resets the cursor on the validation-failure path, which skips the reset after the write.
        Me.Cursor = Cursors.Default

    End Sub

End Class
