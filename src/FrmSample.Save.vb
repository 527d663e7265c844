' Writes the sample order shown on the form to MySQL in one of three ways. It can call a stored
' procedure that creates a new order, run an UPDATE on the detail table with only the fields that
' changed, or reset the header status. Save runs in a fixed order: period check, field validation,
' checkbox-to-number encoding, opening the shared connection, settling the order number, building
' the SQL text in kriteria, executing it, reporting, then PClear. The DBox1 field chooses between
' creating and editing, and the *Lama fields are the snapshot an edit is compared against.
Imports MySql.Data.MySqlClient

Partial Public Class FrmSample
    Inherits Form

    ''' <summary>
    ''' Saves the sample order on the form. Passing "Update" only resets the header status and skips
    ''' the input checks. Any other value inserts a new order when DBox1 is set, or writes the
    ''' changed detail fields of an existing one.
    ''' </summary>
    ' The save's text and connection, the new order's state, the computer's name and the values
    ' loaded last, which an edit is compared with.
    Dim kriteria As String, Cn As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    ''' <summary>
    ''' DBox1 starts True, so the form is in new-order mode until something sets it False.
    ''' NoOrderTxt is the text TBoxNo must match in new-order validation. GKomputer is read once
    ''' when the form is built and is sent as the computer name on both insert and edit.
    ''' </summary>
    Dim DBox1 As Boolean = True, NoOrderTxt As String = "", GKomputer As String = Environment.MachineName
    ''' <summary>
    ''' The previous order and delivery dates are compared only at day precision, as yyyy-MM-dd
    ''' strings, so a different time of day on the same date does not count as a change.
    ''' </summary>
    Dim TglOrderLama, TglKirimLama As Date
    ''' <summary>
    ''' Previous text values, compared with the current control text using plain ordinal string
    ''' inequality. Case or trailing-space differences therefore count as changes.
    ''' </summary>
    Dim KodeProdukLama, ProdukLama, MaterialLama, UkuranLama, ProsesLama, WarnaLama, KelengkapanLama, MasalahLama, PeraturanLama, KeteranganLama, JlhLama As String
    ''' <summary>
    ''' Previous flag values hold the encoded number of each checkbox, either 0 or that box's own
    ''' power of two, because the edit compares them directly with the freshly computed far/J/T
    ''' numbers.
    ''' </summary>
    Dim Far1Lama, Far2Lama, Far3Lama, Far4Lama, Far5Lama, Far6Lama, J1Lama, J2Lama, J3Lama, J4Lama, J5Lama, T1Lama, T2Lama As Integer
    ''' <summary>
    ''' Previous values for the eight D checkboxes, encoded the same way, from 8192 for D1 up to
    ''' 1048576 for D8.
    ''' </summary>
    Dim D1Lama, D2Lama, D3Lama, D4Lama, D5Lama, D6Lama, D7Lama, D8Lama As Integer

    ''' <summary>
    ''' Passing any value other than "Update" runs the validation gate. The database work only
    ''' happens after every check passes, and the cursor is restored on every exit path. PClear runs
    ''' after a completed attempt whether it succeeded or hit an exception, but not after a period
    ''' failure, a validation failure or an order-number generation failure.
    ''' </summary>
    Private Sub Save(ByVal y As String)
        Me.Cursor = Cursors.WaitCursor
        ' Assigning 0 to a Boolean gives False. Each failed check below sets it True, and all
        ' three checks still run so every error shows at once.
        Dim cekField As Boolean = 0
        Dim Cmd As MySql.Data.MySqlClient.MySqlCommand
        ' The period check comes first and applies even to "Update". Any result other than the
        ' exact string "OK" stops the save before any field is validated or the database is
        ' touched.
        If ObjTra.F_Period(DtpTgl.Value) <> "OK" Then
            MessageBox.Show("Tanggal yang dimasukkan diluar periode yang diautentikasi, Tanggal " & DtpTgl.Value.ToString("dd-MMMM") & ".")
            Me.Cursor = Cursors.Default
            Return
        End If
        '------Validasi Input 1------'
        If CboCus.Text.Trim = "" Then
            ErrProv.SetError(CboCus, "Customer tidak boleh kosong")
            cekField = True
        End If
        ' The product is rejected if either the code box or the name box is blank after trimming.
        ' The error icon is always placed on the code box.
        If TBoxProduk.Text.Trim = "" Or TBoxProdukNama.Text.Trim = "" Then
            ErrProv.SetError(TBoxProduk, "Produk tidak boleh kosong")
            cekField = True
        End If
        ' This only applies in new-order mode. If the number typed in TBoxNo (trimmed) differs
        ' from NoOrderTxt, the save is blocked and the error is shown next to the date picker.
        If DBox1 And TBoxNo.Text.Trim <> NoOrderTxt.Trim Then
            ErrProv.SetError(DtpTgl, "Nomor Order sudah terpakai, silahkan gunakan nomor lain")
            cekField = True
        End If

        ' "Update" bypasses the outcome of validation. The error icons may still be set, but the
        ' header status reset still runs.
        If cekField = False Or y = "Update" Then
            '----close Validasi input----'
            kriteria = ""
            ' Dates go into SQL as quoted yyyy-MM-dd literals. The same strings are reused in the
            ' stored-procedure call and in the edit comparisons.
            Dim tgl As String = DtpTgl.Value.ToString("yyyy-MM-dd")
            Dim kirim As String = DtpDel.Value.ToString("yyyy-MM-dd")
            Dim kodePro As String
            Dim far1, far2, far3, far4, far5, far6, J1, J2, J3, J4, J5, T1, T2, D1, D2, D3, D4, D5, D6, D7, D8 As Integer
            kodePro = ""
            ' Finds the customer code by scanning dtcustomer for the first row whose column 1,
            ' trimmed, equals the combo text. Column 0 of that row becomes the code. If no row
            ' matches, kodePro stays an empty string and is still sent.
            For Each row As DataRow In dtcustomer.Rows
                If row(1).ToString.Trim = CboCus.Text.Trim Then
                    kodePro = row(0)
                    Exit For
                End If
            Next

            ' Each checkbox becomes either 0 or a distinct power of two. The 21 boxes map in order
            ' from far1 = 1 (2^0) through D8 = 1048576 (2^20). Each value is sent to its own
            ' column rather than summed. For example, ticking Flute 1 and Flute 3 sends far1=1,
            ' far2=0 and far3=4.
            If ChkBoxFlute1.Checked Then
                far1 = 1
            Else
                far1 = 0
            End If
            If ChkBoxFlute2.Checked Then
                far2 = 2
            Else
                far2 = 0
            End If
            If ChkBoxFlute3.Checked Then
                far3 = 4
            Else
                far3 = 0
            End If
            If ChkBoxFlute4.Checked Then
                far4 = 8
            Else
                far4 = 0
            End If
            If ChkBoxFlute5.Checked Then
                far5 = 16
            Else
                far5 = 0
            End If
            If ChkBoxFlute6.Checked Then
                far6 = 32
            Else
                far6 = 0
            End If
            ' The J boxes continue the sequence at 2^6 = 64 through 2^10 = 1024.
            If ChkBoxJ1.Checked Then
                J1 = 64
            Else
                J1 = 0
            End If
            If ChkBoxJ2.Checked Then
                J2 = 128
            Else
                J2 = 0
            End If
            If ChkBoxJ3.Checked Then
                J3 = 256
            Else
                J3 = 0
            End If
            If ChkBoxJ4.Checked Then
                J4 = 512
            Else
                J4 = 0
            End If
            If ChkBoxJ5.Checked Then
                J5 = 1024
            Else
                J5 = 0
            End If
            ' The T boxes take 2^11 = 2048 and 2^12 = 4096.
            If ChkBoxT1.Checked Then
                T1 = 2048
            Else
                T1 = 0
            End If
            If ChkBoxT2.Checked Then
                T2 = 4096
            Else
                T2 = 0
            End If
            ' The D boxes take 2^13 = 8192 through 2^20 = 1048576. That value still fits in an
            ' Integer, so no overflow occurs.
            If ChkBoxD1.Checked Then
                D1 = 8192
            Else
                D1 = 0
            End If
            If ChkBoxD2.Checked Then
                D2 = 16384
            Else
                D2 = 0
            End If
            If ChkBoxD3.Checked Then
                D3 = 32768
            Else
                D3 = 0
            End If
            If ChkBoxD4.Checked Then
                D4 = 65536
            Else
                D4 = 0
            End If
            If ChkBoxD5.Checked Then
                D5 = 131072
            Else
                D5 = 0
            End If
            If ChkBoxD6.Checked Then
                D6 = 262144
            Else
                D6 = 0
            End If
            If ChkBoxD7.Checked Then
                D7 = 524288
            Else
                D7 = 0
            End If
            If ChkBoxD8.Checked Then
                D8 = 1048576
            Else
                D8 = 0
            End If
            ' Everything from opening the connection to running the command sits inside this Try.
            ' A failure in generation, number parsing or execution shows the exception message and
            ' then falls through to Close and PClear.
            Try
                Cn.Open()
                Dim NoOrd As Integer
                ' A new order gets its number from F_Generate for the branch and company. A return
                ' of 0 is treated as failure: the connection is closed and the method returns
                ' early, so PClear is not called and the form keeps its input.
                If DBox1 Then
                    NoOrd = ObjTra.F_Generate(KodeCabang, Ps_comID)
                    If NoOrd = 0 Then
                        Dim DR As DialogResult = MessageBox.Show("Tidak dapat meng-generate nomor order")
                        Cn.Close()
                        Me.Cursor = Cursors.Default
                        Return
                    End If
                Else
                    ' An existing order takes its number from TBoxNo. Text that is not a whole
                    ' number makes Integer.Parse throw, which lands in the Catch.
                    NoOrd = Integer.Parse(TBoxNo.Text)
                End If
                kriteria = ""
                If y = "Update" Then
                    ' The status reset touches only the header table, pg_pemesanan_sample, for
                    ' this branch and number. No detail column is changed in this mode.
                    kriteria = "update pg_pemesanan_sample set status='Belum' where kode_cabang='" & KodeCabang & "' and nomor_order='" & NoOrd & "'"
                    Cmd = New MySql.Data.MySqlClient.MySqlCommand(kriteria, Cn)
                    Dim qrHeaderDB As Integer = Cmd.ExecuteNonQuery
                Else
                    kriteria = ""
                    If DBox1 Then
                        ' The stored procedure receives its arguments by position, so this order
                        ' must match its parameter list. The order is: user, computer, branch,
                        ' number, order date, type, customer code, product, material, size,
                        ' process, far1–far6, J1–J5, colour, completeness, problem, rules, notes,
                        ' delivery date, quantity, T1, T2, D1–D8. Text values are escaped and
                        ' quoted, while flag numbers are left unquoted.
                        kriteria = "CALL `pg_pemesanan_sample_simpan`("
                        kriteria = kriteria & "'" & Ps_ID & "', '" & GKomputer & "','" & KodeCabang & "','" & NoOrd & "','" & tgl & "','" & MySqlHelper.EscapeString(CBoJenis.Text) & "','" & MySqlHelper.EscapeString(kodePro) & "','" & MySqlHelper.EscapeString(TBoxProduk.Text) & "','" & MySqlHelper.EscapeString(TBoxMaterial.Text) & "','" & MySqlHelper.EscapeString(TBoxUkuran.Text) & "','" & MySqlHelper.EscapeString(CBoxProses.Text) & "'," & far1 & "," & far2 & "," & far3 & "," & far4 & "," & far5 & "," & far6 & "," & J1 & "," & J2 & "," & J3 & "," & J4 & "," & J5 & ",'" & MySqlHelper.EscapeString(TBoxWarna.Text) & "','" & MySqlHelper.EscapeString(TBoxKelengkapan.Text) & "','" & MySqlHelper.EscapeString(TboxMasalah.Text) & "','" & MySqlHelper.EscapeString(TboxPeraturan.Text) & "','" & MySqlHelper.EscapeString(TBoxKeterangan.Text) & "','" & kirim & "','" & MySqlHelper.EscapeString(TBoxJlh.Text) & "'," & T1 & "," & T2 & "," & D1 & "," & D2 & "," & D3 & "," & D4 & "," & D5 & "," & D6 & "," & D7 & "," & D8 & ");"
                    Else
                        ' The edit builds a SET list from changed fields only. The first fragment
                        ' is prefixed with a space and later ones with ", ". For example, if only
                        ' material and flute 2 change, kriteria becomes " material='X', far2=2".
                        If DtpTgl.Value.ToString("yyyy-MM-dd") <> TglOrderLama.ToString("yyyy-MM-dd") Then 'pengecekan
                            If kriteria.Trim <> "" Then
                                kriteria = kriteria & ", tgl_order='" & tgl & "'"
                            Else
                                kriteria = kriteria & " tgl_order='" & tgl & "'"
                            End If
                        End If
                        If DtpDel.Value.ToString("yyyy-MM-dd") <> TglKirimLama.ToString("yyyy-MM-dd") Then 'pengecekan
                            If kriteria.Trim <> "" Then
                                kriteria = kriteria & ", tgl_kirim='" & kirim & "'"
                            Else
                                kriteria = kriteria & " tgl_kirim='" & kirim & "'"
                            End If
                        End If
                        ' The kode_produk column is compared against and filled with the code
                        ' looked up from dtcustomer, not with the product text box.
                        If kodePro <> KodeProdukLama Then
                            If kriteria.Trim <> "" Then
                                kriteria = kriteria & ", kode_produk='" & MySqlHelper.EscapeString(kodePro) & "'"
                            Else
                                kriteria = kriteria & " kode_produk='" & MySqlHelper.EscapeString(kodePro) & "'"
                            End If
                        End If
                        ' Free-text fields are escaped with MySqlHelper.EscapeString before being
                        ' wrapped in single quotes, the same as in the insert call.
                        If TBoxProduk.Text <> ProdukLama Then
                            If kriteria.Trim <> "" Then
                                kriteria = kriteria & ", nama_produk='" & MySqlHelper.EscapeString(TBoxProduk.Text) & "'"
                            Else
                                kriteria = kriteria & " nama_produk='" & MySqlHelper.EscapeString(TBoxProduk.Text) & "'"
                            End If
                        End If
                        If TBoxMaterial.Text <> MaterialLama Then
                            If kriteria.Trim <> "" Then
                                kriteria = kriteria & ", material='" & MySqlHelper.EscapeString(TBoxMaterial.Text) & "'"
                            Else
                                kriteria = kriteria & " material='" & MySqlHelper.EscapeString(TBoxMaterial.Text) & "'"
                            End If
                        End If
                        If TBoxUkuran.Text <> UkuranLama Then
                            If kriteria.Trim <> "" Then
                                kriteria = kriteria & ", ukuran='" & MySqlHelper.EscapeString(TBoxUkuran.Text) & "'"
                            Else
                                kriteria = kriteria & " ukuran='" & MySqlHelper.EscapeString(TBoxUkuran.Text) & "'"
                            End If
                        End If
                        If CBoxProses.Text <> ProsesLama Then
                            If kriteria.Trim <> "" Then
                                kriteria = kriteria & ", proses='" & MySqlHelper.EscapeString(CBoxProses.Text) & "'"
                            Else
                                kriteria = kriteria & " proses='" & MySqlHelper.EscapeString(CBoxProses.Text) & "'"
                            End If
                        End If
                        ' Flags are compared as their encoded numbers. An unticked box that was
                        ' stored as 0 produces no fragment, and ticking it adds, for example, "
                        ' far1=1" or ", far1=1" depending on position.
                        If far1 <> Far1Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " far1=" & far1
                            Else
                                kriteria = kriteria & ", far1=" & far1
                            End If
                        End If
                        If far2 <> Far2Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " far2=" & far2
                            Else
                                kriteria = kriteria & ", far2=" & far2
                            End If
                        End If
                        If far3 <> Far3Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " far3=" & far3
                            Else
                                kriteria = kriteria & ", far3=" & far3
                            End If
                        End If
                        If far4 <> Far4Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " far4=" & far4
                            Else
                                kriteria = kriteria & ", far4=" & far4
                            End If
                        End If
                        If far5 <> Far5Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " far5=" & far5
                            Else
                                kriteria = kriteria & ", far5=" & far5
                            End If
                        End If
                        If far6 <> Far6Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " far6=" & far6
                            Else
                                kriteria = kriteria & ", far6=" & far6
                            End If
                        End If
                        If J1 <> J1Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " J1=" & J1
                            Else
                                kriteria = kriteria & ", J1=" & J1
                            End If
                        End If
                        If J2 <> J2Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " J2=" & J2
                            Else
                                kriteria = kriteria & ", J2=" & J2
                            End If
                        End If
                        If J3 <> J3Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " J3=" & J3
                            Else
                                kriteria = kriteria & ", J3=" & J3
                            End If
                        End If
                        If J4 <> J4Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " J4=" & J4
                            Else
                                kriteria = kriteria & ", J4=" & J4
                            End If
                        End If
                        If J5 <> J5Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " J5=" & J5
                            Else
                                kriteria = kriteria & ", J5=" & J5
                            End If
                        End If
                        If TBoxWarna.Text <> WarnaLama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " warna='" & MySqlHelper.EscapeString(TBoxWarna.Text) & "'"
                            Else
                                kriteria = kriteria & ", warna='" & MySqlHelper.EscapeString(TBoxWarna.Text) & "'"
                            End If
                        End If
                        If TBoxKelengkapan.Text <> KelengkapanLama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " kelengkapan='" & MySqlHelper.EscapeString(TBoxKelengkapan.Text) & "'"
                            Else
                                kriteria = kriteria & ", kelengkapan='" & MySqlHelper.EscapeString(TBoxKelengkapan.Text) & "'"
                            End If
                        End If
                        If TboxMasalah.Text <> MasalahLama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " masalah='" & MySqlHelper.EscapeString(TboxMasalah.Text) & "'"
                            Else
                                kriteria = kriteria & ", masalah='" & MySqlHelper.EscapeString(TboxMasalah.Text) & "'"
                            End If
                        End If
                        If TboxPeraturan.Text <> PeraturanLama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " peraturan='" & MySqlHelper.EscapeString(TboxPeraturan.Text) & "'"
                            Else
                                kriteria = kriteria & ", peraturan='" & MySqlHelper.EscapeString(TboxPeraturan.Text) & "'"
                            End If
                        End If
                        If TBoxKeterangan.Text <> KeteranganLama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " keterangan='" & MySqlHelper.EscapeString(TBoxKeterangan.Text) & "'"
                            Else
                                kriteria = kriteria & " ,keterangan='" & MySqlHelper.EscapeString(TBoxKeterangan.Text) & "'"
                            End If
                        End If
                        If kirim <> TglKirimLama.ToString("yyyy-MM-dd") Then
                            If kriteria.Trim <> "" Then
                                kriteria = kriteria & ", tgl_kirim='" & kirim & "'"
                            Else
                                kriteria = kriteria & " tgl_kirim='" & kirim & "'"
                            End If
                        End If
                        ' Quantity is written as a quoted string from the text box, not as a
                        ' number, matching how it is passed to the stored procedure.
                        If TBoxJlh.Text <> JlhLama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " qty='" & MySqlHelper.EscapeString(TBoxJlh.Text) & "'"
                            Else
                                kriteria = kriteria & ", qty='" & MySqlHelper.EscapeString(TBoxJlh.Text) & "'"
                            End If
                        End If

                        ' T and D flags follow the same changed-only rule as the far and J flags.
                        ' Unchanged boxes add nothing to the statement.
                        If T1 <> T1Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " T1=" & T1
                            Else
                                kriteria = kriteria & ", T1=" & T1
                            End If
                        End If
                        If T2 <> T2Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " T2=" & T2
                            Else
                                kriteria = kriteria & ", T2=" & T2
                            End If
                        End If
                        If D1 <> D1Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " D1=" & D1
                            Else
                                kriteria = kriteria & ", D1=" & D1
                            End If
                        End If
                        If D2 <> D2Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " D2=" & D2
                            Else
                                kriteria = kriteria & ", D2=" & D2
                            End If
                        End If
                        If D3 <> D3Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " D3=" & D3
                            Else
                                kriteria = kriteria & ", D3=" & D3
                            End If
                        End If
                        If D4 <> D4Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " D4=" & D4
                            Else
                                kriteria = kriteria & ", D4=" & D4
                            End If
                        End If
                        If D5 <> D5Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " D5=" & D5
                            Else
                                kriteria = kriteria & ", D5=" & D5
                            End If
                        End If
                        If D6 <> D6Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " D6=" & D6
                            Else
                                kriteria = kriteria & ", D6=" & D6
                            End If
                        End If
                        If D7 <> D7Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " D7=" & D7
                            Else
                                kriteria = kriteria & ", D7=" & D7
                            End If
                        End If
                        If D8 <> D8Lama Then
                            If kriteria.Trim = "" Then
                                kriteria = kriteria & " D8=" & D8
                            Else
                                kriteria = kriteria & ", D8=" & D8
                            End If
                        End If
                        ' When at least one field changed, the audit columns user_ubah and
                        ' komputer_ubah are put at the front. The list is then wrapped into an
                        ' UPDATE of pg_pemesanan_detail_sample for this branch and number.
                        ' kriteria already begins with a space, so "set" needs no trailing one.
                        If kriteria.Trim <> "" Then
                            kriteria = " user_ubah='" & Ps_ID & "', komputer_ubah='" & GKomputer & "'," & kriteria
                            kriteria = "update pg_pemesanan_detail_sample set" & kriteria & " where kode_cabang='" & KodeCabang & "' and nomor_order='" & NoOrd & "'"
                        End If
                    End If
                    ' If nothing changed, kriteria is still empty and no command runs. The success
                    ' message below is still shown.
                    If kriteria <> "" Then
                        Cmd = New MySql.Data.MySqlClient.MySqlCommand(kriteria, Cn)
                        Dim LD As Integer = Cmd.ExecuteNonQuery
                    End If
                End If
                ' The connection is closed before the message boxes, so it is not held open while
                ' the user reads them.
                Cn.Close()
                ' The message wording depends on the mode. "Update" reports the order as changed,
                ' and any other mode reports it as saved. Both messages include the TBoxCons text
                ' and the order number.
                If y = "Update" Then
                    MessageBox.Show(TBoxCons.Text.Trim & ", Nomor order: " & NoOrd & " telah diubah.")
                Else
                    Dim DR As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & ", Nomor order: " & NoOrd & " telah disimpan. Apakah Anda ingin menambahkan Pesanan ini ke Informasi Job?")
                End If
            Catch ex As Exception
                ' Any exception from opening, generating, parsing or executing is reported with
                ' its message text. No retry or rollback is attempted here.
                Dim DR As DialogResult = MessageBox.Show("Terjadi kesalahan: " & ex.Message.ToString)
            End Try
            ' This runs after both success and the Catch path. Calling Close on an ADO.NET
            ' connection that is already closed does not raise an error.
            Cn.Close()
            Me.Cursor = Cursors.Default
            ' The form is reset only after a completed attempt, success or exception. Early
            ' returns above skip this.
            PClear()
        Else
            ' When validation fails, only the cursor is restored. The ErrorProvider icons stay in
            ' place so the user can see what to correct.
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
