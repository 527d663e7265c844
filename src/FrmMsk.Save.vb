Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmMsk
    Inherits Form

    ' The save's statement text and command, the new-receipt flag with the number kept, the
    ' number's location, the unit, the source lists, and the receipt as loaded.
    Dim sSQL As String = ""
    Dim command As MySqlCommand
    ''' <summary>
    ''' When pbAuto is True the receipt is new: its number comes from F_Generate, using sLokasi as
    ''' the kind of number, and TBoxNo must still show cNoOto. When False, the number already in
    ''' TBoxNo is reused. cKodeUnit goes into every header, detail and payment statement.
    ''' </summary>
    Dim pbAuto As Boolean = True, cNoOto As String = "", sLokasi As String = "", cKodeUnit As String = ""
    ''' <summary>
    ''' CBoDari1 picks which of these lists, or DTLokasi, CBoDari's text is looked up in. Column 0
    ''' of the first row returned becomes TAsal2.
    ''' </summary>
    Dim DTDari1 As New DataTable, DTDari2 As New DataTable
    ''' <summary>
    ''' During an edit, only header fields that differ from these values are written. sJenisAwal is
    ''' also checked on delete to decide whether payment statements are reversed.
    ''' </summary>
    Dim sJenisAwal As String = "", sSjAwal As String = "", sKetAwal As String = "", dTglAwal As Date

    ''' <summary>
    ''' lcCrud "HAPUS" deletes the receipt and reverses its stock; any other value saves it. Checks
    ''' run first, then statements go out on conn, then stock is posted row by row, and PClear
    ''' empties the form at the end. Any Exit Sub before that point skips PClear.
    ''' </summary>
    Private Sub SimpanData(ByVal lcCrud As String)
        Dim lbEr As Boolean
        Dim tNoBuk, tNoRef As Integer
        Dim TTgl As String
        Dim TAsal, TAsal1, TAsal2 As String
        Dim dRow As DataRow
        Dim Hasil As Integer

        Cursor = Cursors.WaitCursor
        lbEr = False

        ' Commits the cell being edited, so the values read below include the last keystroke.
        GridMasuk.UpdateData()

        Dim FungsiTrans As New WELTEVIKTra

        If FungsiTrans.F_Period(DtpTgl.Value) <> Periode_ Then
            MessageBox.Show("Priode " & DtpTgl.Value.ToString("MM-yyyy") & " telah ditutup..")
            Exit Sub
        End If

        ' lbEr collects failures rather than stopping at the first one, so every blank field gets
        ' its own error mark.
        If CBoJenis.Text.Trim = "" Then
            ErrProv.SetError(CBoJenis, "Harus Diisi")
            lbEr = True
        End If

        If CboLokasi.Text.Trim = "" Then
            ErrProv.SetError(CboLokasi, "Lokasi belum dipilih")
            lbEr = True
        End If

        If CBoDari.Text.Trim = "" Then
            ErrProv.SetError(CBoDari, "Asal barang belum dipilih")
            lbEr = True
        End If

        ' For a new receipt, a number edited away from the generated one is flagged on the date
        ' picker.
        If pbAuto And TBoxNo.Text.Trim <> cNoOto.Trim Then
            ErrProv.SetError(DtpTgl, "Tgl tidak boleh lebih dari ")
            lbEr = True
        End If

        ' Content checks apply only to saves. A save counts as empty when DTMasuk has no rows, or
        ' when no grid row has cell 0 filled.
        If lcCrud <> "HAPUS" Then
            If DTMasuk.Rows.Count <= 0 Then
                Dim result As DialogResult = MessageBox.Show("Uraian pembelian masih kosong..." & ControlChars.NewLine & "Silahkan isi dulu datanya.")
                lbEr = True
            Else
                Dim lbEx As Boolean
                lbEx = True
                For x As Integer = 0 To GridMasuk.Rows.Count - 1
                    If GridMasuk.Rows(x).Cells(0).Value <> "" Then
                        lbEx = False
                        Exit For
                    End If
                Next
                If lbEx Then
                    MessageBox.Show("Uraian pembelian masih kosong..." & ControlChars.NewLine & "Silahkan isi dulu datanya.")
                    lbEr = True
                End If
            End If
        End If

        ' Runs when no check failed, or whenever lcCrud is "HAPUS". A delete therefore goes ahead
        ' even with blank header fields.
        If Not (lbEr And lcCrud <> "HAPUS") Then
            tNoRef = 0
            ' A non-numeric reference leaves tNoRef at 0, and that 0 is used in the payment
            ' statements.
            Try
                tNoRef = Integer.Parse(TBoxNo1.Text)
            Catch ex As Exception
            End Try

            sSQL = ""
            TTgl = DtpTgl.Value.ToString("")

            ' If no location name matches, TAsal stays empty and is still passed to the stock
            ' checks and postings.
            TAsal = ""
            For Each dRow In DTLokasi.Rows
                If dRow(1).ToString.Trim = CboLokasi.Text.Trim Then
                    TAsal = CStr(dRow(0))
                    Exit For
                End If
            Next

            ' TAsal2 stays empty when the chosen list returns no row, or when CBoDari1 matches no
            ' case.
            TAsal2 = ""
            TAsal1 = ""
            Select Case CBoDari1.Text.Trim.ToLower
                Case ""
                    TAsal1 = ""
                    For Each dRow In DTDari1.Select("" & CBoDari.Text.Trim & "", "")
                        TAsal2 = CStr(dRow(0))
                        Exit For
                    Next
                Case ""
                    TAsal1 = ""
                    For Each dRow In DTDari2.Select("" & CBoDari.Text.Trim & "", "")
                        TAsal2 = CStr(dRow(0))
                        Exit For
                    Next
                Case ""
                    TAsal1 = ""
                    For Each dRow In DTLokasi.Select("" & CBoDari.Text.Trim & "", "")
                        TAsal2 = CStr(dRow(0))
                        Exit For
                    Next
            End Select

            ' A filled row whose product lookup comes back blank stops the whole run before the
            ' connection opens, so nothing is written.
            For Each jArow As UltraGridRow In GridMasuk.Rows
                If jArow.Cells(0).Value <> "" Then
                    If FTampilProduk(jArow.Cells(0).Text, "").Trim = "" Then
                        Dim result As DialogResult = MessageBox.Show("" & jArow.Cells(0).Text & "")
                        Exit Sub
                    End If
                End If
            Next

            ' Any exception from here on, including a failed parse of TBoxNo, shows its message
            ' and jumps straight past the stock postings to the close.
            Try
                conn.Open()

                If pbAuto Then
                    'Ambil Nomor transaksi terakhir
                    tNoBuk = FungsiTrans.F_Generate(KodeCabang, sLokasi)

                    ' A 0 from F_Generate is taken as failure, and no statement has been sent at
                    ' this point.
                    If tNoBuk = 0 Then
                        Dim result As DialogResult = MessageBox.Show("Nomor transaksi gagal..ingin dicoba lagi")
                        Exit Sub
                    End If
                Else
                    tNoBuk = Integer.Parse(TBoxNo.Text)
                End If

                sSQL = ""

                If lcCrud = "HAPUS" Then
                    Dim lbEr2 As Boolean
                    Dim Jumlah As Decimal
                    Jumlah = 0
                    lbEr2 = False
                    ' Check stok yang akan dikeluarkan
                    For Each jArow As UltraGridRow In GridMasuk.Rows
                        Jumlah = FungsiTrans.F_stok(jArow.Cells(1).Text, jArow.Cells(2).Text, jArow.Cells(3).Text, TAsal, jArow.Cells(8).Value)
                        If jArow.Cells(8).Value > Jumlah Then
                            lbEr2 = True
                            Exit For
                        End If
                    Next

                    ' The connection is closed here because Exit Sub bypasses the close at the
                    ' end. Nothing has been deleted yet.
                    If lbEr2 Then
                        Dim result As DialogResult = MessageBox.Show("Stok dalam inventory tidak cukup")
                        conn.Close()
                        Exit Sub
                    End If

                    sSQL = "" & KodeCabang & "" & tNoBuk & ""
                    sSQL = sSQL & "" & KodeCabang & "" & tNoBuk & ""

                    ' Both statements built above go out as one batch in a single command.
                    command = New MySqlCommand(sSQL, conn)
                    Hasil = command.ExecuteNonQuery()

                    ' The current type is compared with one value and the loaded type with
                    ' another. Only rows with cell 14 above 0 add a reversal statement.
                    If CBoJenis.Text.ToLower = "pembayaran" Or sJenisAwal.ToLower = "pembayaran kasbon" Then
                        sSQL = ""
                        For Each jArow As UltraGridRow In GridMasuk.Rows
                            If jArow.Cells(14).Value > 0 Then
                                sSQL = sSQL & "" & Ps_comID & "" & cKodeUnit & "" & jArow.Cells(14).Value & "" & KodeCabang & "" & tNoRef & "" & jArow.Cells(11).Value & ""
                            End If
                        Next

                        If sSQL <> "" Then
                            command = New MySqlCommand(sSQL, conn)
                            Hasil = command.ExecuteNonQuery()
                        End If

                        ' The last statement for the reference is sent only when FDst returns
                        ' True.
                        If FungsiTrans.FDst("" & KodeCabang & "" & tNoRef & "") Then
                            sSQL = "" & KodeCabang & "" & tNoRef & ""

                            command = New MySqlCommand(sSQL, conn)
                            Hasil = command.ExecuteNonQuery()
                        End If
                    End If
                Else
                    ' A new receipt builds the full header at once. An edit builds a list of only
                    ' the fields that changed.
                    sSQL = ""
                    If pbAuto Then
                        sSQL = ""
                        sSQL = sSQL & "" & Ps_comID & "" & cKodeUnit & "" & KodeCabang & "" & tNoBuk & "" & TTgl & "" & CBoJenis.Text & "" & tNoRef & "" & TAsal1 & "" & TAsal2 & "" & TAsal & "" & TBoxSj.Text & "" & TBoxKet.Text & "" & TBoxSPK.Text & ""
                    Else
                        ' Both dates go through the same format, so only a difference that shows
                        ' in the formatted text counts as a change.
                        If DtpTgl.Value.ToString("") <> dTglAwal.ToString("") Then
                            If sSQL.Trim = "" Then
                                sSQL = "" & TTgl & ""
                            Else
                                sSQL = sSQL & "" & TTgl & ""
                            End If
                        End If

                        If TBoxSj.Text.Trim <> sSjAwal Then
                            If sSQL.Trim = "" Then
                                sSQL = "" & TBoxSj.Text.Trim & ""
                            Else
                                sSQL = sSQL & "" & TBoxSj.Text.Trim & ""
                            End If
                        End If

                        If TBoxKet.Text <> sKetAwal Then
                            If sSQL.Trim = "" Then
                                sSQL = "" & TBoxKet.Text & ""
                            Else
                                sSQL = sSQL & "" & TBoxKet.Text & ""
                            End If
                        End If

                        ' The leading parts are added only when a field changed. With no change
                        ' sSQL stays empty, and the check below sends no header statement.
                        If sSQL.Trim <> "" Then
                            sSQL = "" & Ps_comID & "" & cKodeUnit & "" & sSQL
                            sSQL = "" & sSQL & "" & KodeCabang & "" & tNoBuk & ""
                        End If
                    End If

                    If sSQL <> "" Then
                        'Eksekusi Query
                        command = New MySqlCommand(sSQL, conn)
                        Hasil = command.ExecuteNonQuery()
                    End If

                    Dim sDpBaru As String = ""
                    Dim sDpUbah As String = ""
                    Dim sDpBayar As String = ""

                    For Each jArow As UltraGridRow In GridMasuk.Rows
                        ' CStr, CDec and CShort raise an exception on cells they cannot convert.
                        ' The outer Catch then ends the run, and the header statement already sent
                        ' stays in place.
                        Dim jTgl As String = CStr(jArow.Cells(0).Value)
                        Dim jRef As String = jArow.Cells(1).Text
                        Dim jmlPk As Decimal = CDec(jArow.Cells(8).Value)
                        Dim Hrg As Decimal = CDec(jArow.Cells(9).Value)
                        Dim jTAsal As String = jArow.Cells(2).Text
                        Dim jTAsal1 As String = jArow.Cells(3).Text
                        Dim jOrd As Short = CShort(jArow.Cells(6).Value)
                        Dim jStatus As Short = CShort(jArow.Cells(7).Value)
                        Dim jUrut As Short = CShort(jArow.Cells(5).Value)
                        Dim Hrg1 As Decimal = CDec(jArow.Cells(10).Value)
                        Dim Hrg2 As Decimal = CDec(jArow.Cells(4).Value)

                        ' A row missing the value in cell 0, quantity, price or either source text
                        ' is skipped entirely: no statement and no payment line.
                        If jTgl.Trim <> "" And jmlPk > 0 And Hrg > 0 And jTAsal.Trim <> "" And jTAsal1.Trim <> "" Then
                            sSQL = ""
                            ' Cell 6 = 1 marks a new line and is tested first. Otherwise cell 7 =
                            ' 2 marks a changed line. Rows with neither are left untouched.
                            If jOrd = 1 Then
                                If sDpBaru = "" Then
                                    sDpBaru = "" & Ps_comID & "" & cKodeUnit & "" & KodeCabang & "" & tNoBuk & "" & jTgl & "" & jRef & "" & jmlPk & "" & jTAsal & "" & Hrg & "" & jTAsal1 & "" & Hrg1 & "" & Hrg2 & "" & CInt(jUrut) & ""
                                Else
                                    sDpBaru = sDpBaru & "" & Ps_comID & "" & cKodeUnit & "" & KodeCabang & "" & tNoBuk & "" & jTgl & "" & jRef & "" & jmlPk & "" & jTAsal & "" & Hrg & "" & jTAsal1 & "" & Hrg1 & "" & Hrg2 & "" & CInt(jUrut) & ""
                                End If

                                ' A new line takes its full quantity against the reference.
                                If CBoJenis.Text.ToLower = "pembayaran" Or CBoJenis.Text.ToLower = "pembayaran kasbon" Then
                                    sDpBayar = sDpBayar & "" & Ps_comID & "" & cKodeUnit & "" & jmlPk & "" & KodeCabang & "" & tNoRef & "" & jArow.Cells(11).Value & ""
                                End If
                            ElseIf jStatus = 2 Then
                                sSQL = "" & Ps_comID & "" & cKodeUnit & "" & jTgl & "" & jRef & "" & jmlPk & "" & jTAsal & "" & Hrg & "" & jTAsal1 & "" & Hrg1 & "" & Hrg2
                                sSQL = "" & sSQL & "" & KodeCabang & "" & tNoBuk & "" & CInt(jUrut) & ""

                                If sDpUbah = "" Then
                                    sDpUbah = sSQL
                                Else
                                    sDpUbah = sDpUbah & "" & sSQL
                                End If

                                ' A changed line sends only the difference from the saved quantity
                                ' in cell 14. With 10 saved and 12 now, the amount is 2; with 8
                                ' now, it is -2.
                                If CBoJenis.Text.ToLower = "pembayaran" Or CBoJenis.Text.ToLower = "pembayaran kasbon" Then
                                    sDpBayar = sDpBayar & "" & Ps_comID & "" & cKodeUnit & "" & (jmlPk - jArow.Cells(14).Value) & "" & KodeCabang & "" & tNoRef & "" & jArow.Cells(11).Value & ""
                                End If
                            End If
                        End If
                    Next

                    If sDpBaru <> "" Then
                        sDpBaru = "" & sDpBaru & ""
                    End If

                    ' Updates go first, then new lines, then payment statements, all in one
                    ' command. If there are no new or changed lines, sDpBayar is not sent.
                    If sDpBaru <> "" Or sDpUbah <> "" Then
                        sDpBaru = sDpUbah & "" & sDpBaru & "" & sDpBayar
                        command = New MySqlCommand(sDpBaru, conn)
                        Hasil = command.ExecuteNonQuery()
                    End If
                End If

                ' Each delete posting uses cell 11 as the value and its negation as the quantity,
                ' taking back what the save put into stock at location TAsal.
                If lcCrud = "HAPUS" Then
                    For Each jArow As UltraGridRow In GridMasuk.Rows
                        If jArow.Cells(11).Value > 0 And jArow.Cells(8).Text <> "" Then
                            FungsiTrans.StokUpd(KodeCabang, TAsal, jArow.Cells(8).Text, jArow.Cells(9).Text, jArow.Cells(10).Text, CDec(jArow.Cells(11).Value), CDec(-jArow.Cells(11).Value))
                        End If
                    Next

                    Dim result As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & "" & tNoBuk & "")
                Else
                    For Each jArow As UltraGridRow In GridMasuk.Rows
                        ' Stock is posted only after every statement above has run without an
                        ' exception, and only for rows with a product in cell 8 and a positive
                        ' cell 11.
                        If jArow.Cells(8).Text.Trim <> "" And jArow.Cells(11).Value > 0 Then
                            If jArow.Cells(6).Value = 1 Then
                                FungsiTrans.StokUpd(KodeCabang, TAsal, jArow.Cells(8).Text, jArow.Cells(9).Text, jArow.Cells(10).Text, CDec(jArow.Cells(11).Value), CDec(jArow.Cells(11).Value))
                            ElseIf jArow.Cells(7).Value = 2 Then
                                ' A changed line first reverses the saved quantity in cell 14,
                                ' then posts the current one. With 10 saved and 12 now, stock
                                ' moves by -10 and then +12, a net change of +2.
                                FungsiTrans.StokUpd(KodeCabang, TAsal, jArow.Cells(8).Text, jArow.Cells(9).Text, jArow.Cells(10).Text, CDec(jArow.Cells(14).Value), CDec(-jArow.Cells(14).Value))
                                FungsiTrans.StokUpd(KodeCabang, TAsal, jArow.Cells(8).Text, jArow.Cells(9).Text, jArow.Cells(10).Text, CDec(jArow.Cells(11).Value), CDec(jArow.Cells(11).Value))
                            End If
                        End If
                    Next

                    MessageBox.Show(TBoxCons.Text.Trim & "" & tNoBuk & "")
                End If
            Catch ex As Exception
                Dim result As DialogResult = MessageBox.Show("" & ex.Message)
            End Try

            ' Reached after both success and a caught exception. PClear then clears the form in
            ' either case.
            conn.Close()
            Cursor = Cursors.Default

            ''Bersihkan ruang transaksi
            Call PClear()
        End If
    End Sub

End Class
