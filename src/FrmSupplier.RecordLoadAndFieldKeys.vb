' Loads one supplier row by its Npwp key into the form's text boxes and tracks edits against a
' snapshot of the loaded values. ptampil2 runs a parameterised query and fills each box, turning
' DBNull into empty text. It then copies the box texts into class-level baseline fields and sets
' VisInputData, so later handlers treat the form as editing a loaded record. Enter in the key box
' triggers that load, and the key box's TextChanged handler then holds the key at its loaded
' value. The field KeyUp handlers move focus, or enable Save when a text differs from its baseline
' and RightsVar grants the matching right.
Imports MySql.Data.MySqlClient

Partial Public Class FrmSupplier
    Inherits System.Windows.Forms.Form

    Private KonknGen As New WELTEVIK
    ''' <summary>
    ''' Set to True by ptampil2 once a row is read; it chooses which right (Kedit or Kadd) the field
    ''' handlers check, and it turns on the key lock in TBoxKode_TextChanged.
    ''' </summary>
    Dim VisInputData As Boolean
    ''' <summary>
    ''' Baselines written at the end of each row read in ptampil2; the KeyUp handlers compare live
    ''' box text against these to decide whether Save should be enabled.
    ''' </summary>
    Dim NPWPEd, NmSpplr, Almt, Kota, KdPos, Tlpn, Fax, WebSpplr, Email, Country As String
    ''' <summary>
    ''' Baseline for the date picker; DtpTgl_KeyUp compares the full value with it, while
    ''' DtpTgl_ValueChanged compares only against its date part.
    ''' </summary>
    Dim tgl As DateTime

    ' The designer's tools (TBNew, TBSave, TBDelete) and the flag values ptampil2 and the box
    ' handlers set and compare; the supplier table's name parts (<master>supplier<ContrlDta>).
    Private Class ngTxtbok
        Public Const Add As String = "TBNew"
        Public Const Delete As String = "TBDelete"
        Public Const Save As String = "TBSave"
        Public Const drow As Boolean = True
        Public Const PlaceOrd As Boolean = True
    End Class
    Private Class ngTBL
        Public Const master As String = ""
        Public Const ContrlDta As String = ""
    End Class

    ''' <summary>
    ''' New, Delete and the key box are enabled before the query, so they stay enabled even when no
    ''' row matches; with no match the boxes, baselines and VisInputData keep their previous state.
    ''' </summary>
    Public Sub ptampil2(ByVal strkey As String)
        Dim MyConn As New MySqlConnection
        MyConn = KonknGen.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        TBarMgr.Tools(ngTxtbok.Add).SharedProps.Enabled = ngTxtbok.drow
        TBarMgr.Tools(ngTxtbok.Delete).SharedProps.Enabled = ngTxtbok.drow
        TBoxKode.Enabled = ngTxtbok.drow

        Try
            Dim Strsearch As String
            Dim cmd2 As MySqlCommand
            Dim DR As MySqlDataReader
            MyConn.Open()
            ' The key is passed as the @Npwp parameter rather than joined into the SQL text; only
            ' the table name parts come from ngTBL.
            Strsearch = "Select * From " & ngTBL.master & "supplier Where Npwp=@Npwp" & ngTBL.ContrlDta & ""
            cmd2 = New MySqlCommand(Strsearch, MyConn)
            cmd2.Parameters.AddWithValue("@Npwp", strkey)
            DR = cmd2.ExecuteReader
            ' If several rows share the key, each one overwrites the boxes and baselines in turn,
            ' so the last row read is what remains.
            While DR.Read

                NPWPEd = strkey
                ' IIf evaluates both branches, so DR(...) is read even for a DBNull column; the
                ' null test only swaps in empty text.
                TBoxNama.Text = IIf(IsDBNull(DR("NamaSupplier")) = True, "", DR("NamaSupplier"))
                TBoxalamat.Text = IIf(IsDBNull(DR("Alamat")) = True, "", DR("Alamat"))
                TBoxKota.Text = IIf(IsDBNull(DR("Kota")) = True, "", DR("Kota"))
                TBoxPos.Text = IIf(IsDBNull(DR("kodepos")) = True, "", DR("kodepos"))
                TBoxTlp.Text = IIf(IsDBNull(DR("NoTelephone")) = True, "", DR("NoTelephone"))
                TBoxFax.Text = IIf(IsDBNull(DR("Fax")) = True, "", DR("Fax"))
                TBoxWeb.Text = IIf(IsDBNull(DR("WebSupplier")) = True, "", DR("WebSupplier"))
                TBoxEmail.Text = IIf(IsDBNull(DR("Email")) = True, "", DR("Email"))
                TBoxPerson.Text = IIf(IsDBNull(DR("PersonInCharge")) = True, "", DR("PersonInCharge"))
                TBoxNegara.Text = IIf(IsDBNull(DR("Country")) = True, "", DR("Country"))

                ' NPWPEd was set at the top of the loop, so this assignment matches it and
                ' TBoxKode_TextChanged lets it stand even when VisInputData is already True from
                ' an earlier load.
                TBoxKode.Text = NPWPEd
                ' Baselines come from the boxes after the DBNull substitution, so a null column
                ' compares as empty text in the KeyUp handlers.
                NmSpplr = TBoxNama.Text
                Almt = TBoxalamat.Text
                Kota = TBoxKota.Text
                KdPos = TBoxPos.Text
                Tlpn = TBoxTlp.Text
                Fax = TBoxFax.Text
                WebSpplr = TBoxWeb.Text
                Email = TBoxEmail.Text
                Country = TBoxNegara.Text
                fpersonBeforeEdit = TBoxPerson.Text
                VisInputData = ngTxtbok.drow
                If RightsVar.Kadd = ngTxtbok.PlaceOrd Then
                    TBarMgr.Tools(ngTxtbok.Add).SharedProps.Enabled = ngTxtbok.drow
                End If

            End While
            DR.Close()

        Catch ex As Exception
            ' Any failure while opening or reading is shown in a message box and not rethrown;
            ' execution continues to close the connection.
            Dim Hasil As DialogResult = MessageBox.Show("Info Saat tampilkan data Customer (KnCstmrDowf.vb) :" & ex.Message)
        End Try
        MyConn.Close()
    End Sub

    ''' <summary>
    ''' Enter loads the record for whatever key is typed, then moves on to the name box; a key with
    ''' no matching row leaves the form as it was.
    ''' </summary>
    Private Sub TBoxKode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKode.KeyUp
        If e.KeyCode = Keys.Enter Then
            ptampil2(TBoxKode.Text)
            TBoxNama.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After a load, the key box is locked to NPWPEd. Example: loaded key A, the user types B
    ''' giving AB; AB differs from A, so an error marker is set and the text goes back to A. That
    ''' restore raises TextChanged again, but the text now equals NPWPEd, so it stops there.
    ''' </summary>
    Private Sub TBoxKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBoxKode.TextChanged
        If VisInputData = ngTxtbok.drow And TBoxKode.Text <> NPWPEd Then
            ErrProv.SetError(TBoxKode, "DATA DENGAN KODE ITEM YANG SAMA SUDAH PERNAH DISIMPAN")
            TBoxKode.Text = NPWPEd
            TBoxKode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down only move focus; any other key enables Save when the picker's value differs
    ''' from tgl, under the same rights rule as the text fields.
    ''' </summary>
    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxNama.Focus()

            Case Keys.Down
                TBoxTlp.Focus()

            Case Else
                If DtpTgl.Value <> tgl Then
                    If VisInputData Then
                        If RightsVar.Kedit = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    Else
                        If RightsVar.Kadd = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub DtpTgl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpTgl.ValueChanged
        If DtpTgl.Value <> tgl.Date Then
            If VisInputData Then
                If RightsVar.Kedit = ngTxtbok.PlaceOrd Then
                    TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                End If
            Else
                If RightsVar.Kadd = ngTxtbok.PlaceOrd Then
                    TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter and Up walk the field chain name, address, city, postcode, phone, fax; these handlers
    ''' only ever enable Save, so retyping the original text leaves it enabled.
    ''' </summary>
    Private Sub TBoxNama_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNama.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxalamat.Focus()

            Case Keys.Up
                DtpTgl.Focus()

            Case Else
                If TBoxNama.Text <> NmSpplr Then
                    ' VisInputData picks the right to check: Kedit when a record was loaded, Kadd
                    ' for a new entry; if that right does not equal ngTxtbok.PlaceOrd, Save keeps
                    ' its current state.
                    If VisInputData Then
                        If RightsVar.Kedit = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    Else
                        If RightsVar.Kadd = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxalamat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxalamat.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxKota.Focus()

            Case Keys.Up
                TBoxNama.Focus()

            Case Else
                ' Before any load the baseline is Nothing, and Visual Basic string comparison
                ' treats Nothing as empty text, so an empty box does not enable Save.
                If TBoxalamat.Text <> Almt Then
                    If VisInputData Then
                        If RightsVar.Kedit = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    Else
                        If RightsVar.Kadd = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxKota_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKota.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxPos.Focus()

            Case Keys.Up
                TBoxalamat.Focus()

            Case Else
                If TBoxKota.Text <> Kota Then
                    If VisInputData Then
                        If RightsVar.Kedit = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    Else
                        If RightsVar.Kadd = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Example: loaded postcode 12345, the user types 6 giving 123456; that differs from KdPos, so
    ''' with VisInputData True and Kedit matching PlaceOrd, Save is enabled.
    ''' </summary>
    Private Sub TBoxPos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPos.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxTlp.Focus()

            Case Keys.Up
                TBoxKota.Focus()

            Case Else
                If TBoxPos.Text <> KdPos Then
                    If VisInputData Then
                        If RightsVar.Kedit = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    Else
                        If RightsVar.Kadd = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Arrow keys other than Up, and keys like Tab, fall into Case Else too, so the baseline check
    ''' runs on every key release that is not Enter or Up.
    ''' </summary>
    Private Sub TBoxTlp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxTlp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxFax.Focus()

            Case Keys.Up
                TBoxPos.Focus()

            Case Else
                If TBoxTlp.Text <> Tlpn Then
                    If VisInputData Then
                        If RightsVar.Kedit = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    Else
                        If RightsVar.Kadd = ngTxtbok.PlaceOrd Then
                            TBarMgr.Tools(ngTxtbok.Save).SharedProps.Enabled = ngTxtbok.drow
                        End If
                    End If
                End If
        End Select
    End Sub
End Class
