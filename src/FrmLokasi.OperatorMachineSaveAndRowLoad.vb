' Saves and loads location entries for a form, using a Windows Forms grid and a MySQL connection.
' Prefshopr works from the operator code box and Prefshmsn works from the machine code box, and
' they share the same structure. Each one checks its box, opens a connection from
' Pembaharuan.F_con and runs one parameterised command picked by the mode string and by EditOK,
' then shows a message, closes the connection and calls Pclear. Activating a grid row loads that
' row into the fields and sets EditOK, which then locks the code box and refuses any "Newdata"
' save until the form is cleared.
Partial Public Class FrmLokasi
    Inherits System.Windows.Forms.Form

    Dim Pembaharuan As New WELTEVIK
    ' The mode the callers pass for a new entry; the date and computer stamped on it.
    Const TXTBARB As String = "Newdata"
    Dim AdminTgl As String = Format(Now, "yyyy-MM-dd")
    Dim AdminKomp As String = Environment.MachineName
    ''' <summary>
    ''' Only GrdLokasi_AfterRowActivate sets this in this file; while it is True, the code box is
    ''' locked and any "Newdata" save returns early.
    ''' </summary>
    Dim EditOK As Boolean
    ''' <summary>
    ''' KodeE holds the active row's code, which TBoxKode_TextChanged restores; LNama and LRem keep
    ''' the name and remark as they were loaded.
    ''' </summary>
    Dim LKode, LNama, LRem, KodeE As String
    Dim PKatLama As String
    Dim KodeMEsin, KodeOperator As String

    Private Sub Prefshopr(ByVal StatusI As String)
        Cursor = Cursors.WaitCursor
        ' Example: with EditOK True and StatusI "Newdata", the method resets the cursor and
        ' returns before any database work, even when the box is filled.
        Dim SimpanBlock As Boolean = False
        If TBoxOperator.Text.Trim = "" Then
            ErrProv.SetError(TBoxOperator, "Silahkan pilih Kode lokasi Mesin")
            SimpanBlock = True
        End If
        If (SimpanBlock Or (EditOK = True And StatusI = TXTBARB) = True) Then
            Cursor = Cursors.Default
            Return
        End If
        Dim sqlkode As String
        Dim con As New MySql.Data.MySqlClient.MySqlConnection
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        con = Pembaharuan.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim qty As Integer
        sqlkode = ""
        Try
            con.Open()
            If StatusI = TXTBARB Then
                sqlkode = "select Kode_lokasi from m_Lokasi where Kode_lokasi = @KodeLama"
                cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlkode, con)
                cmd.Parameters.AddWithValue("@KodeLama", KodeOperator & "")
                qty = cmd.ExecuteNonQuery
            Else
                ' In edit mode the query matches rows stamped with the same user and date from a
                ' different computer, excluding the typed code.
                If EditOK Then
                    sqlkode = "select Nama_Operator from m_Lokasi"
                    sqlkode = sqlkode & " where UserE = @User and TglE = @Tgl and Komputer <> @Komp and Kode_lokasi <> @Kode"
                Else
                    ' A query is built only when the typed code differs from the stored code; when
                    ' they match, no command runs but the success message still shows.
                    If TBoxOperator.Text <> KodeOperator Then
                        If sqlkode.Trim = "" Then
                            sqlkode = "select Kode_lokasi from m_Lokasi where Kode_lokasi = @Kode"
                        Else
                            sqlkode = sqlkode & " or Kode_lokasi = @Kode"
                        End If
                    End If
                    If sqlkode.Trim <> "" Then
                        sqlkode = sqlkode & " and UserE = @User and TglE = @Tgl"
                        ' Example: typed "B2" with KodeOperator "A1" gives the outer select over
                        ' the row whose Kode_lokasi is "A1" on this computer, gated by an exists
                        ' check on "B2" stamped by this user and date.
                        sqlkode = "select Nama_Operator from m_Lokasi where exists (" & sqlkode & ") and Komputer = @Komp and Kode_lokasi = @KodeLama"
                    End If
                End If
                If sqlkode.Trim <> "" Then
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlkode, con)
                    ' All five parameters are added whichever text was built; placeholders the
                    ' text lacks are simply not referenced.
                    cmd.Parameters.AddWithValue("@Kode", TBoxOperator.Text)
                    cmd.Parameters.AddWithValue("@KodeLama", KodeOperator & "")
                    cmd.Parameters.AddWithValue("@User", Ps_User & "")
                    cmd.Parameters.AddWithValue("@Tgl", AdminTgl & "")
                    cmd.Parameters.AddWithValue("@Komp", AdminKomp & "")
                    cmd.ExecuteNonQuery()
                End If
            End If
            LKode = ""
            If StatusI = TXTBARB Then
                MessageBox.Show(TBoxOperator.Text & " ditambahkan..!")
            Else
                MessageBox.Show(TBoxOperator.Text & " diperbaharui..!")
            End If
        Catch ex As Exception
            MessageBox.Show("Simpan Gagal..!" & ex.Message.ToString)
        End Try
        con.Close()
        Cursor = Cursors.Default
        Pclear()
    End Sub

    ''' <summary>
    ''' Follows the same steps as Prefshopr, but uses TBoxMEsin, KodeMEsin and the Nama_Lokasi
    ''' column, and stores the ExecuteNonQuery result in qty.
    ''' </summary>
    Private Sub Prefshmsn(ByVal StatusI As String)
        Cursor = Cursors.WaitCursor
        Dim SimpanBlock As Boolean = False
        If TBoxMEsin.Text.Trim = "" Then
            ErrProv.SetError(TBoxMEsin, "Silahkan pilih Kode lokasi Mesin")
            SimpanBlock = True
        End If
        If (SimpanBlock Or (EditOK = True And StatusI = TXTBARB) = True) Then
            Cursor = Cursors.Default
            Return
        End If
        Dim sqlkode As String
        Dim con As New MySql.Data.MySqlClient.MySqlConnection
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        con = Pembaharuan.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim qty As Integer
        sqlkode = ""
        Try
            con.Open()
            If StatusI = TXTBARB Then
                sqlkode = "select Kode_lokasi from m_Lokasi where Kode_lokasi = @KodeLama"
                cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlkode, con)
                cmd.Parameters.AddWithValue("@KodeLama", KodeMEsin & "")
                qty = cmd.ExecuteNonQuery
            Else
                If EditOK Then
                    sqlkode = "select Nama_Lokasi from m_Lokasi"
                    sqlkode = sqlkode & " where UserE = @User and TglE = @Tgl and Komputer <> @Komp and Kode_lokasi <> @Kode"
                Else
                    If TBoxMEsin.Text <> KodeMEsin Then
                        If sqlkode.Trim = "" Then
                            sqlkode = "select Kode_lokasi from m_Lokasi where Kode_lokasi = @Kode"
                        Else
                            sqlkode = sqlkode & " or Kode_lokasi = @Kode"
                        End If
                    End If
                    If sqlkode.Trim <> "" Then
                        sqlkode = sqlkode & " and UserE = @User and TglE = @Tgl"
                        sqlkode = "select Nama_Lokasi from m_Lokasi where exists (" & sqlkode & ") and Komputer = @Komp and Kode_lokasi = @KodeLama"
                    End If
                End If
                If sqlkode.Trim <> "" Then
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlkode, con)
                    cmd.Parameters.AddWithValue("@Kode", TBoxMEsin.Text)
                    cmd.Parameters.AddWithValue("@KodeLama", KodeMEsin & "")
                    cmd.Parameters.AddWithValue("@User", Ps_User & "")
                    cmd.Parameters.AddWithValue("@Tgl", AdminTgl & "")
                    cmd.Parameters.AddWithValue("@Komp", AdminKomp & "")
                    qty = cmd.ExecuteNonQuery
                End If
            End If
            LKode = ""
            If StatusI = TXTBARB Then
                MessageBox.Show(TBoxMEsin.Text & " ditambahkan..!")
            Else
                MessageBox.Show(TBoxMEsin.Text & " diperbaharui..!")
            End If
        Catch ex As Exception
            MessageBox.Show("Simpan Gagal..!" & ex.Message.ToString)
        End Try
        con.Close()
        Cursor = Cursors.Default
        Pclear()
    End Sub

    Private Sub GrdLokasi_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdLokasi.AfterRowActivate
        Dim GRow = GrdLokasi.ActiveRow.Cells(0).Text
        ' Both tools are enabled first; the Operator group check at the end then turns delete back
        ' off, so that check has to stay after these lines.
        TBarM.Tools("BDel").SharedProps.Enabled = True
        TBarM.Tools("BSave").SharedProps.Enabled = True
        ' Grid cells 1 to 4 hold code, name, remark and category, in that order, as this handler
        ' reads them.
        KodeE = GrdLokasi.ActiveRow.Cells(1).Text
        TBoxNama.Text = GrdLokasi.ActiveRow.Cells(2).Text
        TBoxRem.Text = GrdLokasi.ActiveRow.Cells(3).Text
        ' Cell 0 is not loaded into any field.
        CBoxPKat.Text = GrdLokasi.ActiveRow.Cells(4).Text
        ' Assigning the box fires TextChanged; because KodeE was set first, the text equals KodeE
        ' and no revert happens even when EditOK is still True from a previous row.
        TBoxKode.Text = KodeE
        LNama = TBoxNama.Text
        LRem = TBoxRem.Text
        PKatLama = CBoxPKat.Text
        ' EditOK is set only after every field is filled, so the loading itself is never treated
        ' as an edit.
        EditOK = True
        ' This clears any "Edit Tidak Diperkenankan" or empty-box errors left on the previous row.
        ErrProv.Clear()
        If Ps_Group = "Operator" Then
            TBarM.Tools("BDel").SharedProps.Enabled = False
        End If
    End Sub

    Private Sub TBoxKode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKode.KeyUp
        If e.KeyCode = Keys.Enter Then
            TBoxNama.Focus()
        End If
    End Sub

    Private Sub TBoxKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBoxKode.TextChanged
        ' Example: with KodeE "L01", typing "L012" flags the error and resets the text to "L01";
        ' that fires the handler again, which stops because the text now matches.
        If EditOK = True And TBoxKode.Text <> KodeE Then
            ErrProv.SetError(TBoxKode, "Edit Tidak Diperkenankan")
            TBoxKode.Text = KodeE
            TBoxKode.Focus()
        End If
    End Sub
End Class
