' Saves the branch form's partner record to the MySQL rekanan table, deleting, inserting or
' updating the row keyed by the code box. SimpanSaveAdd first checks the code and name boxes, then
' binds every form value as a parameter on one command and picks the SQL from pFlag and the
' form-level AddAbl flag. For an update it compares each control with a matching new-prefixed form
' field and writes only the columns that differ, so those fields must hold the record's earlier
' values before the call. It always ends by closing the connection and calling Pclear.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Partial Public Class FrmCab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates code and name, then deletes, inserts or updates the rekanan row keyed by kode,
    ''' depending on pFlag and AddAbl.
    ''' </summary>
    Private Sub SimpanSaveAdd(ByVal pFlag As String)
        ' The wait cursor is put back at 25 on the early exit and at 200 after the database work.
        Me.Cursor = Cursors.WaitCursor
        Dim iAkses As Boolean = False
        ' Both checks run before any exit, so a blank code and a blank name get their error
        ' markers together. Text made only of spaces counts as blank because of the Trim.
        If Not TBoxKode.Text.Trim <> "" Then
            ErrProv.SetError(TBoxKode, pMessageErrorBlank)
            iAkses = True
        End If
        If Not TBoxNama.Text.Trim <> "" Then
            ErrProv.SetError(TBoxNama, pMessageErrorBlank)
            iAkses = True
        End If
        ' A cDelete call while AddAbl is set returns without touching the database, so the delete
        ' below only runs when AddAbl is off.
        If iAkses Or (AddAbl And pFlag = cDelete) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim strSQL As String
        Dim Con As New MySqlConnection
        Dim sqlCommand As New MySqlCommand
        ' The connection comes from ClssWELTEVIK.F_con with the stored server, user, password and
        ' database values, and it is opened only inside the Try below.
        Con = ClssWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        strSQL = ""
        sqlCommand.Connection = Con
        ' All seventeen parameters are bound whatever the branch. The DELETE uses only @kode, and
        ' an UPDATE uses @kode, @entitas, @user_id and the columns in its SET list.
        sqlCommand.Parameters.AddWithValue("@entitas", Ps_comID)
        sqlCommand.Parameters.AddWithValue("@user_id", Ps_ID)
        sqlCommand.Parameters.AddWithValue("@kode", TBoxKode.Text)
        sqlCommand.Parameters.AddWithValue("@nama", TBoxNama.Text)
        sqlCommand.Parameters.AddWithValue("@id_cab", TBoxKacab.Text)
        sqlCommand.Parameters.AddWithValue("@alamat", TBoxalamat.Text)
        sqlCommand.Parameters.AddWithValue("@kota", TBoxKota.Text)
        sqlCommand.Parameters.AddWithValue("@pos", TBoxPos.Text)
        sqlCommand.Parameters.AddWithValue("@tlp", TBoxTlp.Text)
        sqlCommand.Parameters.AddWithValue("@fax", TBoxFax.Text)
        sqlCommand.Parameters.AddWithValue("@web", TBoxWeb.Text)
        sqlCommand.Parameters.AddWithValue("@cp", TBoxEmail.Text)
        sqlCommand.Parameters.AddWithValue("@npwp", TBoxNpwp.Text)
        ' Dates are sent as year-month-day text, so the time of day is dropped, which matches the
        ' date-only comparisons at 75 and 107.
        sqlCommand.Parameters.AddWithValue("@tgl_pkp", DTPpkp.Value.ToString("yyyy-MM-dd"))
        sqlCommand.Parameters.AddWithValue("@pkp", TBoxPKP.Text)
        sqlCommand.Parameters.AddWithValue("@tgl", DTPtgl.Value.ToString("yyyy-MM-dd"))
        sqlCommand.Parameters.AddWithValue("@w", TBoxRem.Text)

        Try
            Con.Open()
            ' When pFlag equals cDelete, the row matching @kode is deleted; every other flag inserts
            ' or updates.
            If Not pFlag <> cDelete Then
                strSQL = "DELETE FROM rekanan WHERE kode = @kode"
                sqlCommand.CommandText = strSQL
                Dim RecUp As Integer = sqlCommand.ExecuteNonQuery
            Else
                ' The insert writes every column, kode included, in one statement.
                If AddAbl Then
                    strSQL = "INSERT INTO rekanan(entitas,user_id,kode,nama,id_cab,alamat,kota,pos,tlp,fax,web,cp,npwp,tgl_pkp,pkp,tgl,w) "
                    strSQL = strSQL & "VALUES(@entitas, @user_id, @kode, @nama, @id_cab, @alamat, @kota, @pos"
                    strSQL = strSQL & ", @tlp, @fax, @web, @cp, @npwp, @tgl_pkp"
                    strSQL = strSQL & ", @pkp, @tgl, @w);"
                Else
                    ' Each changed field adds "column = @param" to strSQL, with a leading ", "
                    ' once the list is non-empty. For example, if only nama and kota changed, the
                    ' list becomes "nama = @nama, kota = @kota". kode is never in the list, so an
                    ' update cannot change the key.
                    If TBoxNama.Text <> newRNAMA Then
                        If strSQL.Trim = "" Then
                            strSQL = "nama = @nama"
                        Else
                            strSQL = String.Concat(strSQL, ", nama = @nama")
                        End If
                    End If

                    ' Only the date parts are compared, so a change in the time of day alone does
                    ' not count as an edit.
                    If DTPtgl.Value.Date <> newTGL.Date Then
                        If strSQL.Trim = "" Then
                            strSQL = "tgl = @tgl"
                        Else
                            strSQL = String.Concat(strSQL, ", tgl = @tgl")
                        End If
                    End If

                    If TBoxKacab.Text <> newXCAB Then
                        If strSQL.Trim = "" Then
                            strSQL = "id_cab = @id_cab"
                        Else
                            strSQL = String.Concat(strSQL, ", id_cab = @id_cab")
                        End If
                    End If

                    If TBoxNpwp.Text <> newNPWP Then
                        If strSQL.Trim = "" Then
                            strSQL = "npwp = @npwp"
                        Else
                            strSQL = String.Concat(strSQL, ", npwp = @npwp")
                        End If
                    End If

                    If TBoxPKP.Text <> newPKP Then
                        If strSQL.Trim = "" Then
                            strSQL = "pkp = @pkp"
                        Else
                            strSQL = String.Concat(strSQL, ", pkp = @pkp")
                        End If
                    End If

                    If DTPpkp.Value.Date <> newPKPtgl.Date Then
                        If strSQL.Trim = "" Then
                            strSQL = "tgl_pkp = @tgl_pkp"
                        Else
                            strSQL = String.Concat(strSQL, ", tgl_pkp = @tgl_pkp")
                        End If
                    End If

                    If TBoxalamat.Text <> newALAMAT Then
                        If strSQL.Trim = "" Then
                            strSQL = "alamat = @alamat"
                        Else
                            strSQL = String.Concat(strSQL, ", alamat = @alamat")
                        End If
                    End If

                    If TBoxKota.Text <> newKOTA Then
                        If strSQL.Trim = "" Then
                            strSQL = "kota = @kota"
                        Else
                            strSQL = String.Concat(strSQL, ", kota = @kota")
                        End If
                    End If

                    If TBoxPos.Text <> newPOS Then
                        If strSQL.Trim = "" Then
                            strSQL = "pos = @pos"
                        Else
                            strSQL = String.Concat(strSQL, ", pos = @pos")
                        End If
                    End If

                    If TBoxTlp.Text <> newTLP Then
                        If strSQL.Trim = "" Then
                            strSQL = "tlp = @tlp"
                        Else
                            strSQL = String.Concat(strSQL, ", tlp = @tlp")
                        End If
                    End If

                    If TBoxFax.Text <> newFAX Then
                        If strSQL.Trim = "" Then
                            strSQL = "fax = @fax"
                        Else
                            strSQL = String.Concat(strSQL, ", fax = @fax")
                        End If
                    End If

                    If TBoxWeb.Text <> newWEB Then
                        If strSQL.Trim = "" Then
                            strSQL = "web = @web"
                        Else
                            strSQL = String.Concat(strSQL, ", web = @web")
                        End If
                    End If

                    If TBoxEmail.Text <> newEMAIL Then
                        If strSQL.Trim = "" Then
                            strSQL = "cp = @cp"
                        Else
                            strSQL = String.Concat(strSQL, ", cp = @cp")
                        End If
                    End If

                    If TBoxRem.Text <> newREM Then
                        If strSQL.Trim = "" Then
                            strSQL = "w = @w"
                        Else
                            strSQL = String.Concat(strSQL, ", w = @w")
                        End If
                    End If
                    ' If no field differs, strSQL stays empty, no UPDATE is built, and nothing
                    ' runs at 185, yet the saved message still shows at 194.
                    If strSQL.Trim <> "" Then
                        ' entitas and user_id are written on every real update, so the row records
                        ' the current entity and user ids whenever any tracked field changed.
                        strSQL = strSQL & ", entitas = @entitas, user_id = @user_id"
                        ' pSqlUpdate goes in front of the SET list, and the WHERE on kode closes
                        ' the statement.
                        strSQL = pSqlUpdate & strSQL & " WHERE kode = @kode"
                    End If
                End If
                ' This check skips the update when nothing changed. The insert text is never
                ' empty, so it always runs.
                If strSQL.Trim <> "" Then
                    sqlCommand.CommandText = strSQL
                    sqlCommand.ExecuteNonQuery()
                End If
            End If
            ' savedate is cleared only when the delete or save finished without an exception,
            ' because an error jumps to the Catch first.
            savedate = ""
            If pFlag = cDelete Then
                ' The message is the name box text followed by pMsgDeleted or pMsgSaved, chosen by
                ' the same flag test as the delete branch.
                MessageBox.Show(String.Concat(TBoxNama.Text, pMsgDeleted))
            Else
                MessageBox.Show(String.Concat(TBoxNama.Text, pMsgSaved))
            End If
        Catch ex As Exception
            ' After the error message, execution carries on below, so the connection is still
            ' closed and the form is still cleared.
            MessageBox.Show(String.Concat("Error: ", ex.Message.ToString))
        End Try
        Con.Close()
        Me.Cursor = Cursors.Default
        ' Pclear runs after both success and failure, so the typed values are not kept after an
        ' error.
        Pclear()
    End Sub
End Class
