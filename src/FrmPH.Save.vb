Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strperiod starts from Periode_ and is the only period SimpanData accepts. DataBaru picks
    ''' insert versus edit. SPKNo is the number the open entry must keep. DT_Rak1 and DT_Rak2 are
    ''' looked up by their "rak" column for the two locations. NoPO is passed to F_Generate.
    ''' </summary>
    Dim strperiod As String = Periode_, DataBaru As Boolean = True, SPKNo As String = "", DT_Rak1, DT_Rak2 As New DataTable, NoPO As String = ""
    ''' <summary>
    ''' One connection is held by the form and reused, and SimpanData opens and closes it on each
    ''' save. comm is reused for every command. NamaKomputer is joined with Ps_ID inside each SQL
    ''' text that is built.
    ''' </summary>
    Dim MyConn As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_), comm As MySqlCommand, NamaKomputer As String = Environment.MachineName
    ''' <summary>
    ''' These hold the loaded values of the header controls. The edit branch compares the current
    ''' controls against them and writes only the fields that changed. decBagus is the earlier good
    ''' quantity, used to adjust the second location's stock by the difference.
    ''' </summary>
    Dim TglLama As Date, OperatorLama, MesinLama, J1Lama, J2Lama, JTLama, JSLama, KetLama As String, decBagus As Decimal

    ''' <summary>
    ''' Any Status other than "Update" runs the insert/edit branch. The steps run in order: period
    ''' check, field validation, a stock check on every grid row, then the writes to the database,
    ''' then the stock updates. Every stock or lookup failure leaves before MyConn.Open, so nothing
    ''' is written.
    ''' </summary>
    Private Sub SimpanData(ByVal Status As String)
        Me.Cursor = Cursors.WaitCursor
        Dim err As Boolean = False
        ' Commits any cell still being edited, so the row loops below read the values the user
        ' just typed.
        GridPH.UpdateData()

        Dim Tgl, RakLok1, RakLok2, Proses As String
        Dim objTra As New WELTEVIKTra
        Dim NoTrans, jml As Integer
        Dim stokNow As Decimal
        ' A transaction date whose period differs from strperiod is refused, and this check
        ' applies even for an Update.
        If objTra.F_Period(DtpTgl.Value) <> strperiod Then
            MessageBox.Show("Tidak bisa masukan transaksi dengan tanggal " & DtpTgl.Value.ToString("dd-MM-yyyy") & ", karena Periode sudah di lock")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Each empty required combo gets an error mark and sets err. The checks do not stop early,
        ' so every missing field is marked at once.
        If CBoJenis.Text.Trim = "" Then : ErrProv.SetError(CBoJenis, "wajib di isi!") : err = True : End If
        If CboProses.Text.Trim = "" Then : ErrProv.SetError(CboProses, "wajib di isi!") : err = True : End If
        If CBoLok1.Text.Trim = "" Then : ErrProv.SetError(CBoLok1, "wajib di isi!") : err = True : End If
        ' The second location is required only when Jenis is exactly "Input" and the process is
        ' "reject" in any letter case.
        If CBoLok2.Text.Trim = "" And CBoJenis.Text = "Input" And CboProses.Text.ToLower = "reject" Then : ErrProv.SetError(CBoLok2, "wajib di isi!") : err = True : End If

        ' When editing, the number in TBoxNo must still equal SPKNo. The mismatch is marked on the
        ' date picker.
        If DataBaru = False And TBoxNo.Text.Trim <> SPKNo.Trim Then : ErrProv.SetError(DtpTgl, "> nomor SPK terakhir") : err = True : End If
        ' Non-numeric totals are forced to 0, so the arithmetic and SQL text below always get a
        ' number.
        If IsNumeric(TBoxTotal.Value) = False Then : TBoxTotal.Value = 0 : End If
        If IsNumeric(TBoxBagus.Value) = False Then : TBoxBagus.Value = 0 : End If
        If IsNumeric(TBoxReject.Value) = False Then : TBoxReject.Value = 0 : End If

        ' With Status "Update", validation errors from above do not block the save. Only the
        ' period check still applies.
        If err = False Or Status = "Update" Then
            jml = 0
            Try
                ' A non-numeric SPK text leaves jml at 0. For example, "abc" gives 0 and no
                ' message.
                jml = Integer.Parse(TboxSPK.Text)
            Catch ex As Exception

            End Try
            strSQL = "" : RakLok1 = ""
            Tgl = DtpTgl.Value.ToString("yyyy-MM-dd")
            ' RakLok1 takes the "rak" of the first row matching the combo text. With no match it
            ' stays "", and later stock calls receive that empty location.
            Dim drL1() As DataRow = DT_Rak1.Select("[rak]='" & CBoLok1.Text.Trim & "'", "")
            For i As Integer = 0 To drL1.Length - 1
                RakLok1 = CStr(drL1(i).Item("rak"))
                Exit For
            Next

            RakLok2 = ""
            Dim drL2() As DataRow = DT_Rak2.Select("[rak]='" & CBoLok2.Text.Trim & "'", "")
            For i As Integer = 0 To drL2.Length - 1
                RakLok2 = CStr(drL2(i).Item("rak"))
                Exit For
            Next

            ' Proses holds the Jenis combo text, not CboProses, and it goes into the header
            ' values.
            Proses = CBoJenis.Text
            For Each r As UltraGridRow In GridPH.Rows
                ' Rows whose cell 9 is an empty string are skipped by the stock check.
                If r.Cells(9).Value <> "" Then
                    ' A product code that FTampilProduk cannot find aborts the whole save before
                    ' any database work.
                    If FTampilProduk(r.Cells(2).Text, "Kode Produk").Trim = "" Then
                        MessageBox.Show("Kode Produk untuk Produk " & r.Cells(3).Text & " tidak ada di Data Produk")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    Else
                        ' When cell 10 is 0 and cell 18 is 1, stock is checked only if cell 1, 5
                        ' or 4 differs from cell 11, 13 or 12.
                        If r.Cells(10).Value = 0 Then
                            If r.Cells(18).Value = 1 Then
                                If r.Cells(1).Text <> r.Cells(11).Text Or r.Cells(5).Text <> r.Cells(13).Text Or r.Cells(4).Value <> r.Cells(12).Value Then
                                    stokNow = objTra.F_stok(r.Cells(2).Text, r.Cells(3).Text, r.Cells(4).Text, RakLok1, CDec(r.Cells(9).Value))
                                    ' A shortage aborts when cell 1 or cell 4 changed, or else
                                    ' when cell 8 differs from cell 16. The message shows the
                                    ' stock F_stok reported.
                                    If r.Cells(9).Value > stokNow Then
                                        If r.Cells(1).Text <> r.Cells(11).Text Or r.Cells(4).Value <> r.Cells(12).Value Then
                                            MessageBox.Show("Stok " & r.Cells(3).Text.Trim & ". " & Format(stokNow, ""))
                                            Me.Cursor = Cursors.Default
                                            Exit Sub
                                        End If
                                        If r.Cells(8).Text <> r.Cells(16).Text Then
                                            Dim hasilStok As DialogResult = MessageBox.Show("Stok " & r.Cells(3).Text.Trim & ". " & Format(stokNow, ""))
                                            Me.Cursor = Cursors.Default
                                            Exit Sub
                                        End If
                                    End If
                                End If
                                ' Only the excess of cell 9 over cell 10 must be in stock. Here
                                ' cell 10 is 0, so with cell 9 at 15 and stock at 10 the check
                                ' gives 15 - 0 > 10, and the save aborts showing 0 + 10.
                                If r.Cells(9).Value > r.Cells(10).Value Then
                                    stokNow = objTra.F_stok(r.Cells(2).Text, r.Cells(3).Text, r.Cells(4).Text, RakLok1, CDec(r.Cells(9).Value))
                                    If r.Cells(9).Value - r.Cells(10).Value > stokNow Then
                                        Dim hasilStok As DialogResult = MessageBox.Show("Stok " & r.Cells(3).Text.Trim & ". " & Format(r.Cells(10).Value + stokNow, ""))
                                        Me.Cursor = Cursors.Default
                                        Exit Sub
                                    End If
                                End If
                            End If

                        Else
                            ' When cell 10 is non-zero, the full quantity in cell 9 must be
                            ' covered by the stock at RakLok1.
                            stokNow = objTra.F_stok(r.Cells(2).Text, r.Cells(3).Text, r.Cells(4).Text, RakLok1, CDec(r.Cells(9).Value))
                            If r.Cells(9).Value > stokNow Then
                                MessageBox.Show("Stok " & r.Cells(3).Text.Trim & ". " & Format(stokNow, ""))
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End If

                        End If
                    End If
                End If

            Next
            Try
                MyConn.Open()
                If DataBaru Then
                    ' F_Generate returns 0 when no number can be made. The connection is closed
                    ' here because this exit skips the Close below.
                    NoTrans = objTra.F_Generate(KodeCabang, NoPO)
                    If NoTrans = 0 Then
                        MessageBox.Show("Tolong di cek No PO")
                        MyConn.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    ' Editing reuses the shown number. Non-numeric text throws, and the Catch
                    ' below reports it.
                    NoTrans = Integer.Parse(TBoxNo.Text)
                End If

                strSQL = ""
                If Status = "Update" Then
                    ' The two pieces keyed by KodeCabang and NoTrans go out in one command text
                    ' before anything else in the Update path.
                    strSQL = "" & KodeCabang & "" & NoTrans & ""
                    strSQL = strSQL & "" & KodeCabang & "" & NoTrans & ""
                    comm = New MySqlCommand(strSQL, MyConn)
                    comm.ExecuteNonQuery()
                    If CBoJenis.Text.ToLower = "output" Then
                        strSQL = "" & Ps_ID & "" & NamaKomputer & "" & TBoxBagus.Value & "" & TBoxReject.Value & _
                                 "" & KodeCabang & "" & jml & "" & CboProses.Text & ""
                        ' Every grid row adds two pieces, including blank rows, and all of them
                        ' run as one command.
                        For Each s As UltraGridRow In GridPH.Rows
                            strSQL = strSQL & "" & Ps_ID & "" & NamaKomputer & "" & s.Cells(9).Value & _
                                     "" & KodeCabang & "" & jml & "" & s.Cells(1).Text & ""
                            strSQL = strSQL & "" & Ps_ID & "" & NamaKomputer & "" & TBoxBagus.Value + TBoxReject.Value & _
                                     "" & KodeCabang & "" & jml & "" & s.Cells(1).Text & "" & s.Cells(5).Text & ""
                        Next
                        If strSQL <> "" Then
                            comm = New MySqlCommand(strSQL, MyConn)
                            comm.ExecuteNonQuery()
                        End If
                    End If
                Else
                    strSQL = ""
                    If DataBaru Then
                        strSQL = ""
                        ' A new entry writes a single values tuple built straight from the form
                        ' controls, including both resolved locations and the three quantities.
                        strSQL = strSQL & "('" & Ps_ID & "" & NamaKomputer & "','" & KodeCabang & "'," & NoTrans & _
                                 ",'" & Tgl & "','" & Proses & "'," & jml & ",'" & CboProses.Text & "','" & RakLok1 & _
                                 "','" & RakLok2 & "','" & CBoMesin.Text & "','" & CBoOperator.Text & "','" & TBoxProduct.Text & _
                                 "','" & TBoxColli.Text & "'," & TBoxTotal.Value & "," & TBoxBagus.Value & "," & TBoxReject.Value & _
                                 ",'" & TBoxStdu.Text & "','" & TboxJ1.Text & "','" & TboxJ2.Text & "','" & TboxJT.Text & _
                                 "','" & TboxJS.Text & "','" & TBoxKet.Text & "')"
                        If CBoJenis.Text.ToLower = "output" Then
                            strSQL = strSQL & "" & Ps_ID & "" & NamaKomputer & "" & TBoxBagus.Value & "" & TBoxReject.Value & _
                                     "" & KodeCabang & "" & jml & "" & CboProses.Text & ""
                        End If
                    Else
                        ' Each header field is compared with its loaded value, and only changed
                        ' ones are appended, comma-separated. For example, if only the date and
                        ' TBoxKet changed, strSQL becomes the Tgl assignment followed by
                        ' ",`Konsumen`=" and the new text.
                        If DtpTgl.Value.ToString("yyyy-MM-dd") <> TglLama.ToString("yyyy-MM-dd") Then
                            If strSQL.Trim = "" Then
                                strSQL = "`Tgl`='" & Tgl & "'"
                            Else
                                strSQL = strSQL & ",`Tgl`='" & Tgl & "'"
                            End If
                        End If
                        If CBoOperator.Text <> OperatorLama Then
                            If strSQL.Trim = "" Then
                                strSQL = "" & CBoOperator.Text & "'"
                            Else
                                strSQL = strSQL & "" & CBoOperator.Text & "'"
                            End If
                        End If
                        If CBoMesin.Text <> MesinLama Then
                            If strSQL.Trim = "" Then
                                strSQL = "" & CBoMesin.Text & "'"
                            Else
                                strSQL = strSQL & "" & CBoMesin.Text & "'"
                            End If
                        End If
                        If TboxJ1.Text <> J1Lama Then
                            If strSQL.Trim = "" Then
                                strSQL = "" & TboxJ1.Text & "'"
                            Else
                                strSQL = strSQL & "" & TboxJ1.Text & "'"
                            End If
                        End If
                        If TboxJ2.Text <> J2Lama Then
                            If strSQL.Trim = "" Then
                                strSQL = "" & TboxJ2.Text & "'"
                            Else
                                strSQL = strSQL & "" & TboxJ2.Text & "'"
                            End If
                        End If
                        If TboxJT.Text <> JTLama Then
                            If strSQL.Trim = "" Then
                                strSQL = "" & TboxJT.Text & "'"
                            Else
                                strSQL = strSQL & "" & TboxJT.Text & "'"
                            End If
                        End If
                        If TboxJS.Text <> JSLama Then
                            If strSQL.Trim = "" Then
                                strSQL = "" & TboxJS.Text & "'"
                            Else
                                strSQL = strSQL & "" & TboxJS.Text & "'"
                            End If
                        End If
                        If TBoxKet.Text <> KetLama Then
                            If strSQL.Trim = "" Then
                                strSQL = "`Konsumen`='" & TBoxKet.Text & "'"
                            Else
                                strSQL = strSQL & ",`Konsumen`='" & TBoxKet.Text & "'"
                            End If
                        End If
                        ' If nothing changed, strSQL stays empty and no header command runs.
                        If strSQL.Trim <> "" Then
                            ' The collected assignments are placed after the Ps_ID and
                            ' NamaKomputer piece, then closed with KodeCabang and NoTrans.
                            strSQL = "" & Ps_ID & "" & NamaKomputer & "'," & strSQL
                            strSQL = "" & strSQL & "" & KodeCabang & "" & NoTrans & ""
                        End If
                    End If
                    If strSQL <> "" Then
                        comm = New MySqlCommand(strSQL, MyConn)
                        comm.ExecuteNonQuery()
                    End If

                    ' Nolap gathers a comma-separated values list for rows with cell 10 at 0.
                    ' Nolap1 gathers one statement per row with cell 18 at 1, joined by Chr(13).
                    ' ket gathers the extra Output pieces.
                    Dim Nolap As String = ""
                    Dim Nolap1 As String = ""
                    Dim ket As String = ""
                    Dim r As UltraGridRow
                    Dim kode, satuan, nama, lokasi As String
                    Dim jumlah, jumlah2, jumlah3 As Decimal
                    Dim ubah, baru, idRow As Short
                    Dim jmlLama As Decimal
                    For Each r In GridPH.Rows
                        kode = r.Cells(1).Text
                        nama = r.Cells(5).Text
                        ' CDec throws on a non-numeric cell. That exception goes to the Catch
                        ' below after any header command has already run.
                        jumlah = CDec(r.Cells(9).Value)
                        jumlah2 = CDec(r.Cells(7).Value)
                        satuan = r.Cells(4).Text
                        lokasi = r.Cells(6).Text
                        baru = CShort(r.Cells(10).Value)
                        ubah = CShort(r.Cells(18).Value)
                        idRow = CShort(r.Cells(0).Value)
                        jumlah3 = CDec(r.Cells(8).Value)
                        jmlLama = CDec(r.Cells(12).Value)
                        ' A row is written only with a code, unit and location filled in and a
                        ' positive quantity. Other rows are silently skipped.
                        If kode.Trim <> "" And jumlah > 0 And jumlah > 0 And satuan.Trim <> "" And lokasi.Trim <> "" Then
                            strSQL = ""
                            If baru = 0 Then
                                If Nolap = "" Then
                                    ' The first tuple has no leading comma, and later tuples start
                                    ' with ",(", so together they form one list.
                                    Nolap = "('" & Ps_ID & "" & NamaKomputer & "','" & KodeCabang & "','" & NoTrans & "','" & kode & _
                                            "','" & nama & "'," & jumlah & ",'" & satuan & "'," & jumlah2 & ",'" & lokasi & "'," & jumlah3 & _
                                            "," & r.Cells(19).Value & "," & r.Cells(20).Value & ")"
                                Else
                                    Nolap = Nolap & ",('" & Ps_ID & "" & NamaKomputer & "','" & KodeCabang & "','" & NoTrans & "','" & kode & _
                                            "','" & nama & "'," & jumlah & ",'" & satuan & "'," & jumlah2 & ",'" & lokasi & "'," & jumlah3 & _
                                            "," & r.Cells(19).Value & "," & r.Cells(20).Value & ")"
                                End If
                                If CBoJenis.Text.ToLower = "output" Then
                                    ket = ket & "" & Ps_ID & "" & NamaKomputer & "" & r.Cells(9).Value & _
                                          "" & KodeCabang & "" & jml & "" & r.Cells(1).Text & ""
                                    ket = ket & "" & Ps_ID & "" & NamaKomputer & "" & TBoxBagus.Value + TBoxReject.Value & _
                                          "" & KodeCabang & "" & jml & "" & r.Cells(1).Text & "" & r.Cells(5).Text & ""
                                End If
                            ElseIf ubah = 1 Then
                                ' Edited rows are targeted by KodeCabang, NoTrans and the row id
                                ' taken from cell 0.
                                strSQL = "" & Ps_ID & "" & NamaKomputer & "" & kode & "" & nama & "" & jumlah & "" & satuan & _
                                         "" & jumlah2 & "" & lokasi & "" & jumlah3 & "" & r.Cells(19).Value
                                strSQL = "" & strSQL & "" & KodeCabang & "" & NoTrans & "" & idRow & ""
                                If Nolap1 = "" Then
                                    Nolap1 = strSQL
                                Else
                                    Nolap1 = Nolap1 & Chr(13) & strSQL
                                End If
                                If CBoJenis.Text.ToLower = "output" Then
                                    ' For Output, only the change in quantity is written. For
                                    ' example, cell 9 at 12 with cell 12 at 10 writes 2.
                                    ket = ket & "" & Ps_ID & "" & NamaKomputer & "" & jumlah - r.Cells(12).Value & _
                                          "" & KodeCabang & "" & jml & "" & r.Cells(1).Text & ""
                                    ' When the code or name changed, one piece is written for the
                                    ' old code and name from cells 11 and 13, and another for the
                                    ' new ones.
                                    If kode <> r.Cells(11).Text Or nama <> r.Cells(13).Text Then
                                        ket = ket & "" & Ps_ID & "" & NamaKomputer & "" & TBoxBagus.Value + TBoxReject.Value & _
                                              "" & KodeCabang & "" & jml & "" & r.Cells(11).Text & "" & r.Cells(13).Text & ""
                                        ket = ket & "" & Ps_ID & "" & NamaKomputer & "" & TBoxBagus.Value + TBoxReject.Value & _
                                              "" & KodeCabang & "" & jml & "" & kode & "" & nama & ""
                                    End If
                                End If
                            End If
                        End If
                    Next
                    If Nolap <> "" Then
                        Nolap = "" & Nolap & ""
                    End If
                    If Nolap <> "" Or Nolap1 <> "" Then
                        ' The order inside the single command is the edited-row statements first,
                        ' then the new-row list, then the Output pieces.
                        Nolap = Nolap1 & "" & Nolap & "" & ket
                        comm = New MySqlCommand(Nolap, MyConn)
                        comm.ExecuteNonQuery()
                    End If
                End If

                If Status = "Update" Then
                    For Each r As UltraGridRow In GridPH.Rows
                        ' In the Update path, each row with a positive quantity and text in cell
                        ' 10 passes both cell 9 and cell 10 to StokUpd.
                        If r.Cells(9).Value > 0 And r.Cells(10).Text <> "" Then
                            objTra.StokUpd(KodeCabang, RakLok1, r.Cells(2).Text, r.Cells(3).Text, r.Cells(4).Text, _
                                           CDec(r.Cells(9).Value), CDec(r.Cells(10).Value))
                        End If
                    Next

                    ' For a reject entry in the Update path, the good quantity goes to the second
                    ' location as a negative value. A new entry passes it as positive further
                    ' down.
                    If CboProses.Text.ToLower = "reject" And TBoxBagus.Value > 0 And RakLok2 <> "" And TBoxProduct.Text <> "" Then
                        objTra.StokUpd(KodeCabang, RakLok2, TBoxProduct.Text, TBoxColli.Text, TBoxStdu.Text, 0, -TBoxBagus.Value)
                    End If
                    Dim HasilSave As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " berhasilkan di simpan dengan SPK No. " & NoTrans & ".")
                Else
                    For Each r As UltraGridRow In GridPH.Rows
                        ' Rows with a blank unit or no positive quantity get no stock update.
                        If Not r.Cells(4).Text.Trim = "" And r.Cells(9).Value > 0 Then
                            ' Cell 10 at 0 gives one call with the negated quantity. Cell 10 at 1
                            ' gives two calls, the first passing cell 10 and the second the
                            ' negated quantity. Any other value of cell 10 gives no call.
                            If r.Cells(10).Value = 0 Then
                                objTra.StokUpd(KodeCabang, RakLok1, r.Cells(2).Text, r.Cells(3).Text, r.Cells(4).Text, _
                                               CDec(r.Cells(9).Value), CDec(-r.Cells(9).Value))

                            ElseIf r.Cells(10).Value = 1 Then
                                objTra.StokUpd(KodeCabang, RakLok1, r.Cells(2).Text, r.Cells(3).Text, r.Cells(4).Text, _
                                               CDec(r.Cells(9).Value), CDec(r.Cells(10).Value))
                                objTra.StokUpd(KodeCabang, RakLok1, r.Cells(2).Text, r.Cells(3).Text, r.Cells(4).Text, _
                                               CDec(r.Cells(9).Value), CDec(-r.Cells(9).Value))
                            End If
                        End If
                    Next
                    If DataBaru Then
                        If CboProses.Text.ToLower = "reject" And TBoxBagus.Value > 0 And RakLok2 <> "" And TBoxProduct.Text <> "" Then
                            objTra.StokUpd(KodeCabang, RakLok2, TBoxProduct.Text, TBoxColli.Text, TBoxStdu.Text, 0, TBoxBagus.Value)
                        End If
                    ElseIf decBagus <> TBoxBagus.Value Then
                        ' Unlike the new-entry case, this check has no TBoxBagus > 0 test, so a
                        ' drop to 0 still adjusts the stock.
                        If CboProses.Text.ToLower = "reject" And RakLok2 <> "" And TBoxProduct.Text <> "" Then
                            objTra.StokUpd(KodeCabang, RakLok2, TBoxProduct.Text, TBoxColli.Text, TBoxStdu.Text, 0, decBagus - TBoxBagus.Value)
                        End If
                    End If
                    Dim HasilSave As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " berhasilkan di simpan dengan SPK No. " & NoTrans & ".")
                End If

            Catch ex As Exception
                ' This method opens no transaction, so commands already executed before the error
                ' are not undone here.
                Dim hasil As DialogResult = MessageBox.Show("Tidak bisa menyimpan, Error: " & ex.Message.ToString)
            End Try
            ' The connection is closed after both success and error, and PClear then resets the
            ' form in either case.
            MyConn.Close()
            Me.Cursor = Cursors.Default
            PClear()
        Else
            ' When validation fails outside an Update, only the cursor is restored. The error
            ' marks stay and the entered data is kept.
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
