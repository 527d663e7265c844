Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmSPK
    Inherits Form

    ''' <summary>
    ''' Saves the work order shown on the form. Any nCmd other than "AddAfter" writes the header and
    ''' then the process, material and repeat-material grids. "AddAfter" only resets the status of
    ''' an existing document's rows and sets stock availability. Every path that reaches the
    ''' database ends by closing the connection, restoring the cursor and calling PClear.
    ''' </summary>
    Private Sub ProsesData(nCmd As String)
        Me.Cursor = Cursors.WaitCursor
        Dim xSimpan As Boolean = False
        ' Pending cell edits in each grid are committed first, so the row loops below read the
        ' values the user last typed.
        GrdProses.UpdateData()
        GrdBahan.UpdateData()
        GrdBahanUlang.UpdateData()
        Dim sNoOrd As String
        Dim cPel As String
        Dim nCO As Integer
        Dim nKode As Integer

        Dim Trn As New WELTEVIKTra
        Dim sNo As Integer
        ' The order date must fall in the current period Periode_. Otherwise the save stops here,
        ' before any field is checked or the database is touched.
        If Trn.F_Period(DtpTgl.Value) <> Periode_ Then
            MessageBox.Show("Tidak dapat Simpan/Ganti Data, Karena Sudah Beda Periode dengan Tgl: " & Me.DtpTgl.Value.ToString("dd-MM-yyyy") & " Closing Tgl: " & GSTGL)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Each failed check marks its control through ErrProv and sets xSimpan, so all problems
        ' are shown together instead of stopping at the first.
        If TBoxProduct.Text.Trim = "" Then
            ErrProv.SetError(TBoxProduct, "Isikan Nama Produk")
            xSimpan = True
        End If
        ' A blank or non-numeric CO box fails the parse, and nCO stays 0.
        nCO = 0
        Try
            nCO = Integer.Parse(TBoxCO.Text)
        Catch ex As Exception

        End Try
        ' A CO count is required only when RBtnJ1 is checked. For the other job type a zero nCO
        ' passes.
        If nCO = 0 And RBtnJ1.Checked Then
            ErrProv.SetError(TBoxCO, "Isikan Jumlah CO ")
            xSimpan = True
        End If
        If TBoxJlh.Value = 0 Then
            ErrProv.SetError(TBoxJlh, "Isikan Jumlah Order")
            xSimpan = True
        End If

        ' A new document is refused unless TBoxNo matches GSEOF.
        If NBaru = True And TBoxNo.Text.Trim <> GSEOF.Trim Then
            ErrProv.SetError(DtpTgl, "Tidak Bisa Penambahan Data Karena Ada data SPK yang Dibelakang Tgl ini")
            xSimpan = True
        End If
        ' The save goes ahead when no check failed, or when nCmd is "AddAfter", which skips the
        ' validation result altogether.
        If Not (xSimpan = True And nCmd <> "AddAfter") Then
            sSQL = ""

            ' sNoOrd holds the order date as yyyy-MM-dd and is used only when an edited date is
            ' written to Tgl.
            sNoOrd = Me.DtpTgl.Value.ToString("yyyy-MM-dd")
            cPel = ""

            ' Single quotes are doubled because DataTable.Select takes a filter expression. Only
            ' the first matching customer's second column is kept, and with no match cPel stays
            ' empty.
            Dim tblPelanggan As DataRow() = C_Pelanggan.Select("Kode='" & TboxPelanggan.Text.Replace("'", "''") & "'", "")
            For Each difRow As DataRow In tblPelanggan
                cPel = difRow(1)
                Exit For
            Next

            nKode = 0
            Dim tblCabang As DataTable = c_OutToKota

            ' The destination code comes from the first branch row whose Nama equals TBoxAlamat
            ' and whose Kota equals the customer value found above. With no match nKode stays 0.
            Dim dRow1 As DataRow() = tblCabang.Select("Nama='" & TBoxAlamat.Text.Replace("'", "''") & "' And Kota='" & cPel.Replace("'", "''") & "'", "")
            For Each difRow1 As DataRow In dRow1
                nKode = difRow1(0)
                Exit For
            Next

            ' Every material row with a code must resolve to a product name before anything is
            ' written. One unknown code aborts the whole save, and the connection has not been
            ' opened yet.
            For Each r As UltraGridRow In GrdBahan.Rows
                If r.Cells(c_kdBhn).Text <> "" Then
                    If FTampilProduk(r.Cells(c_iBhn).Text, "Nama_Produk").Trim = "" Then
                        MessageBox.Show("Kode Bahan " & r.Cells(c_kdBhn).Text & " Kodenya Belum Terdaftar ditabel, minta AdmIn untuk input Produk/Bahan ini")
                        Me.Cursor = Cursors.Default
                        Return
                    End If
                End If
            Next

            ' Jen and xPeng stay empty when neither of their radio buttons is checked, and the
            ' empty text is then stored as is.
            Dim Jen As String = ""
            If RBtnJ1.Checked = True Then Jen = "CO"
            If RBtnJ2.Checked = True Then Jen = "KEMURNIAN"


            Dim xPeng As String = ""
            If RBtn1.Checked = True Then xPeng = "PENGHIJAUAN"
            If RBtn2.Checked = True Then xPeng = "NON PENGHIJAUAN"
            Try

                ConDB.Open()


                ' A new document takes its number from F_Generate. A result of 0 means no number
                ' could be reserved, so the save stops and closes the connection it just opened.
                If NBaru = True Then
                    sNo = Trn.F_Generate(KodeSPK, WLoginReg)
                    If sNo = 0 Then
                        MessageBox.Show("Ada SimpON Yang lagi di Input, nIh. Coba lagi.., Gagal")
                        ConDB.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    ' An edited document reuses the number in TBoxNo. Non-numeric text throws,
                    ' which lands in the Catch below.
                    sNo = Integer.Parse(Me.TBoxNo.Text)
                End If
                sSQL = ""

                ' The four table updates for this KdCab and NoBukti go to the server as one
                ' semicolon-separated command.
                If nCmd = "AddAfter" Then
                    sSQL = "Update TPOrd1 Set Status='0',Nama='Entry' WHERE KdCab='" & KodeSPK & "' And NoBukti=" & sNo & ";"
                    sSQL &= "Update TPBrg Set Status='0',Nama='Entry' WHERE KdCab='" & KodeSPK & "' And NoBukti=" & sNo & ";"
                    sSQL &= "Update TPPros Set Status='0',Nama='Entry' WHERE KdCab='" & KodeSPK & "' And NoBukti=" & sNo & ";"
                    sSQL &= "Update TPBrgU Set Status='0',Nama='Entry' WHERE KdCab='" & KodeSPK & "' And NoBukti=" & sNo & ";"


                    ' In this path availability is set to the ordered quantity itself, not reduced
                    ' by it as in the insert path.
                    If RBtnJ1.Checked = True Then
                        ' cbokdAvl is matched in lower case. Any value other than the two shown
                        ' adds no availability statement.
                        Select Case cbokdAvl.ToLower
                            Case "ready stok"
                                sSQL &= "Update TPAvl Set KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',ADAAVAL=" & TBoxJlh.Value & " WHERE KdCab='" & KodeSPK & "' And NoBukti=" & nCO & " And NoRef=" & NoAvl & ";"
                            Case "stok pameran"
                                sSQL &= "Update TPPameran Set KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',JN_ADAAVAL=" & TBoxJlh.Value & " WHERE KdCab='" & KodeSPK & "' And NoBukti=" & nCO & " And No_AVL=" & NoAvl & " And NoRef=" & NoRefAvl & ";"
                        End Select
                    End If

                    CMDSQL = New MySqlCommand(sSQL, ConDB)
                    CMDSQL.ExecuteNonQuery()
                Else
                    sSQL = ""
                    Dim sSQLINS, Sda, Penganut As String
                    If NBaru = True Then
                        ' Text fields pass through MySqlHelper.EscapeString, while numeric values
                        ' and the user, PC and branch codes are concatenated directly.
                        sSQL = "INSERT INTO TPOrd1(KdUser,KdPC,KdCab,NoBukti,Tgl,Jenis,JmCO,Kirim,Produk,JmOrd,Stok,CO,Stdu,Ukuran,NoMC,Penghijauan,TujuanAkhir,KdTujuan,UJ1,UP,UP1,JP,JP1,SF,SFJ,Produk1,Cruise,Proses,Ket,Avl,No_AVL,NoRef,K_Design,K_Film,K_Pisau)"
                        sSQL &= " Values('" & Ps_User & "','" & GSKomputer & "','" & KodeSPK & "'," & sNo & ",'" & DtpTgl.Value.ToString("yyyy-MM-dd") & "','" & Jen & "'," & nCO & ",'" & DtpKirim.Value.ToString("yyyy-MM-dd") & "','" & MySqlHelper.EscapeString(TBoxProduct.Text) & "'," & TBoxJlh.Value & "," &
                                TBoxStok.Value & "," & TboxJlhCO.Value & ",'" & MySqlHelper.EscapeString(TBoxStdu.Text) & "','" & MySqlHelper.EscapeString(TBoxUkuran.Text) & "','" & MySqlHelper.EscapeString(TBoxNoMC.Text) & "','" & xPeng & "','" & MySqlHelper.EscapeString(cPel) & "'," & nKode & ",'" &
                                MySqlHelper.EscapeString(TBoxUJ1.Text) & "','" & MySqlHelper.EscapeString(TBoxUP.Text) & "','" & MySqlHelper.EscapeString(TBoxUP1.Text) & "','" & MySqlHelper.EscapeString(TBoxJP.Text) & "','" & MySqlHelper.EscapeString(TBoxJP1.Text) & "','" & MySqlHelper.EscapeString(TBoxSF.Text) & "','" & MySqlHelper.EscapeString(TBoxSFJ.Text) & "','" &
                                MySqlHelper.EscapeString(TBoxProduk1.Text) & "','" & MySqlHelper.EscapeString(TBoxCruise.Text) & "','" & MySqlHelper.EscapeString(TboxProses.Text) & "','" & MySqlHelper.EscapeString(TBoxKet.Text) & "','" & MySqlHelper.EscapeString(cbokdAvl) & "'," & NoAvl & "," & NoRefAvl & ",'" &
                                MySqlHelper.EscapeString(TBoxKDesign.Text) & "','" & MySqlHelper.EscapeString(TBoxKFilm.Text) & "','" & MySqlHelper.EscapeString(TBoxKPisau.Text) & "');"

                        ' A new CO order subtracts its quantity from the chosen stock source. For
                        ' example, ADAAVAL 100 with an order of 30 leaves 70.
                        If RBtnJ1.Checked Then
                            Select Case cbokdAvl.ToLower
                                Case "ready stok"
                                    sSQL &= "Update TPAvl Set KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',ADAAVAL=ADAAVAL-" & TBoxJlh.Value & " WHERE KdCab='" & KodeSPK & "' And NoBukti=" & nCO & " And NoRef=" & NoAvl & ";"
                                Case "stok pameran"
                                    sSQL &= "Update TPPameran Set KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',JN_ADAAVAL=JN_ADAAVAL-" & TBoxJlh.Value & " WHERE KdCab='" & KodeSPK & "' And NoBukti=" & nCO & " And No_AVL=" & NoAvl & " And NoRef=" & NoRefAvl & ";"
                            End Select
                        End If

                    Else
                        'terjadi perubahan jumlah atau bahan 

                        If DtpTgl.Value.ToString("yyyy-MM-dd") <> TglAwal.ToString("yyyy-MM-dd") Then
                            ' Each changed field is compared with the value loaded earlier. The
                            ' first change starts the SET list and later ones are appended after a
                            ' comma. If only the quantity and note changed, the list becomes
                            ' "JmOrd=50,Ket='...'".
                            If sSQL.Trim = "" Then
                                sSQL = "Tgl='" & sNoOrd & "'"
                            Else
                                sSQL = sSQL & ",Tgl='" & sNoOrd & "'"
                            End If


                        End If

                        ' cJml is the quantity as loaded, and it is also used below to work out
                        ' how much availability to adjust.
                        If TBoxJlh.Value <> cJml Then
                            If sSQL.Trim = "" Then
                                sSQL = "JmOrd=" & TBoxJlh.Value
                            Else
                                sSQL = sSQL & ",JmOrd=" & TBoxJlh.Value
                            End If

                        End If

                        If TBoxKet.Text <> cCatatan Then
                            If sSQL.Trim = "" Then
                                sSQL = "Ket='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                            Else
                                sSQL = sSQL & ",Ket='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                            End If

                        End If

                        If TBoxKDesign.Text <> kdDesign Then
                            If sSQL.Trim = "" Then
                                sSQL = "K_Design='" & MySqlHelper.EscapeString(TBoxKDesign.Text) & "'"
                            Else
                                sSQL = sSQL & ",K_Design='" & MySqlHelper.EscapeString(TBoxKDesign.Text) & "'"
                            End If

                        End If

                        If TBoxKFilm.Text <> KFilm Then
                            If sSQL.Trim = "" Then
                                sSQL = "K_Film='" & MySqlHelper.EscapeString(TBoxKFilm.Text) & "'"
                            Else
                                sSQL = sSQL & ",K_Film='" & MySqlHelper.EscapeString(TBoxKFilm.Text) & "'"
                            End If

                        End If

                        If TBoxKPisau.Text <> KPisau Then
                            If sSQL.Trim = "" Then
                                sSQL = "K_Pisau='" & MySqlHelper.EscapeString(TBoxKPisau.Text) & "'"
                            Else
                                sSQL = sSQL & ",K_Pisau='" & MySqlHelper.EscapeString(TBoxKPisau.Text) & "'"
                            End If

                        End If

                        ' TBoxProduk1 is compared with the loaded Produk and written to the Produk
                        ' column. The insert above stores TBoxProduct there and TBoxProduk1 in
                        ' Produk1.
                        If TBoxProduk1.Text <> Produk Then
                            If sSQL.Trim = "" Then
                                sSQL = "Produk='" & MySqlHelper.EscapeString(TBoxProduk1.Text) & "'"
                            Else
                                sSQL = sSQL & ",Produk='" & MySqlHelper.EscapeString(TBoxProduk1.Text) & "'"
                            End If

                        End If

                        ' An UPDATE is built only when at least one field changed. With no change
                        ' sSQL stays empty and no header statement runs.
                        If sSQL.Trim <> "" Then
                            sSQL = "KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "'," & sSQL
                            sSQL = "Update TPOrd1 Set " & sSQL & " WHERE KdCab='" & KodeSPK & "' AND NoBukti=" & sNo & ";"

                            ' Availability moves by the difference in quantity. Raising the order
                            ' from 40 to 50 subtracts 10, and lowering it from 50 to 40 subtracts
                            ' -10, which adds 10 back.
                            If RBtnJ1.Checked And TBoxJlh.Value <> cJml Then
                                Select Case cbokdAvl.ToLower
                                    Case "ready stok"
                                        sSQL &= "Update TPAvl Set KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',ADAAVAL=ADAAVAL-" & (TBoxJlh.Value - cJml) & " WHERE KdCab='" & KodeSPK & "' And NoBukti=" & nCO & " And NoRef=" & NoAvl & ";"
                                    Case "stok pameran"
                                        sSQL &= "Update TPPameran Set KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',JN_ADAAVAL=JN_ADAAVAL-" & (TBoxJlh.Value - cJml) & " WHERE KdCab='" & KodeSPK & "' And NoBukti=" & nCO & " And No_AVL=" & NoAvl & " And NoRef=" & NoRefAvl & ";"
                                End Select
                            End If
                        End If
                    End If

                    ' This runs the header insert or update together with any availability
                    ' statement appended to it.
                    If sSQL <> "" Then
                        CMDSQL = New MySqlCommand(sSQL, ConDB)
                        CMDSQL.ExecuteNonQuery()
                    End If

                    ' Penganut is never filled in this method, so it adds only an empty statement
                    ' where it is appended.
                    sSQLINS = ""
                    Sda = ""
                    Penganut = ""


                    ' Process rows with a blank code are skipped. Status 2 with a positive value
                    ' joins one multi-row REPLACE. Other rows are touched only when their opname
                    ' flag is 0: updated when the value is positive, deleted otherwise. Rows with
                    ' a nonzero opname flag that are not status 2 are left unchanged.
                    For Each r As UltraGridRow In GrdProses.Rows
                        Dim sKode As String = r.Cells(c_kdPrs).Text
                        Dim cNilai As Decimal = r.Cells(c_NilPrs).Value
                        Dim sNama As String = r.Cells(c_nmPrs).Text
                        Dim nStatus As Short = r.Cells(c_StBrg).Value
                        Dim nOpname As Short = r.Cells(c_OpBrg).Value
                        If sKode.Trim <> "" Then
                            sSQL = ""
                            If nStatus = 2 And cNilai > 0 Then
                                If sSQLINS = "" Then
                                    sSQLINS = " Values('" & Ps_User & "','" & GSKomputer & "','" & KodeSPK & "'," & sNo & ",'" & MySqlHelper.EscapeString(sKode) & "'," & cNilai & ",'" & MySqlHelper.EscapeString(sNama) & "'," & r.Cells(c_kdUkur).Value & ")"
                                Else
                                    sSQLINS = sSQLINS & ",('" & Ps_User & "','" & GSKomputer & "','" & KodeSPK & "'," & sNo & ",'" & MySqlHelper.EscapeString(sKode) & "'," & cNilai & ",'" & MySqlHelper.EscapeString(sNama) & "'," & r.Cells(c_kdUkur).Value & ")"
                                End If
                            ElseIf nOpname = 0 Then
                                If cNilai > 0 Then
                                    sSQL = "KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',NilBarang='" & cNilai & "'"
                                    sSQL = "Update TPPros Set " & sSQL & " WHERE KdCab='" & KodeSPK & "' And NoBukti=" & sNo & " And KdBarang='" & MySqlHelper.EscapeString(sKode) & "'"
                                Else
                                    sSQL = "DELETE FROM TPPros WHERE KdCab='" & KodeSPK & "' And NoBukti=" & sNo & " And KdBarang='" & MySqlHelper.EscapeString(sKode) & "'"
                                End If

                                If Sda = "" Then
                                    Sda = sSQL
                                Else
                                    Sda = Sda & ";" & sSQL
                                End If
                            End If
                        End If
                    Next
                    ' The collected value tuples become one REPLACE statement, so all new process
                    ' rows are written by a single statement.
                    If sSQLINS <> "" Then
                        sSQLINS = "REPLACE INTO TPPros(KdUser,KdPC,KdCab,NoBukti,KdBarang,NilBarang,Nama_Produk,KDUkur)" & sSQLINS & ";"

                    End If

                    If sSQLINS <> "" Or Sda <> "" Then
                        ' The updates and deletes are placed before the REPLACE in the same
                        ' command.
                        sSQLINS = Sda & ";" & sSQLINS
                        CMDSQL = New MySqlCommand(sSQLINS, ConDB)
                        CMDSQL.ExecuteNonQuery()
                    End If
                    sSQLINS = ""
                    Sda = ""

                    ' Material rows go in only with a code and a positive value. A row whose value
                    ' is 0 or less is skipped, so unlike the process grid no delete is issued for
                    ' it.
                    For Each r As UltraGridRow In GrdBahan.Rows
                        Dim sKode As String = r.Cells(c_kdBhn).Text
                        Dim cNilai As Decimal = r.Cells(c_NilBhn).Value
                        Dim sNama As String = r.Cells(c_nmBhn).Text
                        Dim nStatus As Short = r.Cells(c_StBrg).Value
                        Dim nOpname As Short = r.Cells(c_OpBrg).Value
                        If sKode.Trim <> "" And cNilai > 0 Then
                            sSQL = ""
                            If nStatus = 2 Then
                                If sSQLINS = "" Then
                                    ' Here NoBukti is written quoted as text, whereas the process
                                    ' insert writes it as a bare number.
                                    sSQLINS = " Values('" & Ps_User & "','" & GSKomputer & "','" & KodeSPK & "','" & sNo & "','" & MySqlHelper.EscapeString(sKode) & "'," & cNilai & ",'" & MySqlHelper.EscapeString(sNama) & "'," & r.Cells(c_kdUkur).Value & ")"
                                Else
                                    sSQLINS = sSQLINS & ",('" & Ps_User & "','" & GSKomputer & "','" & KodeSPK & "','" & sNo & "','" & MySqlHelper.EscapeString(sKode) & "'," & cNilai & ",'" & MySqlHelper.EscapeString(sNama) & "'," & r.Cells(c_kdUkur).Value & ")"
                                End If
                            ElseIf nOpname = 0 Then
                                sSQL = "KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',NilBarang='" & cNilai & "'"
                                ' The WHERE clause uses the code cell's Value converted to a
                                ' string, not the Text read into sKode.
                                sSQL = "Update TPBrg Set " & sSQL & " WHERE KdCab='" & KodeSPK & "' AND NoBukti=" & sNo & " And KdBarang='" & MySqlHelper.EscapeString(Convert.ToString(r.Cells(c_kdBhn).Value)) & "'"

                                If Sda = "" Then
                                    Sda = sSQL
                                Else
                                    Sda = Sda & ";" & sSQL
                                End If
                            End If
                        End If
                    Next

                    If sSQLINS <> "" Then
                        sSQLINS = "REPLACE INTO TPBrg(KdUser,KdPC,KdCab,NoBukti,KdBarang,NilBarang,Nama_Produk,KDUkur)" & sSQLINS & ";"
                    End If

                    If sSQLINS <> "" Or Sda <> "" Then
                        ' Updates run before the REPLACE, followed by the empty Penganut part.
                        sSQLINS = Sda & ";" & sSQLINS & ";" & Penganut
                        CMDSQL = New MySqlCommand(sSQLINS, ConDB)
                        CMDSQL.ExecuteNonQuery()
                    End If

                    'bahan ulangan
                    sSQLINS = ""
                    Sda = ""
                    ' The repeat-material grid follows the same rules as the material grid, and
                    ' also carries the repeat type JnUlg in both the REPLACE and the UPDATE.
                    For Each r As UltraGridRow In GrdBahanUlang.Rows
                        Dim sKode As String = r.Cells(c_kdUlg).Text
                        Dim vJnsUlg As String = r.Cells(c_JnsUlg).Text
                        Dim cNilai As Decimal = r.Cells(c_NilUlg).Value
                        Dim sNama As String = r.Cells(c_nmUlg).Text
                        Dim nStatus As Short = r.Cells(c_StBrg).Value
                        Dim nOpname As Short = r.Cells(c_OpBrg).Value
                        If sKode.Trim <> "" And cNilai > 0 Then
                            sSQL = ""
                            If nStatus = 2 Then
                                If sSQLINS = "" Then
                                    sSQLINS = " Values('" & Ps_User & "','" & GSKomputer & "','" & KodeSPK & "','" & sNo & "','" & MySqlHelper.EscapeString(sKode) & "','" & MySqlHelper.EscapeString(vJnsUlg) & "'," & cNilai & ",'" & MySqlHelper.EscapeString(sNama) & "'," & r.Cells(c_kdUkur).Value & ")"
                                Else
                                    sSQLINS = sSQLINS & ",('" & Ps_User & "','" & GSKomputer & "','" & KodeSPK & "','" & sNo & "','" & MySqlHelper.EscapeString(sKode) & "','" & MySqlHelper.EscapeString(vJnsUlg) & "'," & cNilai & ",'" & MySqlHelper.EscapeString(sNama) & "'," & r.Cells(c_kdUkur).Value & ")"
                                End If
                            ElseIf nOpname = 0 Then
                                ' An update rewrites the repeat type along with the value, so a
                                ' changed type on an existing row is saved as well.
                                sSQL = "KdUser='" & Ps_User & "',KdPC='" & GSKomputer & "',NilBarang='" & cNilai & "',JnUlg='" & MySqlHelper.EscapeString(vJnsUlg) & "'"
                                sSQL = "Update TPBrgU Set " & sSQL & " WHERE KdCab='" & KodeSPK & "' AND NoBukti=" & sNo & " And KdBarang='" & MySqlHelper.EscapeString(Convert.ToString(r.Cells(c_kdUlg).Value)) & "'"

                                If Sda = "" Then
                                    Sda = sSQL
                                Else
                                    Sda = Sda & ";" & sSQL
                                End If
                            End If
                        End If
                    Next

                    If sSQLINS <> "" Then
                        sSQLINS = "REPLACE INTO TPBrgU(KdUser,KdPC,KdCab,NoBukti,KdBarang,JnUlg,NilBarang,Nama_Produk,KDUkur)" & sSQLINS & ";"
                    End If

                    If sSQLINS <> "" Or Sda <> "" Then
                        sSQLINS = Sda & ";" & sSQLINS & ";" & Penganut
                        CMDSQL = New MySqlCommand(sSQLINS, ConDB)
                        CMDSQL.ExecuteNonQuery()
                    End If

                End If

                ' The success message differs only in its closing words between the "AddAfter"
                ' path and the normal save.
                If nCmd = "AddAfter" Then
                    MessageBox.Show(TBoxCons.Text.Trim & " Berhasil Simpan/Update" & vbCr & "SPK No: " & sNo & " , Untuk mu semua?!")
                Else
                    MessageBox.Show(TBoxCons.Text.Trim & " Berhasil Simpan/Update" & vbCr & "SPK No: " & sNo & " , Untuk mu semua terbaru?!")
                End If


            Catch ex As Exception
                ' Any exception from parsing, numbering or a command shows the message and stops
                ' further writes. Commands that already ran are not rolled back here.
                MessageBox.Show(" Simpan/Ganti Data Gagal" & ex.Message)

            End Try

            ' The connection is closed whether the try block finished or failed.
            ConDB.Close()


            Me.Cursor = Cursors.Default

            ' PClear runs after every attempt that got past validation, including a failed one.
            PClear()
        End If
    End Sub
End Class
