' Saves a location to the rkplokasi table: when Kon is "Tambah" it inserts a row, otherwise it
' updates one. Prefsh checks the code and name boxes, maps the category combo text to a type code,
' runs one parameterized MySQL command, shows a result message, then closes the connection and
' calls Pclear.
Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class FrmLokasi
    Inherits System.Windows.Forms.Form

    Dim conn As New WELTEVIK
    Dim Ganti As Boolean
    Dim SKode, NamaLokasi, Alasan, Tipe As String
    Private Sub Prefsh(ByVal Kon As String)
        Me.Cursor = Cursors.WaitCursor
        Dim msg As Boolean = False
        If TBoxKode.Text.Trim = "" Then
            ErrProv.SetError(TBoxKode, "Kode lokasi harus diisi")
            msg = True
        End If
        If TBoxNama.Text.Trim = "" Then
            ErrProv.SetError(TBoxNama, "Nama lokasi harus diisi")
            msg = True
        End If
        ' And binds tighter than Or, so this exits when validation failed, or when adding while
        ' EditOK is true. ErrProv marks set here are not cleared in this method.
        If msg Or EditOK And Kon = "Tambah" Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        Dim scmd, Panjang As String
        Dim Koneksi As New MySqlConnection
        Dim exe As New MySqlCommand
        Koneksi = conn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        scmd = ""
        Dim Kategori As String = CBoxPKat.Text.Trim.ToLower
        ' The match is on the lowercased, trimmed text, so "K" gives "003". Any other text uses
        ' its first three characters: "Gudang" gives "Gud", which becomes "GUD" when @tipe is
        ' bound.
        Select Case Kategori
            Case "k"
                Panjang = "003"
            Case "b"
                Panjang = "004"
            Case "i"
                Panjang = "006"
            Case "l"
                Panjang = "008"
            Case Else
                Panjang = VB.Left(CBoxPKat.Text, 3)
        End Select
        Try
            Koneksi.Open()

            ' The insert writes only kodelok and kodeunit, so name, remark and type stay unset on
            ' a new row.
            If Kon = "Tambah" Then
                scmd = "insert into rkplokasi set " _
                     & "kodelok=@kode," _
                     & "kodeunit=@unit"
                Dim da2 As New MySqlCommand(scmd, Koneksi)
                da2.Parameters.AddWithValue("@kode", TBoxKode.Text)
                da2.Parameters.AddWithValue("@unit", KodeCabang)
                Dim exe2 As Integer = da2.ExecuteNonQuery()
            Else
                ' With EditOK every column is rewritten, and the row is matched on kodelok alone.
                If EditOK Then
                    scmd = "update rkplokasi "
                    scmd = scmd _
                        & "set diubah=@user," _
                        & "tglUbah=@tgl," _
                        & "kodelok=@kode," _
                        & "Namalokasi=@nama," _
                        & "kodeunit=@unit," _
                        & "Rem=@rem," _
                        & "Tipelokasi=@tipe " _
                        & "where kodelok=@kode"
                Else
                    ' Otherwise the SET list holds only changed columns. If the name and remark
                    ' changed, it becomes "Namalokasi=@nama,Rem=@rem,diubah=@user,tglUbah=@tgl".
                    If TBoxNama.Text <> LNama Then
                        If scmd.Trim = "" Then
                            scmd = "Namalokasi=@nama"
                        Else
                            scmd = scmd & "," & _
                            "Namalokasi=@nama"
                        End If
                    End If
                    ' This compares the mapped type code, not the combo text, with PKatLama,
                    ' ignoring case.
                    If Panjang.Trim.ToLower <> PKatLama.Trim.ToLower Then
                        If scmd.Trim = "" Then
                            scmd = "Tipelokasi=@tipe"
                        Else
                            scmd = scmd & "," & _
                            "Tipelokasi=@tipe"
                        End If
                    End If
                    If TBoxRem.Text <> LRem Then
                        If scmd.Trim = "" Then
                            scmd = "Rem=@rem"
                        Else
                            scmd = scmd & "," & _
                            "Rem=@rem"
                        End If
                    End If

                    ' When nothing changed, scmd stays empty, so no command runs, yet the
                    ' "berhasil diganti" message still shows.
                    If scmd.Trim <> "" Then
                        scmd = scmd & "," & _
                        "diubah=@user," & _
                        "tglUbah=@tgl"
                        scmd = "update rkplokasi set " & scmd & _
                        " where kodelok=@kode" & _
                        " and kodeunit=@unit"
                    End If
                End If
                ' Every parameter is bound even when the statement does not use it.
                If scmd.Trim <> "" Then
                    Dim da2 As New MySqlCommand(scmd, Koneksi)
                    da2.Parameters.AddWithValue("@kode", TBoxKode.Text)
                    da2.Parameters.AddWithValue("@nama", TBoxNama.Text)
                    da2.Parameters.AddWithValue("@rem", TBoxRem.Text)
                    da2.Parameters.AddWithValue("@tipe", VB.Left(Panjang.ToUpper, 3))
                    da2.Parameters.AddWithValue("@unit", KodeCabang)
                    da2.Parameters.AddWithValue("@user", Ps_ID)
                    da2.Parameters.AddWithValue("@tgl", Now)
                    Dim exe2 As Integer = da2.ExecuteNonQuery()
                End If
            End If
            ' SKode is cleared only when no exception was thrown before this point.
            SKode = ""
            If Kon = "Tambah" Then
                Dim sl As DialogResult
                sl = MessageBox.Show(TBoxNama.Text & " berhasil disimpan")
            Else
                Dim sl As DialogResult
                sl = MessageBox.Show(TBoxNama.Text & " berhasil diganti")
            End If
        Catch ex As Exception
            Dim sl As DialogResult
            sl = MessageBox.Show("Error add or update Rencana " & ex.Message.ToString)
        End Try
        ' The connection is closed and Pclear runs after both success and a caught error, so the
        ' form is reset either way.
        Koneksi.Close()
        Me.Cursor = Cursors.Default
        Pclear()
    End Sub
End Class
