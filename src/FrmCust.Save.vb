' Saves the customer form to the MCustomer table through one MySQL connection, as a delete, an
' insert or an update. Psave checks the required fields first, then builds one statement from the
' form and the Ak* values and oldTop held for the customer that was loaded. Aktif tells a loaded
' customer from a new one. After the statement runs, or fails, the connection is closed, a message
' is shown and Pclear resets the form.
Imports MySql.Data.MySqlClient

Partial Public Class FrmCust
    Inherits Form

    ' The top a saved customer had (30, or 0 when bonded), and the member code last saved.
    Dim oldTop As Integer
    Dim sesmember As String

    ''' <summary>
    ''' Validates the form, then deletes the customer when stat is "NO", inserts when Aktif is
    ''' False, or otherwise updates only the fields that differ from the Ak* values and oldTop.
    ''' </summary>
    Private Sub Psave(ByVal stat As String)
        ' The wait cursor is set back to the default on every way out: the validation exit, the
        ' zero-code exit and the normal end.
        Me.Cursor = Cursors.WaitCursor
        Dim msgError As Boolean = False
        ' The code box is required only for a new customer. Even then, the text typed here is
        ' later replaced by the generated code.
        If TBoxKode.Text.Trim = "" And Aktif = False Then
            ErrProv.SetError(TBoxKode, "Maaf, Pelanggan belum di isi")
            msgError = True
        End If
        If TBoxNama.Text.Trim = "" Then
            ErrProv.SetError(TBoxNama, "Maaf, Nama belum di isi")
            msgError = True
        End If
        If CBoxSales.Text.Trim = "" Then
            ErrProv.SetError(CBoxSales, "Maaf, Kode Sales belum di isi")
            msgError = True
        End If
        ' All three checks run before this exit, so every empty field gets its error mark at once.
        ' A delete request ("NO") on a customer that was never loaded also stops here, with no
        ' message.
        If msgError = True Or (Aktif = False And stat = "NO") Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim qry, kdsales, tglgabung As String
        Dim top As Integer
        Dim sqlCon As New MySqlConnection
        Dim cmdqry As New MySqlCommand

        ' Takes the first five characters of the sales combo text and trims them. For example,
        ' "S0012 - name" gives "S0012", and this value is stored and compared with AkSales.
        kdsales = Strings.Left(CBoxSales.Text, 5).Trim
        sqlCon = cLib.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' Builds a yyyyMMdd string by padding month and day with a leading 0 and keeping the last
        ' two characters. Month 3 gives "03"; month 12 gives "012" and then "12".
        tglgabung = DTPGabung.Value.Year & Strings.Right(0 & DTPGabung.Value.Month, 2) + Strings.Right(0 & DTPGabung.Value.Day, 2)

        qry = ""
        ' top is 30 by default and 0 when the bonded box is checked. Only the update path compares
        ' it with oldTop.
        top = 30
        If ChkBoxBerikat.Checked = True Then top = 0
        Try
            sqlCon.Open()
            If Aktif = False Then
                ' A zero result from F_Generate ends the save before any statement is built. The
                ' connection is closed here because this exit skips the close at the end of the
                ' method.
                Dim kdpel As Integer = WELTEVIKTra.F_Generate(KodeCabang, "MCustomer")
                If kdpel = 0 Then
                    Dim msg As DialogResult = MessageBox.Show("Kode belum dipilih!")
                    sqlCon.Close()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                ' Keeps the rightmost 18 characters of "CUST" plus the number. For example, 42
                ' gives "CUST42", and only longer results lose characters on the left. The new
                ' code is then bound as @kode.
                TBoxKode.Text = Strings.Right("CUST" + kdpel.ToString.Trim, 18)
            End If

            If stat = "NO" Then
                ' The SQL literal '''' is a single apostrophe, so apostrophes in the stored code
                ' are turned into backticks before the comparison with the form code. Rows are
                ' matched per branch through Kdtoko.
                qry = "DELETE FROM `MCustomer` WHERE replace(Cust,'''','`') = @kode AND Kdtoko = @toko"
                Dim cmdDel As New MySqlCommand(qry, sqlCon)
                cmdDel.Parameters.AddWithValue("@kode", TBoxKode.Text)
                cmdDel.Parameters.AddWithValue("@toko", KodeCabang)
                Dim rd As Integer
                rd = cmdDel.ExecuteNonQuery()
            Else
                If Aktif = False Then
                    ' Persen, Flag_Point and Ket are inserted as NULL. DTOP takes the spinner
                    ' value spliced into the text. Created uses the server's now(), while
                    ' Last_Updated uses the client time bound as @tgl.
                    qry = "INSERT INTO `MCustomer` (`Cust` ,`Custname` ,`Alamat` ,`Kota` ,`Kodepos` ,`Telp` ,`Fax` ,`Web` ,`Email` ,`Contactperson` ,`Nohp` ,`Nippnpwp`, `Persen`, `Flag_Point`,`Sales`, `Tgl_gabung`, `Ket`, DTOP, `User_ID`, `Created` ,`Last_Updated_By` ,`Last_Updated`, `Kdtoko`) "
                    qry = qry + "VALUES (@kode,@nama,@alamat,@kota,@pos,@tlp,@fax,@web,@email,@person,@hp,@npwp,NULL,NULL"
                    qry = qry + ",@sales,@gabung,NULL," + CStr(NUDTOP.Value) + ",@user,now(),@user,@tgl,@toko)"
                Else
                    ' Each changed field adds one SET piece. qry starts empty, so the first piece
                    ' has no leading comma and every later piece is joined with ", ".
                    If TBoxNama.Text <> AkNama Then
                        If qry.Trim = "" Then
                            qry = " `Custname` = @nama "
                        Else
                            qry = qry + ", `Custname` = @nama "
                        End If
                    End If
                    If TBoxAlamat.Text <> AkAlamat Then
                        If qry.Trim = "" Then
                            qry = " `Alamat` = @alamat "
                        Else
                            qry = qry + ", `Alamat` = @alamat "
                        End If
                    End If
                    If TBoxKota.Text <> AkKota Then
                        If qry.Trim = "" Then
                            qry = " `Kota` = @kota "
                        Else
                            qry = qry + ", `Kota` = @kota "
                        End If
                    End If
                    If TBoxPos.Text <> AkPos Then
                        If qry.Trim = "" Then
                            qry = " `Kodepos` = @pos "
                        Else
                            qry = qry + ", `Kodepos` = @pos "
                        End If
                    End If
                    If TBoxTlp.Text <> AkTlp Then
                        If qry.Trim = "" Then
                            qry = " `Telp` = @tlp "
                        Else
                            qry = qry + ", `Telp` = @tlp "
                        End If
                    End If
                    If TBoxFax.Text <> AkFax Then
                        If qry.Trim = "" Then
                            qry = " `Fax` = @fax "
                        Else
                            qry = qry + ", `Fax` = @fax "
                        End If
                    End If
                    If TBoxWeb.Text <> AkWeb Then
                        If qry.Trim = "" Then
                            qry = " `Web` = @web "
                        Else
                            qry = qry + ", `Web` = @web "
                        End If
                    End If
                    If TBoxEmail.Text <> AkEml Then
                        If qry.Trim = "" Then
                            qry = " `Email` = @email "
                        Else
                            qry = qry + ", `Email` = @email "
                        End If
                    End If
                    If TBoxPerson.Text <> AkPerson Then
                        If qry.Trim = "" Then
                            qry = " `Contactperson` = @person "
                        Else
                            qry = qry + ", `Contactperson` = @person "
                        End If
                    End If
                    If TBoxHP.Text <> AkHP Then
                        If qry.Trim = "" Then
                            qry = " `Nohp` = @hp "
                        Else
                            qry = qry + ", `Nohp` = @hp "
                        End If
                    End If
                    If TBoxNPWP.Text <> AkNPWP Then
                        If qry.Trim = "" Then
                            qry = " `Nippnpwp` = @npwp "
                        Else
                            qry = qry + ", `Nippnpwp` = @npwp "
                        End If
                    End If

                    ' kdsales, the trimmed five-character prefix, is compared here, not the full
                    ' combo text.
                    If kdsales <> AkSales Then
                        If qry.Trim = "" Then
                            qry = " sales = @sales "
                        Else
                            qry = qry + ", sales = @sales "
                        End If
                    End If
                    If DTPGabung.Value <> AkDOB Then
                        If qry.Trim = "" Then
                            qry = " Tgl_gabung = @gabung "
                        Else
                            qry = qry + ", `Tgl_gabung` = @gabung "
                        End If
                    End If

                    ' Two checks can each write dtop. The first is the bonded-based top against
                    ' oldTop, the second is the spinner against AkTOP. Both values are placed in
                    ' the text as numbers, not bound.
                    If top <> oldTop Then
                        If qry.Trim = "" Then
                            qry = " `dtop` = " + CStr(top)
                        Else
                            qry = qry + ", `dtop` = " + CStr(top)
                        End If
                    End If
                    If NUDTOP.Value <> AkTOP Then
                        If qry.Trim = "" Then
                            qry = " `dtop` = " + CStr(NUDTOP.Value)
                        Else
                            qry = qry + ", `dtop` = " + CStr(NUDTOP.Value)
                        End If
                    End If

                    ' The audit columns and the WHERE clause are added only when some field
                    ' changed. If nothing changed, qry stays empty, no statement runs, and the
                    ' success message below still appears.
                    If qry.Trim <> "" Then
                        qry = qry + ", `Last_Updated_By` = @user, `Last_Updated` = @tgl "
                        qry = "UPDATE `MCustomer` SET " + qry + " WHERE replace(Cust,'''','`') = @kode AND Kdtoko = @toko "
                    End If
                End If

                ' Every parameter is bound whatever the statement is. The INSERT uses all of them,
                ' and the UPDATE uses those its SET names plus @user, @tgl, @kode and @toko.
                If qry.Trim <> "" Then
                    Dim cmdIns As New MySqlCommand(qry, sqlCon)
                    cmdIns.Parameters.AddWithValue("@user", Ps_User)
                    cmdIns.Parameters.AddWithValue("@tgl", Now)
                    cmdIns.Parameters.AddWithValue("@toko", KodeCabang)
                    cmdIns.Parameters.AddWithValue("@kode", TBoxKode.Text)
                    cmdIns.Parameters.AddWithValue("@nama", TBoxNama.Text)
                    cmdIns.Parameters.AddWithValue("@alamat", TBoxAlamat.Text)
                    cmdIns.Parameters.AddWithValue("@kota", TBoxKota.Text)
                    cmdIns.Parameters.AddWithValue("@pos", TBoxPos.Text)
                    cmdIns.Parameters.AddWithValue("@tlp", TBoxTlp.Text)
                    cmdIns.Parameters.AddWithValue("@fax", TBoxFax.Text)
                    cmdIns.Parameters.AddWithValue("@web", TBoxWeb.Text)
                    cmdIns.Parameters.AddWithValue("@email", TBoxEmail.Text)
                    cmdIns.Parameters.AddWithValue("@person", TBoxPerson.Text)
                    cmdIns.Parameters.AddWithValue("@hp", TBoxHP.Text)
                    cmdIns.Parameters.AddWithValue("@npwp", TBoxNPWP.Text)
                    cmdIns.Parameters.AddWithValue("@sales", kdsales)
                    cmdIns.Parameters.AddWithValue("@gabung", tglgabung)
                    Dim rd As Integer
                    rd = cmdIns.ExecuteNonQuery()
                End If
            End If

            ' sesmember is cleared only when the try block finishes without an exception.
            sesmember = ""
            If stat = "NO" Then
                Dim msg As DialogResult = MessageBox.Show(TBoxNama.Text + " No member berhasil di hapus")
            Else
                Dim msg As DialogResult = MessageBox.Show(TBoxNama.Text + " Data berhasil disimpan")
            End If

        Catch ex As Exception
            ' Any failure, in opening, key generation or execution, is shown with the exception
            ' text. The code then goes on to close the connection and clear the form like a
            ' success.
            Dim msg As DialogResult = MessageBox.Show("Terjadi kegagalan sistem, " + ex.Message.ToString)
        End Try
        sqlCon.Close()
        Me.Cursor = Cursors.Default
        ' Pclear runs after both success and failure, so the form is reset either way.
        Pclear()
    End Sub
End Class
