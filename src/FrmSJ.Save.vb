Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ' The save's SQL text and command, the period of its tables, the note as loaded (which the
    ' save compares against), and the delivery's driver, distance, weight and cost.
    Dim SQLc As String
    Dim Comd As MySqlCommand
    ''' <summary>
    ''' Both period parts are taken from Periode_ when the form is constructed, not when the save
    ''' runs. The first four characters and the last two build the per-period DO table name
    ''' tdo&lt;first4&gt;_&lt;last2&gt; and the Prd value &lt;first4&gt;-&lt;last2&gt;.
    ''' </summary>
    Dim PrdThn As String = Strings.Left(Periode_, 4)
    Dim PrdBln As String = Strings.Right(Periode_, 2)
    ''' <summary>
    ''' When True, Simpan takes the new-note path: it draws a number from F_Generate and inserts a
    ''' header. Otherwise it parses the number from TBoxNo and updates only the changed header
    ''' fields.
    ''' </summary>
    Dim vBaru As Boolean = True
    ''' <summary>
    ''' For a new note, the save is refused unless TBoxNo still matches this text after trimming; a
    ''' mismatch is reported as a period change on DtpTgl.
    ''' </summary>
    Dim StrCode As String = ""
    ''' <summary>
    ''' Passed together with KodeCabang to F_Generate when a new note number is drawn.
    ''' </summary>
    Dim KdGdg As String = "SJ"
    ''' <summary>
    ''' Upper limit on the number of fully filled grid rows in one save; the stock-check loop aborts
    ''' as soon as its count exceeds this.
    ''' </summary>
    Dim MaxPO As Integer = 100
    ''' <summary>
    ''' Column order matters: Simpan reads the fourth column (Kts) by index 3 and the fifth (Alamat)
    ''' by index 4.
    ''' </summary>
    Dim TAddr As DataTable = NewTable("Addr", "Addr1", "Addr2", "Kts", "Alamat")
    Dim tgl2 As Date
    Dim plat, kts2, Supir As String
    Dim Jarak, Berat, ongkos, ogksr2 As Decimal

#Region "Simpan Data Header/Body"
    ''' <summary>
    ''' Saves the delivery note shown on the form, or cancels it when Skr is the text "True". It
    ''' runs in three stages: validation, stock checks per grid row, then the SQL writes and stock
    ''' updates on CN. Every abort jumps to Kbwh, which resets the cursor and skips PClear, so the
    ''' form keeps its data for correction. Only a full run clears the form. For a save with a
    ''' positive note number, FCheckTotal is called first.
    ''' </summary>
    Private Sub Simpan(ByVal Skr As String)
        Me.Cursor = Cursors.WaitCursor

        Dim vOK As Boolean = True

        ' Commits any cell still being edited into the grid's data, so the checks and SQL below
        ' read the values the user last typed.
        GridSJ.UpdateData()

        Dim per, Kd, addr, kts As String
        Dim KBT As WELTEVIKTra = New WELTEVIKTra
        Dim Lastno, nn, i As Integer
        Dim Qty As Decimal

        'validasi data
        If KBT.F_Period(DtpTgl.Value) <> "OK" Then
            MessageBox.Show("Tgl nota harus pada periode aktif! Periode aktif: " + DtpTgl.Value.ToString("MMMM yyyy") + ")")
            GoTo Kbwh
        End If

        If TBoxCO.Text.Trim = "" Then
            ErrProv.SetError(TBoxCO, "!!")
            vOK = False
        End If

        If TBoxPlat.Text.Trim = "" Then
            ErrProv.SetError(TBoxPlat, "!!")
            vOK = False
        End If

        If CboAddr.Text.Trim = "" Then
            ErrProv.SetError(CboAddr, "Pilih Gudang Tujuan!")
            vOK = False
        End If

        ' The And does not short-circuit, so both sides are always evaluated. Only new notes are
        ' checked, because an edited note takes its number from TBoxNo.
        If vBaru = True And TBoxNo.Text.Trim <> StrCode.Trim Then
            ErrProv.SetError(DtpTgl, "Periode telah berganti!")
            vOK = False
        End If

        ' A cancel skips the detail check, so a cancel can go ahead with an empty grid.
        If Skr <> "True" Then
            If DTSJ.Rows.Count <= 0 Then
                Dim msgRes As DialogResult = MessageBox.Show("Detil Do Tidak Boleh Kosong!")
                vOK = False
            Else
                Dim kosong As Boolean = True
                ' The grid needs at least one row with a non-empty DO id. DTSJ having rows is not
                ' enough, since blank grid rows count there.
                For n As Integer = 0 To GridSJ.Rows.Count - 1
                    If GridSJ.Rows(n).Cells("colDO_Id").Value <> "" Then
                        kosong = False
                        Exit For
                    End If
                Next

                If kosong Then
                    Dim msgRes As DialogResult = MessageBox.Show("Detil Do Tidak Boleh Kosong!")
                    vOK = False
                End If
            End If
        End If

        ' Collected errors stop only a save. For a cancel, vOK is ignored and the error marks
        ' simply stay on the controls.
        If vOK = False And Skr <> "True" Then
            GoTo Kbwh
        End If

        nn = 0
        ' A non-numeric CO number is swallowed and leaves nn at 0. That 0 is then written into the
        ' header and used in the DO and tco WHERE clauses.
        Try
            nn = Integer.Parse(TBoxCO.Text)
        Catch ex As Exception
        End Try
        SQLc = ""
        ' The date is written into SQL as text in this pattern using the current culture. The edit
        ' path compares dates in the same pattern, so only a change of day counts, not a change of
        ' time.
        per = DtpTgl.Value.ToString("d MMM yyyy")
        addr = ""
        kts = ""
        ' Single quotes in the combo text are doubled to keep the filter literal valid. Only the
        ' first match, in Addr1 order, is used. With no match, kts and addr stay empty and still
        ' go into the SQL.
        For Each drow As DataRow In TAddr.Select("Addr = '" + CboAddr.Text.Trim.Replace("'", "''") + "'", "Addr1 Asc")
            kts = drow(3)
            addr = drow(4)
            Exit For
        Next

        'validasi stok
        i = 0
        For Each row0 As UltraGridRow In GridSJ.Rows
            If row0.Cells("colDO_Id").Value <> "" Then
                If FTampilProduk(row0.Cells("colNama").Value, "ProSTR").Trim = "" Then
                    Dim msgRes As DialogResult = MessageBox.Show("Produk : " + row0.Cells("colNama").Text + " Tidak dapat terbaca! harus dibatalkan")
                    GoTo Kbwh
                End If

                ' A row with JBid 77 first has its quantity and unit cells reset, then the whole
                ' save is aborted. The grid therefore keeps the reset values when the form
                ' returns.
                If row0.Cells("JBid").Value = 77 Then
                    row0.Cells("QTY1All").Value = ""
                    row0.Cells("QTY2All").Value = ""
                    row0.Cells("IsiBANTU").Value = 0
                    row0.Cells("SATBANTU").Value = 0
                    row0.Cells("QTY1SatBahan").Value = 1

                    MessageBox.Show("Produk : " + row0.Cells("colNama").Text +
                                    " Khusus untuk produk ini (Paling Berharga SO) tidak dapat menggunakan skema pemakaian bahan! harus dibuat manual")
                    GoTo Kbwh
                End If

                ' SATBANTU 2 rows are checked only when both Qty1SatBahan and Qty2SatBahan are 0.
                ' Other SATBANTU 2 rows pass without a stock lookup.
                If row0.Cells("SATBANTU").Value = 2 Then
                    If (row0.Cells("Qty1SatBahan").Value = 0 And row0.Cells("Qty2SatBahan").Value = 0) Then
                        ' The material stock is looked up only when the material differs from the
                        ' product in warehouse, product or ISB, or when its total differs from
                        ' TQTY1. When all four match, no material lookup is made.
                        If (row0.Cells("GDGBahan").Text <> row0.Cells("GDG").Text Or
                            row0.Cells("ProBahan").Text <> row0.Cells("Pro").Text Or
                            row0.Cells("ISBBahan").Text <> row0.Cells("ISB").Text) Or
                            row0.Cells("TOT1SatBahan").Value <> row0.Cells("TQTY1").Value Then
                            'validasi stok bahan1
                            Qty = KBT.F_stok(row0.Cells("GDGBahan").Text, row0.Cells("ProBahan").Text,
                                             row0.Cells("ISBBahan").Text, row0.Cells("colDO_Id").Text,
                                             CDec(row0.Cells("TOT1SatBahan").Value))

                            ' The first mismatch found decides the message: warehouse or total
                            ' first, then product, then ISB. Each one aborts the save.
                            If row0.Cells("TOT1SatBahan").Value > Qty Then
                                If (row0.Cells("GDGBahan").Text <> row0.Cells("GDG").Text) Or
                                    row0.Cells("TOT1SatBahan").Value <> row0.Cells("TQTY1").Value Then
                                    Dim msgRes As DialogResult =
                                        MessageBox.Show("Produk : " + row0.Cells("ProBahan").Text.Trim + " Tidak Tersedia stok(" +
                                                        Format(Qty, "#,##"))
                                    GoTo Kbwh
                                End If
                                If row0.Cells("ProBahan").Text <> row0.Cells("Pro").Text Then
                                    Dim msgRes As DialogResult =
                                        MessageBox.Show("Bahan : " + row0.Cells("ProBahan").Text.Trim + " Tidak Tersedia stok(" +
                                                        Format(Qty, "#,##"))
                                    GoTo Kbwh
                                End If
                                If row0.Cells("ISBBahan").Text <> row0.Cells("ISB").Text Then
                                    Dim msgRes As DialogResult =
                                        MessageBox.Show("Bahan Bantu : " + row0.Cells("ISBBahan").Text.Trim + " Tidak Tersedia stok(" +
                                                        Format(Qty, "#,##"))
                                    GoTo Kbwh
                                End If
                            End If
                        End If

                        ' Only the amount above TQTY1 has to be covered. For example, TQTY_ALL 15
                        ' and TQTY1 10 fail when F_stok returns less than 5.
                        If row0.Cells("TQTY_ALL").Value > row0.Cells("TQTY1").Value Then
                            Qty = KBT.F_stok(row0.Cells("GDG").Text, row0.Cells("Pro").Text,
                                             row0.Cells("ISB").Text, row0.Cells("colDO_Id").Text,
                                             CDec(row0.Cells("TQTY_ALL").Value))

                            If row0.Cells("TQTY_ALL").Value - row0.Cells("TQTY1").Value > Qty Then
                                Dim msgRes As DialogResult =
                                    MessageBox.Show("Stok Produk : " + row0.Cells("Pro").Text.Trim + " Tidak Tersedia stok(" +
                                                    Format(row0.Cells("TQTY_ALL").Value + Qty, "#,##"))
                                GoTo Kbwh
                            End If
                        End If
                    End If
                ElseIf row0.Cells("SATBANTU").Value = 1 Then
                    'Get stok
                    Qty = KBT.F_stok(row0.Cells("GDG").Text, row0.Cells("Pro").Text,
                                     row0.Cells("ISB").Text, row0.Cells("colDO_Id").Text,
                                     CDec(row0.Cells("TQTY1").Value))
                    ' SATBANTU 1 rows need the whole TQTY1 covered by the quantity F_stok returns
                    ' for that warehouse, product, ISB and DO id.
                    If row0.Cells("TQTY1").Value > Qty Then
                        Dim msgRes As DialogResult =
                            MessageBox.Show("Stok Produk : " + row0.Cells("Pro").Text.Trim + " Tidak Tersedia stok(" +
                                            Format(Qty, "#,##"))
                        GoTo Kbwh
                    End If
                End If
            End If

            'cek detik produk yang lama coding
            If row0.Cells("colDO_Id").Value <> "" And row0.Cells("QTY1").Value > 0 And row0.Cells("TQTY1").Value > 0 And
                row0.Cells("Pro").Text.Trim <> "" And row0.Cells("ISB").Text.Trim <> "" Then
                i += 1
                If i > MaxPO Then
                    MessageBox.Show("Banyaknya PO tidak dapat diproses dengan user login, hubungi administrator(1)")
                    GoTo Kbwh
                End If
            End If
        Next

        ' Every command below runs on its own on CN, with no surrounding transaction. An exception
        ' part-way leaves the statements already executed in place before the catch closes the
        ' connection.
        Try
            CN.Open()
            If vBaru Then
                Lastno = KBT.F_Generate(KodeCabang, KdGdg)
                ' A result of 0 from F_Generate is treated as a failed number draw. The connection
                ' is closed here because the GoTo skips the close after the Try.
                If Lastno = 0 Then
                    Dim msgRes As DialogResult = MessageBox.Show("Gagal update no urut!")
                    CN.Close()
                    GoTo Kbwh
                End If
            Else
                ' For an existing note, TBoxNo must hold a plain integer. Otherwise Integer.Parse
                ' throws and the catch below reports the save error.
                Lastno = Integer.Parse(TBoxNo.Text)
            End If
            SQLc = ""

            Dim SQLdet, SQLpen, TDOid, TPNG_ID, TISB_ID, TPRO_ID, TJB_ID, TOK_ID, MTKR_ID, Ket1, Ket2, Ket3, SQLstok As String
            Dim TQTY1, TQTY_ALL, SatBANTU, SatBahan As Decimal
            Dim StatRow, IsiBANTU, Urut As Short

            ' Cancel path. It reverses the stored detail rows, removes the note, and reverses the
            ' grid's DO quantities.
            If Skr = "True" Then
                SQLpen = ""
                Dim Rd As MySqlDataReader
                Dim adaData As Boolean = False
                ' This query filters on SJ_Id, while the delete below and the header statements
                ' use No_Id for the same note number.
                SQLc = "Select * from tdetsj where Cab='" & KodeCabang & "' and SJ_Id='" & Lastno & "'"
                Comd = New MySqlCommand(SQLc, CN)
                Rd = Comd.ExecuteReader
                ' For each stored detail row, StokUpd is called with the positive QtyAll. At the
                ' same time, one update per row is queued that subtracts QtyAll from QtyKirim in
                ' the period DO table.
                Do While Rd.Read
                    TDOid = CStr(IIf(IsDBNull(Rd("DO_Id")), "", Rd("DO_Id")))
                    TPNG_ID = CStr(IIf(IsDBNull(Rd("PNG_Id")), "", Rd("PNG_Id")))
                    TPRO_ID = CStr(IIf(IsDBNull(Rd("Pro_Id")), "", Rd("Pro_Id")))
                    TQTY_ALL = CDec(IIf(IsDBNull(Rd("QtyAll")), 0, Rd("QtyAll")))
                    TJB_ID = CStr(IIf(IsDBNull(Rd("JB_Id")), "", Rd("JB_Id")))
                    SatBahan = CDec(IIf(IsDBNull(Rd("SatBahan")), 0, Rd("SatBahan")))
                    Kd = CStr(IIf(IsDBNull(Rd("Kd")), "", Rd("Kd")))
                    'update stok
                    KBT.StokUpd(KodeCabang, Kd, TPNG_ID, TPRO_ID, TJB_ID, SatBahan, TQTY_ALL)
                    SQLpen = SQLpen & "update tdo" & PrdThn & "_" & PrdBln & " set QtyKirim = QtyKirim - " & TQTY_ALL.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                             " where Cab='" & KodeCabang & "' and No_Id='" & MySqlHelper.EscapeString(TBoxCO.Text) &
                             "' and DO_Id='" & TDOid & "' and PNG_Id='" & TPNG_ID & "';"
                    adaData = True
                Loop
                ' The reader must be closed before any other command can run on CN, because the
                ' MySQL connector allows only one open reader per connection.
                Rd.Close()
                ' The header flag and the queued QtyKirim updates are sent as one multi-statement
                ' command, but only when at least one detail row was read.
                If adaData Then
                    SQLc = "update tsj set Batal = 1 where Cab='" & KodeCabang & "' and No_Id='" & Lastno & "';"
                    SQLc += SQLpen
                    Comd = New MySqlCommand(SQLc, CN)
                    Dim Qty11 As Integer = Comd.ExecuteNonQuery
                End If
                ' Detail rows and the header are deleted in one command right after the Batal
                ' update, so neither row stays in tsj or tdetsj.
                SQLc = "delete from tdetsj where Cab='" & KodeCabang & "' and No_Id='" & Lastno & "';"
                SQLc = SQLc & "delete from tsj where Cab='" & KodeCabang & "' and No_Id='" & Lastno & "';"
                Comd = New MySqlCommand(SQLc, CN)
                Dim Qty12 As Integer = Comd.ExecuteNonQuery
                SQLc = ""
                ' Each grid row with a positive total subtracts that total from QtySJ of the
                ' matching DO line, matched on Kd_Id equal to the grid's DO id and No_Id equal to
                ' nn.
                For Each row As UltraGridRow In GridSJ.Rows
                    If row.Cells("colTQTY_ALL").Value > 0 Then
                        SQLc = SQLc & "update tdo" & PrdThn & "_" & PrdBln & " set QtySJ = QtySJ - " & Convert.ToString(row.Cells("colTQTY_ALL").Value, System.Globalization.CultureInfo.InvariantCulture) &
                               " where Cab='" & KodeCabang & "' and No_Id='" & nn & "' and Kd_Id='" & MySqlHelper.EscapeString(CStr(row.Cells("colDO_Id").Value)) & "';"
                    End If
                Next
                If SQLc <> "" Then
                    Comd = New MySqlCommand(SQLc, CN)
                    Dim Qty13 As Integer = Comd.ExecuteNonQuery
                End If
                ' The tco status is reset to 0 when FDst is truthy for a count of detail rows that
                ' still carry this CO id.
                If KBT.FDst("Select count(*) from tdetsj where Cab='" & KodeCabang & "' and CO_Id='" & nn & "'") Then
                    SQLc = "update tco set Status = 0 where Cab='" & KodeCabang & "' and CO_Id=" & nn & ";"
                    Comd = New MySqlCommand(SQLc, CN)
                    Dim Qty14 As Integer = Comd.ExecuteNonQuery
                End If
            Else
                SQLc = ""
                ' The insert relies on tsj's column order: period, branch, number, date, CO
                ' number, address, Kts, plate, note, driver, distance, weight, cost. The decimals
                ' are turned to text with CStr under the current culture.
                If vBaru Then
                    SQLc = "insert into tsj values"
                    SQLc = SQLc & "('" & PrdThn & "-" & PrdBln & "','" & KodeCabang & "'," & Lastno & ",'" & per & "'," & nn & ",'" &
                           addr & "','" & kts & "','" & MySqlHelper.EscapeString(TBoxPlat.Text) & "','" &
                           MySqlHelper.EscapeString(TBoxKet.Text) & "','" & Supir & "'," & CStr(Jarak) & "," & CStr(Berat) & "," &
                           CStr(ongkos) & ")"
                Else
                    ' Each comparison below is against a value kept from when the note was loaded.
                    ' Each changed field appends one assignment, with a comma before every one
                    ' except the first.
                    If DtpTgl.Value.ToString("d MMM yyyy") <> tgl2.ToString("d MMM yyyy") Then
                        If SQLc.Trim = "" Then
                            SQLc = "Tgl2 = '" & per & "'"
                        Else
                            SQLc = SQLc & ",Tgl2 = '" & per & "'"
                        End If
                    End If
                    If TBoxPlat.Text <> plat Then
                        If SQLc.Trim = "" Then
                            SQLc = "Plat = '" & MySqlHelper.EscapeString(TBoxPlat.Text) & "'"
                        Else
                            SQLc = SQLc & ",Plat = '" & MySqlHelper.EscapeString(TBoxPlat.Text) & "'"
                        End If
                    End If
                    If kts <> kts2 Then
                        If SQLc.Trim = "" Then
                            SQLc = "Kts = '" & kts & "'"
                        Else
                            SQLc = SQLc & ",Kts = '" & kts & "'"
                        End If
                    End If
                    If TBoxKet.Text <> ket2 Then
                        If SQLc.Trim = "" Then
                            SQLc = "Ket = '" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                        Else
                            SQLc = SQLc & ",Ket = '" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                        End If
                    End If
                    If ongkos <> ogksr2 Then
                        If SQLc.Trim = "" Then
                            SQLc = "ongkos = " & CStr(ongkos)
                        Else
                            SQLc = SQLc & ",ongkos = " & CStr(ongkos)
                        End If
                    End If
                    ' Prd is written only when some field changed. For example, a plate change
                    ' alone gives: update tsj set Prd = '<period>',Plate = '<new plate>' where Cab
                    ' and No_Id match. With no change, no header statement runs.
                    If SQLc.Trim <> "" Then
                        SQLc = "Prd = '" & PrdThn & "-" & PrdBln & "'," & SQLc
                        SQLc = "update tsj set " & SQLc & " where Cab='" & KodeCabang & "' and No_Id='" & Lastno & "';"
                    End If
                End If
                If SQLc <> "" Then
                    Comd = New MySqlCommand(SQLc, CN)
                    Dim Qty15 As Integer = Comd.ExecuteNonQuery
                End If

                SQLdet = ""
                SQLpen = ""
                SQLstok = ""
                ' Every grid row is read and escaped, but only rows with a DO id, positive TQTY1
                ' and TQTY_ALL, and non-empty ISB and JB ids are written.
                For Each row As UltraGridRow In GridSJ.Rows
                    TDOid = MySqlHelper.EscapeString(CStr(row.Cells("colDO_Id").Value))
                    TPRO_ID = MySqlHelper.EscapeString(row.Cells("colPro_ID").Text)
                    Kd = MySqlHelper.EscapeString(row.Cells("colKd").Text)
                    TQTY1 = CDec(row.Cells("colTQty1").Value)
                    TQTY_ALL = CDec(row.Cells("colTQTY_ALL").Value)
                    TISB_ID = MySqlHelper.EscapeString(row.Cells("colISB_ID").Text)
                    TJB_ID = MySqlHelper.EscapeString(row.Cells("colJB_ID").Text)
                    IsiBANTU = CShort(row.Cells("colBantu").Value)
                    StatRow = CShort(row.Cells("colStat").Value)
                    Urut = CShort(row.Cells("colUrut").Value)
                    SatBANTU = CDec(row.Cells("colSatBantu").Value)
                    TOK_ID = MySqlHelper.EscapeString(row.Cells("colOK_ID").Text)
                    MTKR_ID = MySqlHelper.EscapeString(row.Cells("colMTKR_ID").Text)
                    Ket1 = MySqlHelper.EscapeString(row.Cells("colKet1").Text)
                    Ket2 = MySqlHelper.EscapeString(row.Cells("colKet2").Text)
                    Ket3 = MySqlHelper.EscapeString(row.Cells("colKet3").Text)
                    SatBahan = CDec(row.Cells("colSatBahan").Value)

                    If TDOid.Trim <> "" And TQTY1 > 0 And TQTY_ALL > 0 And TISB_ID.Trim <> "" And TJB_ID.Trim <> "" Then
                        SQLc = ""
                        ' colBantu 1 marks a new detail row. It is appended to one multi-row
                        ' VALUES list whose 20 values must follow tdetsj's column order. The Hrg
                        ' columns and Kd2 are inserted without quotes.
                        If IsiBANTU = 1 Then
                            If SQLdet = "" Then
                                SQLdet = "('" & PrdThn & "-" & PrdBln & "','" & KodeCabang & "','" & Lastno & "','" & Kd & "','" & TDOid & "','" &
                                         TPRO_ID & "'," & TQTY1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & TISB_ID & "'," & TQTY_ALL.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & TJB_ID & "'," & SatBANTU.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," &
                                         Convert.ToString(row.Cells("colHrg1").Value, System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(row.Cells("colHrg2").Value, System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(row.Cells("colHrg3").Value, System.Globalization.CultureInfo.InvariantCulture) & ",'" &
                                         TOK_ID & "','" & MTKR_ID & "','" & Ket1 & "','" & Ket2 & "','" & Ket3 & "'," & SatBahan.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," &
                                         Urut & "," & row.Cells("colKd2").Value & ")"
                            Else
                                SQLdet = SQLdet & ",('" & PrdThn & "-" & PrdBln & "','" & KodeCabang & "','" & Lastno & "','" & Kd & "','" & TDOid & "','" &
                                         TPRO_ID & "'," & TQTY1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & TISB_ID & "'," & TQTY_ALL.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & TJB_ID & "'," & SatBANTU.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," &
                                         Convert.ToString(row.Cells("colHrg1").Value, System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(row.Cells("colHrg2").Value, System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(row.Cells("colHrg3").Value, System.Globalization.CultureInfo.InvariantCulture) & ",'" &
                                         TOK_ID & "','" & MTKR_ID & "','" & Ket1 & "','" & Ket2 & "','" & Ket3 & "'," & SatBahan.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," &
                                         Urut & "," & row.Cells("colKd2").Value & ")"
                            End If
                            ' For a new row, QtySJ on the DO line is raised by the full TQTY1.
                            ' This happens only when colTQty1 differs from colQtyDO; when they are
                            ' equal, QtySJ is left alone.
                            If row.Cells("colTQty1").Value <> row.Cells("colQtyDO").Value Then
                                SQLstok = SQLstok & "update tdo" & PrdThn & "_" & PrdBln & " set QtySJ = QtySJ + " & TQTY1.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                                          " where Cab='" & KodeCabang & "' and No_Id='" & nn & "' and Kd_Id='" & TDOid & "';"
                            End If
                        ElseIf StatRow = 1 Then
                            SQLc = "Prd = '" & PrdThn & "-" & PrdBln & "', Kd = '" & Kd & "', DO_Id = '" & TDOid & "', Pro_Id = '" & TPRO_ID &
                                   "', Qty1 = " & TQTY1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Isb = '" & TISB_ID & "', QtyAll = " & TQTY_ALL.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", JB_Id = '" & TJB_ID &
                                   "', SatBantu = " & SatBANTU.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Hrg1 = " & Convert.ToString(row.Cells("colHrg1").Value, System.Globalization.CultureInfo.InvariantCulture) & ", Hrg2 = " & Convert.ToString(row.Cells("colHrg2").Value, System.Globalization.CultureInfo.InvariantCulture) &
                                   ", Hrg3 = " & Convert.ToString(row.Cells("colHrg3").Value, System.Globalization.CultureInfo.InvariantCulture) & ", OK_Id = '" & TOK_ID & "', Mtkr_Id = '" & MTKR_ID &
                                   "', Ket1 = '" & Ket1 & "', Ket2 = '" & Ket2 & "', Ket3 = '" & Ket3 & "', SatBahan = " & SatBahan.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                                   ", Kd2 = " & row.Cells("colKd2").Value
                            SQLc = "update tdetsj set " & SQLc & " where Cab='" & KodeCabang & "' and No_Id='" & Lastno & "' and Kd_Id='" & Urut & "';"
                            If SQLpen = "" Then
                                SQLpen = SQLc
                            Else
                                SQLpen = SQLpen & " " & SQLc
                            End If
                            If row.Cells("colTQty1").Value <> row.Cells("colQtyDO").Value Then
                                ' For an edited row, only the difference is added. For example,
                                ' QtyDO 10 and TQty1 12 raise QtySJ by 2, while TQty1 8 lowers it
                                ' by 2.
                                SQLstok = SQLstok & "update tdo" & PrdThn & "_" & PrdBln & " set QtySJ = QtySJ + " & Convert.ToString(TQTY1 - row.Cells("colQtyDO").Value, System.Globalization.CultureInfo.InvariantCulture) &
                                          " where Cab='" & KodeCabang & "' and No_Id='" & nn & "' and Kd_Id='" & TDOid & "';"
                            End If
                        End If
                    End If
                Next
                If SQLdet <> "" Then
                    SQLdet = "insert into tdetsj values" & SQLdet & ";"
                End If
                ' Updates run before the insert, and the QtySJ changes come last, all in one
                ' command. The CO status is set to 1 only when some detail was inserted or
                ' updated; queued QtySJ changes alone are never sent.
                If SQLdet <> "" Or SQLpen <> "" Then
                    SQLdet = SQLpen & " " & SQLdet & " " & SQLstok
                    SQLdet = SQLdet & " update tco set Status = 1 where Cab='" & KodeCabang & "' and CO_Id=" & nn & ";"
                    Comd = New MySqlCommand(SQLdet, CN)
                    Dim Qty16 As Integer = Comd.ExecuteNonQuery
                End If
            End If

            If Skr = "True" Then
                ' After the cancel's SQL, StokUpd is called again with the positive total, this
                ' time for grid rows marked colBantu 1.
                For Each row As UltraGridRow In GridSJ.Rows
                    If row.Cells("colTQTY_ALL").Value > 0 And row.Cells("colPro_ID").Text <> "" And row.Cells("colBantu").Value = 1 Then
                        'update stok
                        KBT.StokUpd(KodeCabang, row.Cells("colKd").Text, row.Cells("colPNGK_ID").Text, row.Cells("colPro_ID").Text,
                                    row.Cells("colJB_ID").Text, CDec(row.Cells("colSatBahan").Value), CDec(row.Cells("colTQTY_ALL").Value))
                    End If
                Next
                Dim msgRes As DialogResult = MessageBox.Show(Me.TBoxCons.Text.Trim + " No: " + CStr(Lastno) + ", Telah di BATALKAN!")
            Else
                For Each row As UltraGridRow In GridSJ.Rows
                    If row.Cells("colPro_ID").Text.Trim <> "" And row.Cells("colTQTY_ALL").Value > 0 Then
                        ' On save, stock moves after the SQL. colBantu 1 rows move only with
                        ' colStat 2, using the negated total. colBantu 2 rows move with the
                        ' positive total for colStat 1 and with the negated total for colStat 2.
                        If row.Cells("colBantu").Value = 1 Then
                            If row.Cells("colStat").Value = 2 Then
                                'update stok
                                KBT.StokUpd(KodeCabang, row.Cells("colKd").Text, row.Cells("colPNGK_ID").Text, row.Cells("colPro_ID").Text,
                                            row.Cells("colJB_ID").Text, CDec(row.Cells("colSatBahan").Value), CDec(-row.Cells("colTQTY_ALL").Value))
                            End If
                        ElseIf row.Cells("colBantu").Value = 2 Then
                            If row.Cells("colStat").Value = 1 Then
                                'update stok
                                KBT.StokUpd(KodeCabang, row.Cells("colKd").Text, row.Cells("colPNGK_ID").Text, row.Cells("colPro_ID").Text,
                                            row.Cells("colJB_ID").Text, CDec(row.Cells("colSatBahan").Value), CDec(row.Cells("colTQTY_ALL").Value))
                            End If
                            If row.Cells("colStat").Value = 2 Then
                                'update stok
                                KBT.StokUpd(KodeCabang, row.Cells("colKd").Text, row.Cells("colPNGK_ID").Text, row.Cells("colPro_ID").Text,
                                            row.Cells("colJB_ID").Text, CDec(row.Cells("colSatBahan").Value), CDec(-row.Cells("colTQTY_ALL").Value))
                            End If
                        End If
                    End If
                Next
                Dim msgRes As DialogResult = MessageBox.Show(Me.TBoxCons.Text.Trim + " No: " + CStr(Lastno) + ", Telah di SIMPAN!")
            End If
        Catch ex As Exception
            ' Any error from the SQL or the stock calls ends up here. The jump to Kbwh skips
            ' PClear, so the user keeps the entries shown in the grid.
            Dim msgRes As DialogResult = MessageBox.Show("Simpan data error! " & vbCr & ex.Message.ToString)
            CN.Close()
            GoTo Kbwh
        End Try
        CN.Close()

        Me.Cursor = Cursors.Default

        ' FCheckTotal runs only after a save, never after a cancel, and only when a note number
        ' was obtained.
        If Skr <> "True" And Lastno > 0 Then
            Dim ss As Object = FCheckTotal(CStr(Lastno))
        End If

        ' Reached only when nothing above jumped to Kbwh, so the form is cleared only after a full
        ' save or cancel.
        PClear()
' Every early exit lands here, so the wait cursor set at the start is always reset.
Kbwh:
        Me.Cursor = Cursors.Default
    End Sub
#End Region
End Class
