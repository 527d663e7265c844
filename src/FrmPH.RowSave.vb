Imports MySql.Data.MySqlClient

Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AllowEdit True means the header has not been saved yet, so a save inserts a new ph row under
    ''' a freshly generated number. After a successful save it turns False and later saves go
    ''' through the change-only update path. iNO keeps the saved number. dts and dtsTujuan are
    ''' looked up by their lokasi column for the source and destination locations.
    ''' </summary>
    Dim AllowEdit As Boolean = True, iNO As String = "", strdet As String, dts, dtsTujuan As New DataTable, AyDTHP As String = "PH"
    ''' <summary>
    ''' TglServer is read from the local clock once, when the form instance is created, and is
    ''' written as every insert and update timestamp. The i-prefixed fields are snapshots of the
    ''' last saved header, which the update path compares against to decide which columns to write.
    ''' </summary>
    Dim TglServer As String = Now.ToString("yyyy-MM-dd HH:mm:ss"), iTGL As Date, iOPT, iMSN, iJ1, iJ2, iJT, iJS, iKET, iJENIS As String, iBGS, iTGT, iRJK As Decimal, iSPK As Integer

    ''' <summary>
    ''' Saves grid row intbaris together with the form header. It runs period and field checks,
    ''' checks stock, builds one batch of semicolon-separated SQL, runs it, and only on success
    ''' adjusts stock through StokUpd and moves the form into edit state.
    ''' </summary>
    Sub PSavedBaris(ByVal intbaris As Integer)
        Me.Cursor = Cursors.WaitCursor
        ' Every Exit Sub below still passes through the Finally, so the wait cursor is always
        ' reset. There is no Catch here, so exceptions from the body reach the caller.
        Try
        Dim er As Boolean = False
        ' Commits pending cell edits to the bound data, so the cell reads below see what the user
        ' typed.
        GridPH.UpdateData()
        Dim th, Jns, Prd_Name As String
        Dim opt As New WELTEVIKTra
        Dim id As Integer
        Dim spk As Integer
        Dim stk As Decimal
        Dim str As String
        Dim cekstok As Boolean
        Dim brg, v2, v1, v4 As String
        Dim v1y, v3y, v5y, v3x As Decimal
        Dim v12x, v11x, v9x As Short
        ' A period that F_Period does not report as "open" stops the save before any validation or
        ' database work.
        If opt.F_Period(DtpTgl.Value) <> "open" Then
            Dim dr As DialogResult = MessageBox.Show("Periode transaksi masih terkunci pada tanggal " & DtpTgl.Value.ToString("dd-MMM-yyyy") & "! Transaksi tidak bisa disimpan.")
            Exit Sub
        End If
        'Validasi 
        If CBoJenis.Text.Trim = "" Then
            ErrProv.SetError(CBoJenis, "Pilih Dulu")
            ' er collects every failed check, so all empty fields get their error marks in one
            ' pass instead of stopping at the first.
            er = True
        End If
        If CboProses.Text.Trim = "" Then
            ErrProv.SetError(CboProses, "Pilih Proses")
            er = True
        End If
        If CBoLok1.Text.Trim = "" Then
            ErrProv.SetError(CBoLok1, "Pilih Lokasi Dulu")
            er = True
        End If

        ' The destination location is required only when Jenis is exactly "Packing", which is
        ' case-sensitive, and the process is "pengiriman" in any case.
        If CBoLok2.Text.Trim = "" And CBoJenis.Text = "Packing" And CboProses.Text.ToLower = "pengiriman" Then
            ErrProv.SetError(CBoLok2, "Pilih Lokasi tujuan Dulu")
            er = True
        End If

        ' For an unsaved header, the number box must still match iNO after trimming. Any other
        ' number is treated as a record not opened for editing.
        If AllowEdit And TBoxNo.Text.Trim <> iNO.Trim Then
            ErrProv.SetError(DtpTgl, "Data ini tidak sedang dalam editting, untuk mengedit klik tombol Edit")
            er = True
        End If
        If AllowEdit And TBoxNo.Text.Trim <> iNO.Trim Then
            ErrProv.SetError(DtpTgl, "Data ini tidak sedang dalam editting, untuk mengedit klik tombol Edit")
            er = True
        End If

        ' An empty cell 1 blocks the save without showing any error mark.
        If GridPH.Rows(intbaris).Cells(1).Value = "" Then er = True

        If Not er Then
            spk = 0
            Try
                ' Empty or non-numeric text leaves spk at 0, and that value is then used as the
                ' work-order key in the produksi and stok updates.
                spk = Integer.Parse(TboxSPK.Text)
            Catch ex As Exception
            End Try
            strdet = ""
            Prd_Name = ""
            ' th is the four-digit year only. It is stored in the header and is the value written
            ' to tanggal on update.
            th = DtpTgl.Value.ToString("yyyy")
            ' Takes column 0 of the first dts row whose lokasi equals the source location. With no
            ' match, Prd_Name stays "" and is still passed to F_stok and StokUpd.
            Dim snh() As DataRow = dts.Select("lokasi='" & CBoLok1.Text.Trim & "'", "lokasi")
            For ic As Integer = 0 To snh.Length - 1
                Prd_Name = snh(ic).Item(0)
                Exit For
            Next
            Dim pembuat_name As String = ""
            ' Same lookup for the destination. A non-empty pembuat_name is one of the conditions
            ' for the destination stock update after a successful save.
            Dim lok() As DataRow = dtsTujuan.Select("lokasi='" & CBoLok2.Text.Trim & "'", "lokasi")
            For ic As Integer = 0 To lok.Length - 1
                pembuat_name = lok(ic).Item(0)
                Exit For
            Next
            ' Numeric editors are forced to 0 because their values are concatenated into the SQL
            ' as bare numbers.
            If Not IsNumeric(TBoxTotal.Value) Then TBoxTotal.Value = 0
            If Not IsNumeric(TBoxBagus.Value) Then TBoxBagus.Value = 0
            If Not IsNumeric(TBoxReject.Value) Then TBoxReject.Value = 0
            Jns = CBoJenis.Text
            ' FTampilProduk returns "" both when no row matches and when its query fails, and
            ' either case aborts the save here.
            If FTampilProduk(GridPH.Rows(intbaris).Cells(5).Text, "id").Trim = "" Then
                Dim dr As DialogResult = MessageBox.Show("Data Produk belum dikenali, Untuk item " & GridPH.Rows(intbaris).Cells(5).Text & ", tidak bisa proses dilanjutkan!")
                Exit Sub
            End If

            ' Cell 0 is the row status. 2 takes the edit checks, and any other value takes the
            ' full-quantity check below. Cells 11, 12 and 9 hold the values the row was loaded
            ' with, for comparison with cells 2, 3 and 8.
            If GridPH.Rows(intbaris).Cells(0).Value = 2 Then 'Update
                If GridPH.Rows(intbaris).Cells(0).Value = 2 Then
                    If GridPH.Rows(intbaris).Cells(2).Text <> GridPH.Rows(intbaris).Cells(11).Text Or GridPH.Rows(intbaris).Cells(3).Text <> GridPH.Rows(intbaris).Cells(12).Text Or GridPH.Rows(intbaris).Cells(8).Value <> GridPH.Rows(intbaris).Cells(9).Value Then
                        ' Stock is fetched only when the unit fields or the quantity differ from
                        ' what was loaded.
                        stk = opt.F_stok(GridPH.Rows(intbaris).Cells(2).Text, GridPH.Rows(intbaris).Cells(3).Text, GridPH.Rows(intbaris).Cells(7).Text, Prd_Name, GridPH.Rows(intbaris).Cells(10).Value)
                        If GridPH.Rows(intbaris).Cells(8).Value > stk Then
                            If GridPH.Rows(intbaris).Cells(2).Text <> GridPH.Rows(intbaris).Cells(11).Text Or GridPH.Rows(intbaris).Cells(8).Value <> GridPH.Rows(intbaris).Cells(9).Value Then
                                Dim dr As DialogResult = MessageBox.Show("Tidak dapat menyimpan Transaksi produksi ini, Item :" & GridPH.Rows(intbaris).Cells(5).Text.Trim & " jumlahnya melebihi batas stock yang tersedia : " & Format(stk, "#,##0"))
                                Exit Sub
                            End If
                            If GridPH.Rows(intbaris).Cells(3).Text <> GridPH.Rows(intbaris).Cells(12).Text Then
                                Dim dr As DialogResult = MessageBox.Show("Tidak dapat menyimpan Transaksi produksi ini, Item : " & GridPH.Rows(intbaris).Cells(5).Text.Trim & " jumlahnya melebihi batas stock yang tersedia : " & Format(stk, "#,##0"))
                                Exit Sub
                            End If
                        End If
                    End If
                    ' For an edited row, only the increase has to fit the available stock.
                    ' Example: loaded 10, now 15, stk 4 gives 5 > 4, so the save is refused and
                    ' the message shows 10 + 4 = 14 as the remainder.
                    If GridPH.Rows(intbaris).Cells(8).Value > GridPH.Rows(intbaris).Cells(9).Value Then
                        stk = opt.F_stok(GridPH.Rows(intbaris).Cells(2).Text, GridPH.Rows(intbaris).Cells(3).Text, GridPH.Rows(intbaris).Cells(7).Text, Prd_Name, GridPH.Rows(intbaris).Cells(10).Value)
                        If GridPH.Rows(intbaris).Cells(8).Value - GridPH.Rows(intbaris).Cells(9).Value > stk Then
                            MessageBox.Show("Tidak dapat menyimpan Transaksi produksi ini, Item :" & GridPH.Rows(intbaris).Cells(5).Text.Trim & " Pengeluaran melampaui Total Stok yang tersedia, sisa : " & Format(GridPH.Rows(intbaris).Cells(9).Value + stk, "#,##0"))
                            Exit Sub
                        End If
                    End If
                End If
            Else
                ' A row that was not loaded for editing must have its whole quantity in cell 8
                ' covered by stock.
                stk = opt.F_stok(GridPH.Rows(intbaris).Cells(2).Text, GridPH.Rows(intbaris).Cells(3).Text, GridPH.Rows(intbaris).Cells(7).Text, Prd_Name, GridPH.Rows(intbaris).Cells(10).Value)
                If GridPH.Rows(intbaris).Cells(8).Value > stk Then
                    Dim dr As DialogResult = MessageBox.Show("Tidak dapat menyimpan Transaksi produksi ini, Item :" & GridPH.Rows(intbaris).Cells(5).Text.Trim & " Pengeluaran melampaui Total Stok yang tersedia, sisa : " & Format(stk, "#,##0"))
                    Exit Sub
                End If
            End If
            str = ""

            ' Copies the row cells into locals before building SQL. Cells 19 and 20 are the insert
            ' and update flags, and cell 17 is the urut key used to address an existing detail
            ' row.
            brg = GridPH.Rows(intbaris).Cells(7).Text
            v1 = GridPH.Rows(intbaris).Cells(8).Text
            v1y = GridPH.Rows(intbaris).Cells(10).Value
            v3y = GridPH.Rows(intbaris).Cells(9).Value
            v2 = GridPH.Rows(intbaris).Cells(3).Text
            v4 = GridPH.Rows(intbaris).Cells(4).Text
            v11x = GridPH.Rows(intbaris).Cells(19).Value
            v12x = GridPH.Rows(intbaris).Cells(20).Value
            v9x = GridPH.Rows(intbaris).Cells(17).Value
            v5y = GridPH.Rows(intbaris).Cells(13).Value
            v3x = GridPH.Rows(intbaris).Cells(11).Value

            ' Without an item code, a positive cell 10 quantity, colli and stdunit, no SQL is
            ' built. str stays "", nothing is written, and the row keeps its status.
            If brg.Trim <> "" And v1y > 0 And v1y > 0 And v2.Trim <> "" And v4.Trim <> "" Then
                If AllowEdit Then
                    ' F_Generate returning 0 is treated as failure, so no insert is attempted.
                    id = opt.F_Generate(KodeCabang, AyDTHP)
                    If id = 0 Then
                        Dim dr As DialogResult
                        dr = MessageBox.Show("Tidak bisa Generate ID Baru!")
                        Exit Sub
                    End If
                Else
                    ' In edit mode the existing number is reused. Non-numeric text makes
                    ' Integer.Parse throw out of this method.
                    id = Integer.Parse(TBoxNo.Text)
                End If
                strdet = ""
                If AllowEdit Then
                    strdet = "insert into ph"
                    ' The insert has no column list, so the value order must follow the ph table's
                    ' column order. Text fields go through MySqlHelper.EscapeString, while the
                    ' numeric editor values are appended as they are.
                    strdet = strdet & " values('" & Ps_User & "','" & TglServer & "','" & KodeCabang & "'," & id & ",'" & th & "','" & MySqlHelper.EscapeString(Jns) & "'," & spk & ",'" & MySqlHelper.EscapeString(CboProses.Text) & "','" & MySqlHelper.EscapeString(Prd_Name) & "','" & MySqlHelper.EscapeString(pembuat_name) & "','" & MySqlHelper.EscapeString(CBoMesin.Text) & "','" & MySqlHelper.EscapeString(CBoOperator.Text) & "','" & MySqlHelper.EscapeString(TBoxProduct.Text) & "','" & MySqlHelper.EscapeString(TBoxColli.Text) & "'," & TBoxTotal.Value & "," & TBoxBagus.Value & "," & TBoxReject.Value & ",'" & MySqlHelper.EscapeString(TBoxStdu.Text) & "','" & MySqlHelper.EscapeString(TboxJ1.Text) & "','" & MySqlHelper.EscapeString(TboxJ2.Text) & "','" & MySqlHelper.EscapeString(TboxJT.Text) & "','" & MySqlHelper.EscapeString(TboxJS.Text) & "','" & MySqlHelper.EscapeString(TBoxKet.Text) & "');"
                    If CBoJenis.Text.ToLower = "produksi" Then
                        ' For produksi, the good and reject counts are added to the work order's
                        ' row for the selected process, in the same batch as the header insert.
                        strdet = strdet & "update produksi set userupdate='" & Ps_User & "',tglupdate='" & TglServer & "',qty=qty+" & TBoxBagus.Value & ",reject=reject+" & TBoxReject.Value & " where cabang='" & KodeCabang & "' and nomor=" & spk & " and proses='" & MySqlHelper.EscapeString(CboProses.Text) & "';"
                    End If
                Else
                    ' In edit mode, strdet collects a SET clause only for header fields that
                    ' differ from their snapshots. Only the year is compared for the date. Total,
                    ' good and reject quantities are not part of this list.
                    If DtpTgl.Value.ToString("yyyy") <> iTGL.ToString("yyyy") Then
                        If strdet.Trim = "" Then
                            strdet = "tanggal='" & th & "'"
                        Else
                            strdet = strdet & ",tanggal='" & th & "'"
                        End If
                    End If
                    If CBoOperator.Text <> iOPT Then
                        If strdet.Trim = "" Then
                            strdet = "operator='" & MySqlHelper.EscapeString(CBoOperator.Text) & "'"
                        Else
                            strdet = strdet & ",operator='" & MySqlHelper.EscapeString(CBoOperator.Text) & "'"
                        End If
                    End If
                    If CBoMesin.Text <> iMSN Then
                        If strdet.Trim = "" Then
                            strdet = "mesin='" & MySqlHelper.EscapeString(CBoMesin.Text) & "'"
                        Else
                            strdet = strdet & ",mesin='" & MySqlHelper.EscapeString(CBoMesin.Text) & "'"
                        End If
                    End If
                    If TboxJ1.Text <> iJ1 Then
                        If strdet.Trim = "" Then
                            strdet = "j1='" & MySqlHelper.EscapeString(TboxJ1.Text) & "'"
                        Else
                            strdet = strdet & ",j1='" & MySqlHelper.EscapeString(TboxJ1.Text) & "'"
                        End If
                    End If
                    If TboxJ2.Text <> iJ2 Then
                        If strdet.Trim = "" Then
                            strdet = "j2='" & MySqlHelper.EscapeString(TboxJ2.Text) & "'"
                        Else
                            strdet = strdet & ",j2='" & MySqlHelper.EscapeString(TboxJ2.Text) & "'"
                        End If
                    End If
                    If TboxJT.Text <> iJT Then
                        If strdet.Trim = "" Then
                            strdet = "jt='" & MySqlHelper.EscapeString(TboxJT.Text) & "'"
                        Else
                            strdet = strdet & ",jt='" & MySqlHelper.EscapeString(TboxJT.Text) & "'"
                        End If
                    End If
                    If TboxJS.Text <> iJS Then
                        If strdet.Trim = "" Then
                            strdet = "js='" & MySqlHelper.EscapeString(TboxJS.Text) & "'"
                        Else
                            strdet = strdet & ",js='" & MySqlHelper.EscapeString(TboxJS.Text) & "'"
                        End If
                    End If
                    If TBoxKet.Text <> iKET Then
                        If strdet.Trim = "" Then
                            strdet = "keterangan='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                        Else
                            strdet = strdet & ",keterangan='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                        End If
                    End If
                    ' If nothing changed, no header update is emitted. Example: only the operator
                    ' changed gives update ph set userupdate=..,tglupdate=..,operator='X' where
                    ' cabang=.. and nomor=id.
                    If strdet.Trim <> "" Then
                        strdet = "userupdate='" & Ps_User & "',tglupdate='" & TglServer & "'," & strdet
                        strdet = "update ph set " & strdet & " where cabang='" & KodeCabang & "' and nomor=" & id & ";"
                    End If
                End If
                ' str now holds the header statement, which may be empty in edit mode. strdet is
                ' then reused for the detail statement.
                str = strdet
                strdet = ""

                ' Cell 19 = 1 inserts a new detail row, otherwise cell 20 = 1 updates the row with
                ' urut cell 17. With neither flag set, only the header statement is sent.
                If v11x = 1 Then
                    strdet = "insert into phdetail"
                    strdet = strdet & " values('" & Ps_User & "','" & TglServer & "','" & KodeCabang & "','" & id & "','" & MySqlHelper.EscapeString(brg) & "','" & MySqlHelper.EscapeString(v1) & "'," & v1y & ",'" & MySqlHelper.EscapeString(v2) & "'," & v3y & ",'" & MySqlHelper.EscapeString(v4) & "'," & v5y & "," & GridPH.Rows(intbaris).Cells(17).Value & "," & GridPH.Rows(intbaris).Cells(18).Value & ");"
                    str &= strdet
                    If CBoJenis.Text.ToLower = "produksi" Then
                        ' For produksi, material stock for the work order drops by the cell 10
                        ' quantity, and the finished-goods row keyed by code and name rises by
                        ' good plus reject.
                        str = str & "update stok set userupdate='" & Ps_User & "',tglupdate='" & TglServer & "',stok=stok-" & GridPH.Rows(intbaris).Cells(10).Value & " where cabang='" & KodeCabang & "' and nomor=" & spk & " and kode='" & MySqlHelper.EscapeString(GridPH.Rows(intbaris).Cells(7).Text) & "';"
                        str = str & "update stokjadi set userupdate='" & Ps_User & "',tglupdate='" & TglServer & "',qty=qty+" & (TBoxBagus.Value + TBoxReject.Value) & " where cabang='" & KodeCabang & "' and nomor=" & spk & " and kode='" & MySqlHelper.EscapeString(GridPH.Rows(intbaris).Cells(7).Text) & "' and nama='" & MySqlHelper.EscapeString(GridPH.Rows(intbaris).Cells(8).Text) & "';"
                    End If
                ElseIf v12x = 1 Then
                    ' Rewrites every detail column for the row addressed by cabang, nomor and
                    ' urut, including urutan from cell 18.
                    strdet = "userupdate='" & Ps_User & "',tgl_update='" & TglServer & "',kode='" & MySqlHelper.EscapeString(brg) & "',nama='" & MySqlHelper.EscapeString(v1) & "',qty=" & v1y & ",colli='" & MySqlHelper.EscapeString(v2) & "',konversi=" & v3y & ",stdunit='" & MySqlHelper.EscapeString(v4) & "',harga=" & v5y & ",urutan=" & GridPH.Rows(intbaris).Cells(18).Value
                    strdet = "update phdetail set " & strdet & " where cabang='" & KodeCabang & "' and nomor=" & id & " and urut=" & v9x & ";"
                    ' Joined with a space when a header update precedes it. Each statement already
                    ' ends in a semicolon, so the batch stays valid.
                    If str = "" Then
                        str = strdet
                    Else
                        str = str & " " & strdet
                    End If
                    If CBoJenis.Text.ToLower = "produksi" Then
                        ' Only the difference between cell 10 and cell 16 is taken from stock.
                        ' Example: 12 against 10 subtracts 2.
                        str = str & "update stok set userupdate='" & Ps_User & "',tglupdate='" & TglServer & "',stok=stok-" & (v1y - GridPH.Rows(intbaris).Cells(16).Value) & " where cabang='" & KodeCabang & "' and nomor=" & spk & " and kode='" & MySqlHelper.EscapeString(GridPH.Rows(intbaris).Cells(7).Text) & "';"
                        ' When the code or name changed from the loaded values in cells 14 and 15,
                        ' the good plus reject quantity is moved from the old finished-goods row
                        ' to the new one.
                        If brg <> GridPH.Rows(intbaris).Cells(14).Text Or v1 <> GridPH.Rows(intbaris).Cells(15).Text Then
                            str = str & "update stokjadi set userupdate='" & Ps_User & "',tglupdate='" & TglServer & "',qty=qty-" & (TBoxBagus.Value + TBoxReject.Value) & " where cabang='" & KodeCabang & "' and nomor=" & spk & " and kode='" & MySqlHelper.EscapeString(GridPH.Rows(intbaris).Cells(14).Text) & "' and nama='" & MySqlHelper.EscapeString(GridPH.Rows(intbaris).Cells(15).Text) & "';"
                            str = str & "update stokjadi set userupdate='" & Ps_User & "',tglupdate='" & TglServer & "',qty=qty+" & (TBoxBagus.Value + TBoxReject.Value) & " where cabang='" & KodeCabang & "' and nomor=" & spk & " and kode='" & MySqlHelper.EscapeString(brg) & "' and nama='" & MySqlHelper.EscapeString(v1) & "';"
                        End If
                    End If
                End If
            End If

            ' The whole batch runs as one ExecuteNonQuery. cekstok becomes True only if it
            ' completes without throwing. On error only a message is shown, and stock and form
            ' state stay as they were.
            If str <> "" Then
                Con = Koneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    Con.Open()
                    CMD = New MySqlCommand(str, Con)
                    CMD.ExecuteNonQuery()
                    cekstok = True
                Catch ex As Exception
                    MessageBox.Show("Save data error : " & ex.Message)
                End Try
                Con.Close()
            End If
            ' In-memory stock follows the database write. Status 1 subtracts cell 8 from the
            ' current unit and code. Status 2 first returns the loaded quantity, cell 9, to the
            ' loaded unit and code, then subtracts the new quantity, so 10 loaded and 15 new nets
            ' -5.
            If cekstok Then
                If GridPH.Rows(intbaris).Cells(0).Value = 1 Then
                    opt.StokUpd(KodeCabang, Prd_Name, GridPH.Rows(intbaris).Cells(2).Text, GridPH.Rows(intbaris).Cells(3).Text, GridPH.Rows(intbaris).Cells(7).Text, GridPH.Rows(intbaris).Cells(8).Value, -GridPH.Rows(intbaris).Cells(8).Value)
                ElseIf GridPH.Rows(intbaris).Cells(0).Value = 2 Then
                    opt.StokUpd(KodeCabang, Prd_Name, GridPH.Rows(intbaris).Cells(11).Text, GridPH.Rows(intbaris).Cells(12).Text, GridPH.Rows(intbaris).Cells(14).Text, GridPH.Rows(intbaris).Cells(9).Value, GridPH.Rows(intbaris).Cells(9).Value)
                    opt.StokUpd(KodeCabang, Prd_Name, GridPH.Rows(intbaris).Cells(2).Text, GridPH.Rows(intbaris).Cells(3).Text, GridPH.Rows(intbaris).Cells(7).Text, GridPH.Rows(intbaris).Cells(8).Value, -GridPH.Rows(intbaris).Cells(8).Value)
                End If
                ' Deliveries add good quantity to the destination location. A first save adds all
                ' of it, and an edit adds only the change from the snapshot, for example 20 to 25
                ' adds 5.
                If AllowEdit Then
                    If CboProses.Text.ToLower = "pengiriman" And TBoxBagus.Value > 0 And pembuat_name <> "" And TBoxProduct.Text <> "" Then
                        opt.StokUpd(KodeCabang, pembuat_name, TBoxProduct.Text, TBoxColli.Text, TBoxStdu.Text, 0, TBoxBagus.Value)
                    End If
                Else
                    If iBGS <> TBoxBagus.Value Then
                        If CboProses.Text.ToLower = "pengiriman" And pembuat_name <> "" And TBoxProduct.Text <> "" Then
                            opt.StokUpd(KodeCabang, pembuat_name, TBoxProduct.Text, TBoxColli.Text, TBoxStdu.Text, 0, TBoxBagus.Value - iBGS)
                        End If
                    End If
                End If

                ' After a successful save the form switches to edit mode. The snapshots take the
                ' saved values so the next save compares against them, and the fields that drive
                ' stock movements are locked.
                AllowEdit = False
                TBoxNo.Text = id
                iNO = CStr(id)
                iTGL = DtpTgl.Value
                iJENIS = CBoJenis.Text
                iSPK = spk
                iKET = TBoxKet.Text
                iMSN = CBoMesin.Text
                iOPT = CBoOperator.Text
                iJENIS = CBoJenis.Text
                iTGT = TBoxTotal.Value
                iBGS = TBoxBagus.Value
                iRJK = TBoxReject.Value
                iJ1 = TboxJ1.Text
                iJ2 = TboxJ2.Text
                iJT = TboxJT.Text
                iJS = TboxJS.Text
                CBoJenis.Enabled = False
                CboProses.Enabled = False
                CBoLok1.Enabled = False
                CBoLok2.Enabled = False
                TboxSPK.Enabled = False
                TBoxTotal.Enabled = False
                TBoxBagus.Enabled = False
                TBoxReject.Enabled = False
                ' Status 0 and a cleared insert flag stop this row from being inserted again.
                ' Writing each cell's text back as its value normalises the row before the grid
                ' commits it.
                GridPH.Rows(intbaris).Cells(0).Value = 0
                GridPH.Rows(intbaris).Cells(19).Value = 0
                GridPH.Rows(intbaris).Cells(2).Value = GridPH.Rows(intbaris).Cells(2).Text
                GridPH.Rows(intbaris).Cells(3).Value = GridPH.Rows(intbaris).Cells(3).Text
                GridPH.Rows(intbaris).Cells(4).Value = GridPH.Rows(intbaris).Cells(4).Value
                GridPH.Rows(intbaris).Cells(5).Value = GridPH.Rows(intbaris).Cells(5).Value
                GridPH.Rows(intbaris).Cells(6).Value = GridPH.Rows(intbaris).Cells(6).Text
                GridPH.Rows(intbaris).Cells(7).Value = GridPH.Rows(intbaris).Cells(7).Text
                GridPH.Rows(intbaris).Cells(8).Value = GridPH.Rows(intbaris).Cells(8).Text
                GridPH.UpdateData()
                Dim cari As Boolean = False
                ' Tool 0 is disabled only when no row in DTPH has status '0'.
                For Each regl As DataRow In DTPH.Select("status='0'", "nomor")
                    cari = True
                    Exit For
                Next
                If Not cari Then TBarMgr.Tools(0).SharedProps.Enabled = False
            End If
            ' This reset covers only the validated path. The Finally below covers every exit.
            Me.Cursor = Cursors.Default
        End If
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
