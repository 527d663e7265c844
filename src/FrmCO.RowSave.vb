' Saves one row of the order grid together with the order header to MySQL. PSavedBaris first
' checks the header controls and the chosen row. It then looks up customer, sales and address
' details in the form's DataTables and sends one batch of detail and header statements through a
' single command on a new connection. The Baru flag picks the path: a first save asks F_Generate
' for a number and inserts the detail, while a later save reuses the number in TBoxNo. After a
' successful write the row may go to PSet, the header values are copied into the Trd fields, and
' Baru is cleared so later saves of the same order update rather than insert.
Imports MySql.Data.MySqlClient

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ' State of the row save: new or existing order, the last order number, its lists, and the
    ' header values last saved.
    Dim Baru As Boolean = True
    ''' <summary>
    ''' Holds the number of the last saved order; PSavedBaris writes it after each successful save
    ''' and compares it with TBoxNo when Baru is False.
    ''' </summary>
    Dim KodeAkhirCo As String = ""
    Dim sNamaFileGambarbukti As String
    ''' <summary>
    ''' Passed with the order date to F_Generate when a new order number is needed.
    ''' </summary>
    Dim PGabungAngkaTgl As String = "FrmCO"
    Dim cons As MySqlConnection
    Dim Dt_CO2, Dt_Sales, DTCUSTADD As New DataTable
    Dim TrdTgl, TrdDel As Date
    Dim TrdCus, TrdSales, TrdPOK, TrdKet, TrdVal, TrdJns As String
    Dim TrdLama As Integer
    Dim TrdK1, TrdK2, TrdK3, TrdBayar As Decimal

    ''' <summary>
    ''' intbaris is the index of the GrdCO row being saved; header values come from the form
    ''' controls and detail values from cells 1 to 13 of that row. berhasil first marks a failed
    ''' check and is later reused to mark a successful write.
    ''' </summary>
    Sub PSavedBaris(ByVal intbaris As Integer)
        Cursor = Cursors.WaitCursor
        Dim berhasil As Boolean = 0
        ' Called first so the cell values read below include any edit still in progress in the
        ' grid.
        GrdCO.UpdateData()
        Dim strTgl As String
        Dim strTglAkhir As String
        Dim StrTglDeli As String
        Dim StrMrk As String
        Dim StrSls As String
        Dim x_Disc, x_DiscA, x_Bayar, X_DP As Decimal
        Dim XLama As Int32
        Dim DrCari As DataRow
        Dim StrVal As String
        Dim StrOK As String
        Dim noser As Integer
        ' F_Period must return exactly "01/01/1970" for the date to be accepted; any other result
        ' shows the message and leaves without saving.
        If _ClassWELTEVIKTra.F_Period(DtpTgl.Value) <> "01/01/1970" Then
            MessageBox.Show("Tanggal Permintaan Pembayaran tgl :" & DtpTgl.Value.ToString & " ada diluar PERIODE sekarang... mohon dicek lagi")
            Exit Sub
        End If
        ' The checks below only set berhasil and an error marker on the control, so every missing
        ' field is flagged at once before the save is skipped.
        If CBoSales.Text.Trim = "" Then
            Me.ErrProv.SetError(CBoSales, "Belum isi NAMA SALES")
            berhasil = 1
        End If
        If CboCus.Text.Trim = "" Then
            Me.ErrProv.SetError(CboCus, "Belum isi NAMA CUSTOMER")
            berhasil = 1
        End If
        If CEdtBayar.Value = 0 Then
            Me.ErrProv.SetError(CEdtBayar, "Belum isi JUMLAH PENGAJUAN")
            berhasil = 1
        End If
        ' This compares numbers, not strings, so 9 comes before 10.
        If Not Baru And Val(TBoxNo.Text) > Val(KodeAkhirCo) Then
            Me.ErrProv.SetError(DtpTgl, "Hanya bisa mengupdate data Tanggal paling rendah yang paling akhir bisa diupdate")
            berhasil = 1
        End If
        ' Only a row with something in cell 10 has its cell 1 text checked through FTampilProduk;
        ' a blank result stops the save.
        If GrdCO.Rows(intbaris).Cells(10).Value <> "" Then
            If FTampilProduk(GrdCO.Rows(intbaris).Cells(1).Text, "").Trim = "" Then
                MessageBox.Show("tidak ada " & GrdCO.Rows(intbaris).Cells(1).Text & "..tidak terdaftar... harap masukkan dari kode yang lain")
                Exit Sub
            End If
        End If


        If berhasil = 0 Then
            sNamaFileGambarbukti = ""
            ' Dates are written month first for the SQL text, so the 5th of March becomes 03/05
            ' followed by the year.
            strTgl = DtpTgl.Value.ToString("MM/dd/yyyy")
            StrTglDeli = DtpDel.Value.ToString("MM/dd/yyyy")
            StrMrk = ""
            StrSls = ""


            x_DiscA = CEdtDiscA.Value
            x_Disc = CEdtDisc.Value
            x_Bayar = CEdtBayar.Value
            X_DP = CEdtDP.Value
            XLama = CInt(NUDLama.Value)


            StrVal = ""
            ' The three radio buttons map to a currency code; if none is checked, StrVal stays
            ' empty and an empty Value is written.
            If RBtn1.Checked Then
                StrVal = "IDR"
            End If
            If RBtn2.Checked Then
                StrVal = "EUR"
            End If
            If RBtn3.Checked Then
                StrVal = "USD"
            End If
            ' The end date is the order date plus the NUDLama days; for example, the 28th of a
            ' 31-day month with XLama 5 gives the 2nd of the next month.
            strTglAkhir = DtpTgl.Value.AddDays(XLama).ToString("MM/dd/yyyy")
            ' The customer name comes from the first Dt_CO2 row whose trimmed code matches the
            ' combo text; with no match StrSls stays empty. The sales loop below works the same
            ' way on Dt_Sales into StrMrk.
            For Each DrCari In Dt_CO2.Rows
                If DrCari("KodeCustomer").ToString.Trim = CboCus.Text.Trim Then
                    StrSls = DrCari("NamaCustomer")
                    Exit For
                End If
            Next
            For Each DrCari In Dt_Sales.Rows
                If DrCari("KodeSales").ToString.Trim = CBoSales.Text.Trim Then
                    StrMrk = DrCari("NamaSales")
                    Exit For
                End If
            Next
            StrOK = 0
            ' Single quotes are doubled so the address text is valid inside the filter. Sorting by
            ' ID descending makes the loop take the highest matching ID. StrOK is a String, so the
            ' 0 default is stored as "0".
            For Each DrCari In DTCUSTADD.Select("TampilAddr4='" + CboAddr.Text.Trim.Replace("'", "''") + "'", "ID Desc")
                StrOK = DrCari("ID")
                Exit For
            Next
            If Not IsNumeric(StrOK) Then
                StrOK = 0
            End If
            ' Text in TBoxNo1 that does not parse as an integer leaves xSer at 0, and that value
            ' goes into Abjad3 and into the WHERE of the first-save header update.
            Dim xSer As Integer = 0
            Try
                xSer = Integer.Parse(TBoxNo1.Text)
            Catch ex As Exception

            End Try

            Dim strOlah As String = ""
            Dim strOlahD As String
            ' Cell 1 gives both the product code (Value) and its shown text (Text); cells 2, 4 to
            ' 9 and 13 supply the numbers used in the detail and header statements.
            Dim StrPrdk As String = GrdCO.Rows(intbaris).Cells(1).Value
            Dim StrNmBrg As String = GrdCO.Rows(intbaris).Cells(1).Text
            Dim xFor As Decimal = GrdCO.Rows(intbaris).Cells(2).Value
            Dim xD1 As Decimal = GrdCO.Rows(intbaris).Cells(4).Value
            Dim xD2 As Decimal = GrdCO.Rows(intbaris).Cells(5).Value
            Dim xD3 As Decimal = GrdCO.Rows(intbaris).Cells(6).Value
            Dim xKur As Decimal = GrdCO.Rows(intbaris).Cells(7).Value
            Dim xPPN As Short = GrdCO.Rows(intbaris).Cells(8).Value
            Dim xOK As Short = GrdCO.Rows(intbaris).Cells(9).Value
            Dim xID As Short = GrdCO.Rows(intbaris).Cells(13).Value


            strOlahD = ""
            ' Detail statements are built only when the row has a product code and a positive cell
            ' 2 value; otherwise strOlah stays empty and noser keeps 0.
            If Not StrPrdk.Trim = "" And xFor > 0 Then
                If Baru Then
                    ' A result of 0 from F_Generate means no number could be made, so the save
                    ' stops before any SQL runs.
                    noser = _ClassWELTEVIKTra.F_Generate(PGabungAngkaTgl, DtpTgl.Value)
                    If noser = 0 Then
                        MessageBox.Show("Tidak dapat generate kode")
                        Exit Sub
                    End If

                Else
                    noser = Integer.Parse(TBoxNo.Text)
                End If
                strOlahD = ""
                If Baru Then
                    ' Numbers are formatted with InvariantCulture so the SQL always uses a dot as
                    ' the decimal separator; 12,5 entered under a comma culture is written as
                    ' 12.5.
                    strOlahD = "INSERT INTO cordet (Kodeordet,Pcsordet,Satuanh1ordet,Disc1ordet,diskon1ordet,Ppnordet,NettoKoreksiOrdet) " & "VALUES (@NoSo,@Prdk," & xFor.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & xD1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & xD2.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & xPPN & "," & xOK & ") "
                    ' When xSer is above 1, an UPDATE of the same detail row is added after the
                    ' INSERT, separated by a semicolon so both run in one command.
                    If xSer > 1 Then
                        strOlahD = strOlahD & ";" & "UPDATE cordet SET " & "Pcsordet=@Prdk, " & "Satuanh1ordet=" & xFor.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "Disc1ordet=" & xD1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "diskon1ordet=" & xD2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "Ppnordet=" & xPPN & ", " & "NettoKoreksiOrdet=" & xOK & " " & "Where Kodeordet=@NoSo" & " AND KodeAsli='IV-1809-0004'"
                    End If
                Else
                    strOlahD = "UPDATE cordet SET " & "Pcsordet=@Prdk, " & "Satuanh1ordet=" & xFor.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "Disc1ordet=" & xD1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "diskon1ordet=" & xD2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "Ppnordet=" & xPPN & ", " & "NettoKoreksiOrdet=" & xOK & " " & "Where Kodeordet=@NoSo" & " AND KodeAsli='IV-1809-0004'"
                End If
                strOlah = strOlahD
                ' A row with a positive ID in cell 13 gets one more UPDATE added to whatever
                ' detail SQL was built above.
                If xID > 0 Then
                    strOlahD = "UPDATE cordet SET " & "Pcsordet=@Prdk, " & "Satuanh1ordet=" & xFor.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "Disc1ordet=" & xD1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "diskon1ordet=" & xD2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & "Ppnordet=" & xPPN & ", " & "NettoKoreksiOrdet=" & xOK & " " & "Where Kodeordet=@NoSo" & " AND KodeAsli='IV-1809-0004'"
                    strOlah = strOlah & ";" & strOlahD
                End If
            End If


            sNamaFileGambarbukti = ""
            Dim strx As String = ""

            strOlahD = ""
            ' The first-save header update matches the order by Kodeco and by Abjad1 equal to
            ' xSer, while the update path matches by Kodeco and the order date. Both set proses to
            ' 'BUAT_SURAT_JALAN' and Penerima to 'Pending'.
            If Baru Then
                strOlahD = "UPDATE co SET " & "Tanggal='" & strTgl & "', " & "Pelanggan=@Pelanggan, " & "kodepelanggan=@KodePelanggan, " & "kodeSales=@KodeSales, " & "Sales=@Sales, " & "KodeAddr='" & StrOK & "', " & "Tanggal2='" & StrTglDeli & "', " & "Terbilang=@Ket, " & "PO=@PO, " & "Abjad1='" & XLama & "', " & "Abjad2=@Jenis, " & "Abjad3='" & xSer & "', " & "Kurs1='" & X_DP.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Kurs2='" & x_Disc.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Kurs3='" & x_DiscA.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "proses='BUAT_SURAT_JALAN', " & "TglAkhir2='" & strTglAkhir & "', " & "NettoKoreksi='" & x_Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Value='" & StrVal & "', " & "Penerima='Pending' " & "Where Kodeco='" & noser & "' AND Abjad1='" & xSer & "'"
            Else
                strOlahD = "UPDATE co SET " & "Tanggal='" & strTgl & "', " & "Pelanggan=@Pelanggan, " & "kodepelanggan=@KodePelanggan, " & "kodeSales=@KodeSales, " & "Sales=@Sales, " & "KodeAddr='" & StrOK & "', " & "Tanggal2='" & StrTglDeli & "', " & "Terbilang=@Ket, " & "PO=@PO, " & "Abjad1='" & XLama & "', " & "Abjad2=@Jenis, " & "Abjad3='" & xSer & "', " & "Kurs1='" & X_DP.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Kurs2='" & x_Disc.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Kurs3='" & x_DiscA.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "proses='BUAT_SURAT_JALAN', " & "TglAkhir2='" & strTglAkhir & "', " & "NettoKoreksi='" & x_Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Value='" & StrVal & "', " & "Penerima='Pending' " & "Where Kodeco='" & noser & "' AND Tanggal='" & strTgl & "'"
            End If
            strx = strOlahD

            ' For xKur 1, a variant is built in strOlahD that takes Penerima from cell 9; for xKur
            ' 2, the variant also sets Nett from cell 10. Both variants match by Kodeco and
            ' Abjad1.
            If xKur = 1 Then
                strOlahD = "UPDATE co SET " & "Tanggal='" & strTgl & "', " & "Pelanggan=@Pelanggan, " & "kodepelanggan=@KodePelanggan, " & "kodeSales=@KodeSales, " & "Sales=@Sales, " & "KodeAddr='" & StrOK & "', " & "Tanggal2='" & StrTglDeli & "', " & "Terbilang=@Ket, " & "PO=@PO, " & "Abjad1='" & XLama & "', " & "Abjad2=@Jenis, " & "Abjad3='" & xSer & "', " & "Kurs1='" & X_DP.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Kurs2='" & x_Disc.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Kurs3='" & x_DiscA.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "proses='BUAT_SURAT_JALAN', " & "TglAkhir2='" & strTglAkhir & "', " & "NettoKoreksi='" & x_Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Value='" & StrVal & "', " & "Penerima=@Penerima " & "Where Kodeco='" & noser & "' AND Abjad1='" & xSer & "'"
            Else
                If xKur = 2 Then
                    strOlahD = "UPDATE co SET " & "Tanggal='" & strTgl & "', " & "Pelanggan=@Pelanggan, " & "kodepelanggan=@KodePelanggan, " & "kodeSales=@KodeSales, " & "Sales=@Sales, " & "KodeAddr='" & StrOK & "', " & "Tanggal2='" & StrTglDeli & "', " & "Terbilang=@Ket, " & "PO=@PO, " & "Abjad1='" & XLama & "', " & "Abjad2=@Jenis, " & "Abjad3='" & xSer & "', " & "Kurs1='" & X_DP.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Kurs2='" & x_Disc.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Kurs3='" & x_DiscA.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "proses='BUAT_SURAT_JALAN', " & "TglAkhir2='" & strTglAkhir & "', " & "Nett=@Nett, " & "NettoKoreksi='" & x_Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & "', " & "Value='" & StrVal & "', " & "Penerima=@Penerima " & "Where Kodeco='" & noser & "' AND Abjad1='" & xSer & "'"
                End If
            End If
            ' The batch sent is the detail SQL followed by strx, the header update chosen by Baru.
            strOlah = strOlah & ";" & strx
            If Not strOlah = "" Then
                ' A new connection is made for each save and closed after the Try, whether the
                ' command ran or failed.
                cons = _ClassWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    cons.Open()
                    sqlcom = New MySqlCommand(strOlah, cons)
                    ' @NoSo comes from TBoxNo, not from noser, so on a first save it carries
                    ' whatever number the text box shows at this point.
                    sqlcom.Parameters.AddWithValue("@NoSo", TBoxNo.Text)
                    sqlcom.Parameters.AddWithValue("@Prdk", StrPrdk)
                    sqlcom.Parameters.AddWithValue("@Pelanggan", StrSls)
                    sqlcom.Parameters.AddWithValue("@KodePelanggan", CboCus.Text.Trim)
                    sqlcom.Parameters.AddWithValue("@KodeSales", CBoSales.Text.Trim)
                    sqlcom.Parameters.AddWithValue("@Sales", StrMrk)
                    sqlcom.Parameters.AddWithValue("@Ket", TBoxKet.Text)
                    sqlcom.Parameters.AddWithValue("@PO", TBoxPO.Text)
                    sqlcom.Parameters.AddWithValue("@Jenis", CBoJenis.Text)
                    ' Prefixing with "" turns a Nothing cell into an empty string before it
                    ' becomes a parameter.
                    sqlcom.Parameters.AddWithValue("@Penerima", "" & GrdCO.Rows(intbaris).Cells(9).Value)
                    sqlcom.Parameters.AddWithValue("@Nett", "" & GrdCO.Rows(intbaris).Cells(10).Value)
                    Dim b As Integer = sqlcom.ExecuteNonQuery
                    ' berhasil is set only after ExecuteNonQuery returns. An exception shows its
                    ' message and leaves berhasil False, which skips the whole block below.
                    berhasil = 1
                Catch ex As Exception
                    MessageBox.Show("Pemberitahuan " & ex.Message)
                End Try
                cons.Close()
            End If
            If berhasil Then
                ' PSet is reached only when cell 11 has text and cell 10 is positive. The amount
                ' passed is cell 10 times cell 11, so 3 and 250000 give 750000, together with the
                ' cell 12 text and the cell 13 ID.
                If GrdCO.Rows(intbaris).Cells(11).Text.Trim <> "" And ((GrdCO.Rows(intbaris).Cells(10).Value > 0)) Then
                    ' Status BARANG_DIKIRIM in cell 9 sends the row to PSet under "cacorddpaid".
                    If GrdCO.Rows(intbaris).Cells(9).Value = "BARANG_DIKIRIM" Then
                        If GrdCO.Rows(intbaris).Cells(9).Value = "BARANG_DIKIRIM" Then
                            PSet("cacorddpaid", noser, GrdCO.Rows(intbaris).Cells(12).Text, GrdCO.Rows(intbaris).Cells(10).Value * GrdCO.Rows(intbaris).Cells(11).Value, CInt(GrdCO.Rows(intbaris).Cells(13).Value))
                        End If
                    Else
                        ' Status BARANG_BELUM_DIKIRIM also sends the row to PSet under
                        ' "cacorddpaid", both when cells 12 and 10 show different text and when
                        ' they match.
                        If GrdCO.Rows(intbaris).Cells(9).Value = "BARANG_BELUM_DIKIRIM" Then
                            If Not GrdCO.Rows(intbaris).Cells(12).Text = GrdCO.Rows(intbaris).Cells(10).Text Then
                                If GrdCO.Rows(intbaris).Cells(9).Value = "BARANG_DIKIRIM" Then
                                    PSet("cacorddtagih", noser, GrdCO.Rows(intbaris).Cells(12).Text, GrdCO.Rows(intbaris).Cells(10).Value * GrdCO.Rows(intbaris).Cells(11).Value, CInt(GrdCO.Rows(intbaris).Cells(13).Value))
                                End If
                                If GrdCO.Rows(intbaris).Cells(9).Value = "BARANG_BELUM_DIKIRIM" Then
                                    PSet("cacorddpaid", noser, GrdCO.Rows(intbaris).Cells(12).Text, GrdCO.Rows(intbaris).Cells(10).Value * GrdCO.Rows(intbaris).Cells(11).Value, CInt(GrdCO.Rows(intbaris).Cells(13).Value))
                                End If
                            ElseIf GrdCO.Rows(intbaris).Cells(9).Value = "BARANG_BELUM_DIKIRIM" Then
                                PSet("cacorddpaid", noser, GrdCO.Rows(intbaris).Cells(12).Text, GrdCO.Rows(intbaris).Cells(10).Value * GrdCO.Rows(intbaris).Cells(11).Value, CInt(GrdCO.Rows(intbaris).Cells(13).Value))
                            End If
                        End If
                    End If
                End If
                ' From here on the form is in update mode: TBoxNo and KodeAkhirCO hold noser, so
                ' the next save takes the Integer.Parse path and the Val check near the top.
                Baru = 0
                TBoxNo.Text = noser
                KodeAkhirCO = noser


                ' These values are copied only after a successful write, so the fields hold the
                ' header values sent with the last save that went through.
                TrdTgl = DtpTgl.Value
                TrdDel = DtpDel.Value
                TrdCus = StrSls
                TrdSales = StrMrk
                TrdPOK = TBoxPO.Text
                TrdKet = TBoxKet.Text
                TrdVal = StrVal
                TrdLama = CInt(NUDLama.Value)
                TrdJns = CBoJenis.Text
                TrdK1 = CEdtDP.Value
                TrdK2 = CEdtDisc.Value
                TrdK3 = CEdtDiscA.Value
                TrdBayar = CEdtBayar.Value


                GrdCO.UpdateData()
                ' Perbaiki becomes True if any DTCO row has Baru equal to '2'; the Save tool is
                ' enabled only when no such row exists.
                Dim Perbaiki As Boolean = 0
                For Each DrCari In DTCO.Select("Baru = '2'", "MulaiTgl DESC")
                    Perbaiki = 2
                    Exit For
                Next
                If Not Perbaiki Then
                    TBarMgr.Tools.Item("Save").SharedProps.Enabled = True
                End If
            End If
        End If
        ' Restores the normal cursor when the method runs to its end, whether or not the save went
        ' through.
        Cursor = Cursors.Default
    End Sub


End Class
