Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmTT
    Inherits System.Windows.Forms.Form

    ' The open period's answer, the messages, the customer picked, the new receipt's state, the
    ' connection and command, the date format, the number's prefix and length, the tables and the
    ' values loaded last, which an edit is compared with.
    Const RegEx As String = "", Peg As String = "Tanggal ", NonAktif As String = " diluar periode yang aktif", Pl As String = "Pilih customer terlebih dahulu"
    Const TglSal As String = "Pengisian Periode Transaksi Tidak Sesuai", PindahTgl As String = "Nomor transaksi gagal dibuat"
    Const NoSukses As String = " No. ", Berhasil As String = " telah dihapus", tersimpan As String = " telah disimpan", Gagal As String = "Gagal Simpan Data, "
    Const BlnThn As String = "yyyy-MM-dd", Tprefix As String = "TT", Panjang As String = "5", Ta As String = "tandaterima", TfTt As String = "tt"
    Dim Idcus As String, Baru As Boolean = True, NoAwal As String = ""
    Dim cm As MySqlCommand, Sql As String, kon As MySqlConnection, Konek As New WELTEVIK
    Dim TglAwal As Date, Dari As String = ""

    ''' <summary>
    ''' Saves the receipt on screen in one of two ways. When st is "Ubah", it runs the batch for an
    ''' existing receipt plus one statement per listed row. Otherwise it inserts a new receipt or
    ''' updates only the changed header fields, then handles the grid rows. On success it closes the
    ''' connection and calls Pclear.
    ''' </summary>
    Private Sub Psimpan(ByVal st As String)
        Me.Cursor = Cursors.WaitCursor
        Dim salah As Boolean = False
        Dim Tra As New WELTEVIKTra
        ' Commits any cell still being edited, so the loops below read the values the user just
        ' typed.
        GridFak.UpdateData()
        ' The period check comes before all other validation, so any answer other than RegEx stops
        ' the save before any error marks are set.
        If Tra.F_Period(DtpTgl.Value) <> RegEx Then
            Me.Cursor = Cursors.Default
            MessageBox.Show(Peg & DtpTgl.Value & NonAktif)
            Return
        End If


        ' The customer is required only outside the "Ubah" path. Idcus is taken from the first
        ' cell of the chosen row.
        If st <> "Ubah" Then
            If CboCus.Text = "" Then
                ErrProv.SetError(CboCus, Pl)
                salah = True
            Else
                Idcus = CboCus.ActiveRow.Cells(0).Text
            End If
        End If

        ' For a new receipt, the number shown (read without prompts or literals) must still match
        ' NoAwal. Otherwise the error is placed on the date picker.
        If Baru = True And TBoxNo.MaskedTextProvider.ToString(False, False).Trim() <> NoAwal.Trim() Then
            ErrProv.SetError(DtpTgl, TglSal)
            salah = True
        End If

        ' Both checks run before this point, so the user sees every error mark at once.
        If Not salah Then
            cm = New MySqlCommand(Sql, kon)
            kon = Konek.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Sql = ""
            Dim Idd As Integer
            Dim no As String
            ' The date is written as text in yyyy-MM-dd form, for example 2-Mar of that year
            ' becomes yyyy-03-02.
            no = DtpTgl.Value.ToString(BlnThn)
            Try
                kon.Open()

                If Baru Then
                    ' A generated number of zero means no number could be made. The save stops
                    ' here and nothing is written.
                    Idd = Tra.F_Generate(Tprefix, Panjang)
                    If Idd = 0 Then
                        MessageBox.Show(PindahTgl)
                        kon.Close()
                        Me.Cursor = Cursors.Default
                        Return
                    End If
                Else
                    ' Integer.Parse throws on text that is not a number. The Catch below reports
                    ' it and the form keeps its entries.
                    Idd = Integer.Parse(TBoxNo.Text)
                End If
                Sql = ""
                If st = "Ubah" Then
                    Sql = "INSERT INTO " & Tprefix & "" & Idd & ");"
                    Sql = Sql & "INSERT INTO " & Tprefix & "" & Idd & ");"

                    cm = New MySqlCommand(Sql, kon)
                    cm.CommandTimeout = 0
                    Dim jml1 As Integer = cm.ExecuteNonQuery
                    Sql = ""
                    ' Only rows with a column 6 value above zero add a statement. If no row
                    ' qualifies, the batch stays blank and is not run.
                    For Each r As UltraGridRow In GridFak.Rows
                        If r.Cells(6).Value > 0 Then
                            Sql = Sql & "INSERT INTO " & Ta & "" & Tprefix & "" & r.Cells(0).Value & "');"
                        End If
                    Next
                    If Sql <> "" Then
                        cm = New MySqlCommand(Sql, kon)
                        Dim jml2 As Integer = cm.ExecuteNonQuery
                    End If
                Else
                    Sql = ""
                    If Baru Then
                        Sql = "UPDATE "
                        Sql = Sql & "" & Ta & "" & TfTt & "','" & Tprefix & "','" & Idd & "','" & no & "','" & MySqlHelper.EscapeString(TBoxDari.Text) & "','" & Idcus & ""
                    Else
                        ' Fields are compared with the values loaded last, and only changed ones
                        ' are added as comma-joined pieces. If only the sender changed, there is
                        ' one piece. If nothing changed, Sql stays blank and no update runs.
                        If DtpTgl.Value.ToString(BlnThn) <> TglAwal.ToString(BlnThn) Then
                            If Sql.Trim = "" Then
                                Sql = "`ttd_Tgl`='" & no & "'"
                            Else
                                Sql = Sql & ",`ttd_Tgl`='" & no & "'"
                            End If
                        End If
                        If TBoxDari.Text <> Dari Then
                            If Sql.Trim = "" Then
                                Sql = "`ttd_Dari`='" & MySqlHelper.EscapeString(TBoxDari.Text) & "'"
                            Else
                                Sql = Sql & ",`ttd_Dari`='" & MySqlHelper.EscapeString(TBoxDari.Text) & "'"
                            End If
                        End If
                        If Sql.Trim <> "" Then
                            Sql = "UPDATE " & Ta & "" & TfTt & "" & Sql
                            Sql = "" & Sql & "" & Tprefix & "" & Idd
                        End If
                    End If
                    If Sql <> "" Then
                        cm = New MySqlCommand(Sql, kon)
                        cm.CommandTimeout = 0
                        Dim jml3 As Integer = cm.ExecuteNonQuery
                    End If

                    Dim r As UltraGridRow
                    Dim dn, sqldel, sqlinq As String
                    dn = ""
                    sqldel = ""
                    sqlinq = ""
                    Dim nf As Decimal
                    Dim bj, ms, idjb As Short
                    Dim idm As Integer
                    Dim tgl As Date
                    For Each r In GridFak.Rows
                        idm = r.Cells(0).Value
                        tgl = r.Cells(1).Value
                        nf = r.Cells(6).Value
                        bj = r.Cells(8).Value
                        ms = r.Cells(7).Value
                        idjb = r.Cells(9).Value
                        ' Example: bj 0 with ms 5 takes the first branch. bj 3 with ms 0 takes the
                        ' second. When both are zero, only the first branch runs, because of the
                        ' ElseIf.
                        If nf > 0 And (bj = 0 Or ms = 0) Then
                            Sql = ""
                            ' Rows whose column 10 is not 1 are skipped even when the amount test
                            ' passes.
                            If bj = 0 And r.Cells(10).Value = 1 Then
                                If dn = "" Then
                                    dn = "" & Ta & "" & TfTt & "','" & Tprefix & "" & Idd & "" & nf & "" & idm & "','" & tgl.ToString(BlnThn) & "','" & MySqlHelper.EscapeString(r.Cells(2).Text) & "" & r.Cells(3).Value & ""
                                    sqlinq = "INSERT INTO " & Ta & "" & Idd & "" & Tprefix & "" & idm & "');"
                                Else
                                    dn = dn & "" & Ta & "" & TfTt & "','" & Tprefix & "" & Idd & "" & nf & "" & idm & "','" & tgl.ToString(BlnThn) & "','" & MySqlHelper.EscapeString(r.Cells(2).Text) & "" & r.Cells(3).Value & ""
                                    sqlinq = sqlinq & "INSERT INTO " & Ta & "" & Idd & "" & Tprefix & "" & idm & "');"
                                End If
                            ElseIf ms = 0 And r.Cells(10).Value = 1 Then
                                ' Each row on this path adds one piece to sqldel and one statement
                                ' to sqlinq.
                                Sql = "" & Tprefix & "" & Idd & "" & idjb & "');"
                                sqlinq = sqlinq & "INSERT INTO " & Ta & "" & Tprefix & "" & idm & "');"
                                If sqldel = "" Then
                                    sqldel = Sql
                                Else
                                    sqldel = sqldel & "" & Sql
                                End If
                            End If
                        End If
                    Next
                    If dn <> "" Then
                        dn = "" & dn & ""
                    End If
                    ' sqlinq grows only alongside dn or sqldel, so this check covers it. The
                    ' pieces run as one batch in the order sqldel, dn, sqlinq.
                    If dn <> "" Or sqldel <> "" Then
                        dn = sqldel & "" & dn & "" & sqlinq
                        cm = New MySqlCommand(dn, kon)
                        cm.CommandTimeout = 0
                        Dim jml4 As Integer = cm.ExecuteNonQuery
                    End If
                End If

                If st = "Ubah" Then
                    ' The "Ubah" path reports the number with the deleted text. The other paths
                    ' use the saved text.
                    Dim re As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & NoSukses & Idd & Berhasil)
                Else
                    Dim re As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & NoSukses & Idd & tersimpan)
                End If

            Catch ex As Exception
                ' On failure the form is not cleared, so the user can correct the entries and save
                ' again.
                Dim dre As DialogResult = MessageBox.Show(Gagal & ex.Message.ToString)
                kon.Close()
                Me.Cursor = Cursors.Default
                Return
            End Try
            kon.Close()
            Me.Cursor = Cursors.Default
            ' Clearing happens only after a successful save and after the connection is closed.
            Pclear()
        Else
            ' When validation fails, only the cursor is reset. The error marks stay visible.
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
