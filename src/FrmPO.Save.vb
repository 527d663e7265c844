' Saves a purchase order from this form to MySQL, either as a new order, as an update of an order
' loaded earlier, or as a revision copy. A save first checks the period, the required fields and
' the grid rows, then resolves supplier and location names to codes. Header fields the save writes
' are compared against the Old* fields captured at load, and grid rows are written according to
' flag cells in each row. The shared connection is opened for one save and closed again, and the
' form is cleared afterwards.
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    ' The save's statement text, command and connection; the new-order flag, the number kept and
    ' the F_Generate argument; and the values of the order as loaded (compared to find changes).
    Dim TeksSql As String = ""
    Dim KmdSql As MySqlCommand
    ''' <summary>
    ''' One connection object is built with the form and reused by every save, so each save must
    ''' open it and leave it closed again.
    ''' </summary>
    Dim KoneksiDb As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    Dim Baru As Boolean = True
    Dim OldNo As String = "", c51eff789f50d2bf9ca9657579d1fbe95 As String = ""
    Dim OldTgl, OldTglDel As Date
    Dim OldSup, OldSPK, OldAddr, OldKet, OldPayBy, OldJenis As String
    Dim OldTempo As Integer
    Dim OldDisc, OldDiscA, OldBayar As Decimal
    ' The warehouse of the order (the session holds company and branch only).
    Dim KG As String = ""

    ''' <summary>
    ''' mode "Revisi" copies the stored order into history tables; any other value inserts or
    ''' updates header and detail rows. Validation messages go to ErrProv, and the cursor stays a
    ''' wait cursor until every exit path resets it.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal mode As String)

        Cursor = Cursors.WaitCursor
        Dim adaError As Boolean = False
        GrdPO.UpdateData()
        Dim cc As New WELTEVIKTra

        ' The order date must fall in the active period Periode_, as mapped by F_Period. A
        ' mismatch stops the save before any field checks run.
        If Not cc.F_Period(DtpTgl.Value) = Periode_ Then
            MessageBox.Show("Periode transaksi berbeda, periode yang aktif pada prosedur ini adalah periode " & Periode_ & " sedangkan periode " & CDate(DtpTgl.Value).ToString("MMM yyyy") & " dipilih pada saat penginputan data.")
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' The double negative reduces to "address text is blank after trimming".
        If Not CBoAddr.Text.Trim <> "" Then
            ErrProv.SetError(CBoAddr, "Tentukan kepada siapa barang ditujukan")
            adaError = True
        End If
        If Not CBoSup.Text.Trim <> "" Then
            ErrProv.SetError(CBoSup, "Tentukan Supplier")
            adaError = True
        End If
        ' A payable total of exactly zero is treated as not filled in.
        If CEdtBayar.Value = 0 Then
            ErrProv.SetError(CEdtBayar, "TOTAL yang akan dibayarkan belum diisi")
            adaError = True
        End If
        ' When Baru is not set, the number in TBoxNo must still equal
        ' the stored OldNo. If it differs, the date control is
        ' flagged.
        If Not Baru And TBoxNo.Text.Trim <> OldNo.Trim Then
            ErrProv.SetError(DtpTgl, "Cek tgl transaksi")
            adaError = True
        End If
        ' Detail checks apply only outside revision mode, where no detail rows are written.
        If Not mode = "Revisi" Then
            If DTPO.Rows.Count <= 0 Then
                MessageBox.Show("Data detail produk tidak ada")
                adaError = True
            Else
                Dim kosong As Boolean = True
                ' One grid row with a non-empty product code is enough to pass this check.
                For i As Integer = 0 To GrdPO.Rows.Count - 1
                    If GrdPO.Rows(i).Cells(0).Value <> "" Then
                        kosong = False
                        Exit For
                    End If

                Next

                If kosong Then
                    MessageBox.Show("Data detail produk tidak ada")
                    adaError = True
                End If


            End If
        End If

        ' Errors block the save only outside revision mode. For example, with adaError True and
        ' mode "Revisi", the inner And is False, so Not makes it True and the revision proceeds.
        If Not (adaError And mode <> "Revisi") Then 'jika tidak ada error aka siap disimpan
            ' TeksSql is reused as the text of every statement below, so
            ' it is emptied before each use.
            TeksSql = ""
            ' Dates go to the database as yyyy-MM-dd text, so the time part of the pickers is
            ' dropped.
            Dim tglPO As String = DtpTgl.Value.ToString("yyyy-MM-dd")
            Dim tglDel As String = DtpDel.Value.ToString("yyyy-MM-dd")
            Dim tglTempo As String = DtpTgl.Value.ToString("yyyy-MM-dd")
            Dim payBy As String = ""
            Dim kdSup As String = ""
            Dim kdLokasi As String = ""
            Dim disc As Decimal = CEdtDisc.Value
            Dim discA As Decimal = CEdtDiscA.Value
            Dim bayar As Decimal = CEdtBayar.Value
            Dim lama As Integer = 0
            lama = Convert.ToInt32(NUDLama.Value)
            ' The due date is the order date plus lama days; 30 gives a due date 30 days after the
            ' order date, while 0 leaves it equal to the order date.
            If lama > 0 Then 'hitung ulang tanggal jatuh tempo
                tglTempo = DtpTgl.Value.AddDays(lama).ToString("yyyy-MM-dd")
            End If
            ' If no option is checked, payBy stays empty. If more than one were checked, the last
            ' one wins.
            If RBtn1.Checked Then payBy = "Tunai"
            If RBtn2.Checked Then payBy = "Transfer"
            If RBtn3.Checked Then payBy = "Skontro"
            ' Supplier rows are matched by name in column 1 to get the code in column 0. With no
            ' match, kdSup stays empty and that empty code is what gets written.
            For Each baris As DataRow In TblSup.Rows
                If baris(1).ToString.Trim = CBoSup.Text.Trim Then
                    kdSup = CStr(baris(0))
                    Exit For
                End If
            Next
            ' Single quotes in the location name are doubled so the name can sit inside the
            ' DataTable filter literal. Only the first matching row's code is used, and with no
            ' match kdLokasi stays empty.
            Dim barisLokasi() As DataRow = TblAddr.Select("lokasi_nm='" & CBoAddr.Text.Trim.Replace("'", "''") & "'", "lokasi_nm")
            Dim idx As Integer = 0
            While idx < barisLokasi.Length
                Dim lokasi As DataRow = barisLokasi(idx)

                kdLokasi = CStr(lokasi(0))
                Exit While
            End While

            ' Each filled product code must resolve through FTampilProduk. The first unknown code
            ' aborts the save before the connection is opened, so nothing is written.
            For Each baris As UltraGridRow In GrdPO.Rows
                If baris.Cells(0).Value <> "" Then
                    If FTampilProduk(baris.Cells(0).Text.Trim, "").Trim = "" Then
                        MessageBox.Show("Produk dengan kode " & baris.Cells(0).Text & " tidak terdaftar, lakukan pengecekan kode produk pada isi outlet")
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            Next

            Try
                ' Everything from here to the end of the writes is inside Try, so a failed open, a
                ' bad number or any SQL error ends in the Catch message.
                KoneksiDb.Open()

                Dim [noT] As Integer
                ' With Baru set, a new number comes from F_Generate,
                ' and 0 means no sequence is set up. Otherwise TBoxNo must parse as an integer. If
                ' it does not, the exception is caught below.
                If Baru Then
                    ' A returned 0 means no number sequence is defined. The connection is closed
                    ' here because this exit skips the Close after the Try.
                    [noT] = cc.F_Generate(Ps_comID, c51eff789f50d2bf9ca9657579d1fbe95)
                    If [noT] = 0 Then
                        MessageBox.Show("Tentukan nomor urut pada prosedur")
                        KoneksiDb.Close()
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    [noT] = Integer.Parse(TBoxNo.Text)
                End If
                TeksSql = ""
                If mode = "Revisi" Then
                    ' In revision mode the current header and detail rows of this order are copied
                    ' as they stand into po_h and po_order_h. The form's edited values are not
                    ' written in this branch.
                    TeksSql = "insert into po_h select * from po where comp_cd=@kc and po_no=@no"
                    KmdSql = New MySql.Data.MySqlClient.MySqlCommand(TeksSql, KoneksiDb)
                    KmdSql.Parameters.AddWithValue("@kc", Ps_comID)
                    KmdSql.Parameters.AddWithValue("@no", [noT].ToString())
                    Dim jmlHeader As Integer = KmdSql.ExecuteNonQuery

                    TeksSql = "insert into po_order_h select * from po_order where comp_cd=@kc and po_no=@no"
                    KmdSql = New MySql.Data.MySqlClient.MySqlCommand(TeksSql, KoneksiDb)
                    KmdSql.Parameters.AddWithValue("@kc", Ps_comID)
                    KmdSql.Parameters.AddWithValue("@no", [noT].ToString())
                    Dim jmlDetailLama As Integer = KmdSql.ExecuteNonQuery
                Else
                    TeksSql = ""
                    ' The command text is filled in later. The four key parameters are shared by
                    ' the insert and by the update text built below.
                    KmdSql = New MySql.Data.MySqlClient.MySqlCommand("", KoneksiDb)
                    KmdSql.Parameters.AddWithValue("@ks", KodeCabang)
                    KmdSql.Parameters.AddWithValue("@kg", KG)
                    KmdSql.Parameters.AddWithValue("@kc", Ps_comID)
                    KmdSql.Parameters.AddWithValue("@no", [noT].ToString())
                    If Baru Then
                        ' A new order writes every header column in one insert.
                        TeksSql = "insert into po(cab_cd,gdg_cd,comp_cd,po_no,po_dt,ref_lpb,sup_kd,po_to_lokasi,po_ket,po_del_dt,po_tempo_dt,po_pay_by,jns_trn,po_tempo,po_disc,po_disc_amount,po_pay_total) values"
                        TeksSql = TeksSql & "(@ks,@kg,@kc,@no,@tgl,@ref,@sup,@lokasi,@ket,@del,@tempo,@payby,@jns,@lama,@disc,@disca,@bayar)"
                        KmdSql.Parameters.AddWithValue("@tgl", tglPO)
                        KmdSql.Parameters.AddWithValue("@ref", TBoxSPK.Text)
                        KmdSql.Parameters.AddWithValue("@sup", kdSup)
                        KmdSql.Parameters.AddWithValue("@lokasi", kdLokasi)
                        KmdSql.Parameters.AddWithValue("@ket", TBoxKet.Text)
                        KmdSql.Parameters.AddWithValue("@del", tglDel)
                        KmdSql.Parameters.AddWithValue("@tempo", tglTempo)
                        KmdSql.Parameters.AddWithValue("@payby", payBy)
                        KmdSql.Parameters.AddWithValue("@jns", CBoJenis.Text)
                        KmdSql.Parameters.AddWithValue("@lama", lama)
                        KmdSql.Parameters.AddWithValue("@disc", disc)
                        KmdSql.Parameters.AddWithValue("@disca", discA)
                        KmdSql.Parameters.AddWithValue("@bayar", bayar)
                    Else
                        ' Only fields that differ from the values kept at load are added to the
                        ' SET list, and a parameter is added only for those fields. Dates are
                        ' compared as yyyy-MM-dd text, so a change in time of day alone does not
                        ' count.
                        If DtpTgl.Value.ToString("yyyy-MM-dd") <> OldTgl.ToString("yyyy-MM-dd") Then
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_dt=@tgl"
                            Else
                                TeksSql = TeksSql & "," & "po_dt=@tgl"
                            End If
                            KmdSql.Parameters.AddWithValue("@tgl", tglPO)
                        End If
                        ' The supplier is compared by code, while the address below is compared by
                        ' its displayed name but written as its code.
                        If kdSup <> OldSup Then
                            If TeksSql.Trim = "" Then
                                TeksSql = "sup_kd=@sup"
                            Else
                                TeksSql = TeksSql & "," & "sup_kd=@sup"
                            End If
                            KmdSql.Parameters.AddWithValue("@sup", kdSup)
                        End If
                        If TBoxSPK.Text <> OldSPK Then
                            If TeksSql.Trim = "" Then
                                TeksSql = "ref_lpb=@ref"
                            Else
                                TeksSql = TeksSql & "," & "ref_lpb=@ref"
                            End If
                            KmdSql.Parameters.AddWithValue("@ref", TBoxSPK.Text)
                        End If
                        If CBoAddr.Text <> OldAddr Then
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_to_lokasi=@lokasi"
                            Else
                                TeksSql = TeksSql & "," & "po_to_lokasi=@lokasi"
                            End If
                            KmdSql.Parameters.AddWithValue("@lokasi", kdLokasi)
                        End If
                        If TBoxKet.Text <> OldKet Then
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_ket=@ket"
                            Else
                                TeksSql = TeksSql & "," & "po_ket=@ket"
                            End If
                            KmdSql.Parameters.AddWithValue("@ket", TBoxKet.Text)
                        End If
                        If payBy <> OldPayBy Then
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_pay_by=@payby"
                            Else
                                TeksSql = TeksSql & "," & "po_pay_by=@payby"
                            End If
                            KmdSql.Parameters.AddWithValue("@payby", payBy)
                        End If
                        ' po_tempo_dt is added only together with a changed delivery date, and the
                        ' due date is always recomputed from the current order date and lama.
                        If DtpDel.Value.ToString("yyyy-MM-dd") <> OldTglDel.ToString("yyyy-MM-dd") Then
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_del_dt=@del"
                            Else
                                TeksSql = TeksSql & "," & "po_del_dt=@del"
                            End If
                            TeksSql = TeksSql & "," & "po_tempo_dt=@tempo"
                            KmdSql.Parameters.AddWithValue("@del", tglDel)
                            KmdSql.Parameters.AddWithValue("@tempo", tglTempo)
                        End If

                        If lama <> OldTempo Then
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_tempo=@lama"
                            Else
                                TeksSql = TeksSql & "," & "po_tempo=@lama"
                            End If
                            KmdSql.Parameters.AddWithValue("@lama", lama)
                        End If

                        If CBoJenis.Text <> OldJenis Then 'jika ada perubahan
                            If TeksSql.Trim = "" Then
                                TeksSql = "jns_trn=@jns"
                            Else
                                TeksSql = TeksSql & "," & "jns_trn=@jns"
                            End If
                            KmdSql.Parameters.AddWithValue("@jns", CBoJenis.Text)
                        End If
                        ' The discount fields compare and write the editor values directly instead
                        ' of the locals read earlier.
                        If CEdtDisc.Value <> OldDisc Then 'jika ada perubahan
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_disc=@disc"
                            Else
                                TeksSql = TeksSql & "," & "po_disc=@disc"
                            End If
                            KmdSql.Parameters.AddWithValue("@disc", CEdtDisc.Value)
                        End If
                        If CEdtDiscA.Value <> OldDiscA Then 'jika ada perubahan
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_disc_amount=@disca"
                            Else
                                TeksSql = TeksSql & "," & "po_disc_amount=@disca"
                            End If
                            KmdSql.Parameters.AddWithValue("@disca", CEdtDiscA.Value)
                        End If
                        If bayar <> OldBayar Then 'jika ada perubahan
                            If TeksSql.Trim = "" Then
                                TeksSql = "po_pay_total=@bayar"
                            Else
                                TeksSql = TeksSql & "," & "po_pay_total=@bayar"
                            End If
                            KmdSql.Parameters.AddWithValue("@bayar", bayar)
                        End If

                        ' If nothing changed, TeksSql stays empty and no header statement runs.
                        ' Otherwise branch and warehouse are always rewritten; a supplier-only
                        ' change gives "update po set cab_cd=@ks,gdg_cd=@kg,sup_kd=@sup where
                        ' comp_cd=@kc and po_no=@no".
                        If TeksSql.Trim <> "" Then
                            TeksSql = " set cab_cd=@ks,gdg_cd=@kg," & TeksSql
                            TeksSql = "update po" & TeksSql & " where comp_cd=@kc and po_no=@no"
                        End If
                    End If
                    ' For a new order the text is never empty here, so the insert always runs.
                    If TeksSql <> "" Then

                        KmdSql.CommandText = TeksSql
                        ' The header statement runs on its own, ahead of the detail statement. If
                        ' the detail statement then fails, the header write made here stays in
                        ' place.
                        Dim jmlHeader As Integer = KmdSql.ExecuteNonQuery
                    End If

                    Dim sqlInsert As String = ""
                    Dim sqlUpdate As String = ""
                    Dim nBaris As Integer = 0
                    ' A fresh command holds all detail rows at once. The shared keys are added
                    ' once, and each row's values get their own suffixed names.
                    KmdSql = New MySql.Data.MySqlClient.MySqlCommand("", KoneksiDb)
                    KmdSql.Parameters.AddWithValue("@ks", KodeCabang)
                    KmdSql.Parameters.AddWithValue("@kg", KG)
                    KmdSql.Parameters.AddWithValue("@kc", Ps_comID)
                    KmdSql.Parameters.AddWithValue("@no", [noT].ToString())
                    For Each baris As UltraGridRow In GrdPO.Rows
                        ' Grid columns by index: 0 product, 2 quantity, 3 unit text, 4 price, 5
                        ' discount, 6 total, 7 new flag, 8 edited flag, 9 row number.
                        Dim kdProduk As String = CStr(baris.Cells(0).Value)
                        Dim satuan As String = baris.Cells(3).Text
                        Dim qty As Decimal = CDec(baris.Cells(2).Value)
                        Dim harga As Decimal = CDec(baris.Cells(4).Value)
                        Dim discItem As Decimal = CDec(baris.Cells(5).Value)
                        Dim total As Decimal = CDec(baris.Cells(6).Value)
                        Dim statusBaru As Short = CShort(baris.Cells(7).Value)
                        Dim statusEdit As Short = CShort(baris.Cells(8).Value)
                        Dim noUrut As Short = CShort(baris.Cells(9).Value)
                        ' Rows with a blank code, or a quantity or price of zero or less, are
                        ' skipped. The suffix counts only kept rows, so the first kept row uses
                        ' @prd0 and the second uses @prd1.
                        If kdProduk.Trim <> "" And qty > 0 And harga > 0 Then
                            TeksSql = ""
                            Dim sfx As String = nBaris.ToString()
                            nBaris += 1
                            KmdSql.Parameters.AddWithValue("@prd" & sfx, kdProduk)
                            KmdSql.Parameters.AddWithValue("@qty" & sfx, qty)
                            KmdSql.Parameters.AddWithValue("@sat" & sfx, satuan)
                            KmdSql.Parameters.AddWithValue("@hrg" & sfx, harga)
                            KmdSql.Parameters.AddWithValue("@dsc" & sfx, discItem)
                            KmdSql.Parameters.AddWithValue("@tot" & sfx, total)
                            KmdSql.Parameters.AddWithValue("@urut" & sfx, noUrut)
                            ' A row flagged as new is inserted even if it is also flagged as
                            ' edited. A row with neither flag still adds its parameters, but no
                            ' statement uses them.
                            If statusBaru = 1 Then 'order
                                If sqlInsert = "" Then

                                    sqlInsert = "(@ks,@kg,@kc,@no,@prd" & sfx & ",@qty" & sfx & ",@sat" & sfx & ",@hrg" & sfx & ",@dsc" & sfx & ",@tot" & sfx & ",@urut" & sfx & ")"
                                Else
                                    sqlInsert = sqlInsert & ",(@ks,@kg,@kc,@no,@prd" & sfx & ",@qty" & sfx & ",@sat" & sfx & ",@hrg" & sfx & ",@dsc" & sfx & ",@tot" & sfx & ",@urut" & sfx & ")"
                                End If

                            ElseIf statusEdit = 1 Then 'edit
                                TeksSql = " set cab_cd=@ks,gdg_cd=@kg," &
                                    "prd_cd=@prd" & sfx & "," &
                                    "po_qty=@qty" & sfx & "," &
                                    "cons_cd=@sat" & sfx & "," &
                                    "po_price=@hrg" & sfx & "," &
                                    "po_disc=@dsc" & sfx & "," &
                                    "po_total=@tot" & sfx
                                ' Each edited row gets its own UPDATE, keyed by company, order
                                ' number and the row number from column 9, and ended with a
                                ' semicolon so several can share one command.
                                TeksSql = "update po_order" & TeksSql & " where comp_cd=@kc and po_no=@no and no=@urut" & sfx & ";"
                                If sqlUpdate = "" Then
                                    sqlUpdate = TeksSql
                                Else
                                    sqlUpdate = sqlUpdate & " " & TeksSql
                                End If

                            End If
                        End If

                    Next

                    If Not sqlInsert = "" Then
                        ' All new rows become one multi-row INSERT, with values in the same column
                        ' order as the placeholders.
                        sqlInsert = "insert into po_order(cab_cd,gdg_cd,comp_cd,po_no,prd_cd,po_qty,cons_cd,po_price,po_disc,po_total,no) values" & sqlInsert & ";"
                    End If
                    If Not sqlInsert = "" Or Not sqlUpdate = "" Then
                        ' The updates come before the insert, and both run as one batch in a
                        ' single ExecuteNonQuery. When no row is new or edited, no detail
                        ' statement is sent.
                        sqlInsert = sqlUpdate & " " & sqlInsert
                        KmdSql.CommandText = sqlInsert
                        Dim jmlDetail As Integer = KmdSql.ExecuteNonQuery
                    End If
                End If

                If mode = "Revisi" Then

                    ' TBoxCons text is used as the addressee of the confirmation message.
                    Dim hasilRevisi As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & ", no transaksi " & [noT] & " berhasil direvisi")
                Else
                    MessageBox.Show(TBoxCons.Text.Trim & ", no transaksi " & [noT] & " berhasil disimpan")
                End If
            Catch ex As Exception
                ' The error message is shown, but execution continues below, so the connection is
                ' closed and the form is cleared just as after a success.
                Dim hasilError As DialogResult = MessageBox.Show("Data Disimpan Error, " & ex.Message.ToString)
            End Try
            KoneksiDb.Close()
            Cursor = Cursors.Default
            ' PClear runs after every save attempt that passed validation, whether or not the
            ' writes succeeded.
            PClear()
        End If
        ' This also resets the cursor when validation failed and the save block was skipped. Any
        ' ErrProv marks set above stay visible.
        Cursor = Cursors.Default
    End Sub

End Class
