' Saves a supplier record to MySQL and responds when a row is picked in the supplier grid. pdeler
' checks the code and name boxes, then opens a connection from Clsf.F_con and takes one of three
' paths. When VisInputData is False it inserts a record with a code from FungsiTra.F_Generate. In
' mode text 27482 it runs the single statement. Otherwise it updates only the fields that differ
' from stored values such as NmSpplr. Each path that opened the connection closes it, and only a
' successful run clears kodeTerpilih, shows a message and calls Pclear. Picking a grid row passes
' the row's second cell to ptampil2.
Imports MySql.Data.MySqlClient


Partial Public Class FrmSupplier
    Inherits System.Windows.Forms.Form

    ' The company (kodept), user and date the save stamps on a supplier; the code last picked.
    Dim kodept As String = Ps_comID
    Dim system1 As String = Ps_User
    ''' <summary>
    ''' The initializer runs once, when the form instance is built, so every save from this instance
    ''' stamps that day's date in yyyy-MM-dd form.
    ''' </summary>
    Dim tglsystem As String = Format(Now, "yyyy-MM-dd")
    Dim kodeTerpilih As String

    ''' <summary>
    ''' Saves the supplier in the given mode. New records get a generated code, edits send only the
    ''' fields that changed, and the mode compared with text 27482 runs a single statement keyed on
    ''' code and kodept.
    ''' </summary>
    Private Sub pdeler(mode As String)
        Dim SP As String

        ' Each exit below resets the cursor to Cursors.Default, whether it is a validation stop, a
        ' zero from the generator, an exception or a success.
        Cursor = Cursors.WaitCursor

        Dim ada As Boolean = False
        ' VB evaluates "Text.Trim <> "" = False" left to right, so this is true when the code is
        ' blank. The check is skipped for new records because their code is generated below.
        If TBoxKode.Text.Trim <> "" = False And VisInputData = True Then
            ' Both checks run before anything returns, so a blank code and a blank name can be
            ' flagged together. Either one sets ada and stops the save at the next If.
            ErrProv.SetError(TBoxKode, Bahasa.cbe55709bfe1130adde3c11a816f56017(145033))
            ada = True
        End If

        If TBoxNama.Text.Trim <> "" = False Then
            ErrProv.SetError(TBoxNama, Bahasa.cbe55709bfe1130adde3c11a816f56017(145076))
            ada = True
        End If

        ' Stops before opening a connection when validation failed. New records never reach the
        ' single statement of mode 27482, because it needs an existing code.
        If ada = True Or (VisInputData = False And mode = Bahasa.cbe55709bfe1130adde3c11a816f56017(27482)) Then
            Cursor = Cursors.Default
            Exit Sub

        End If

        Dim con = New MySqlConnection
        Dim cmd As New MySqlCommand

        ' The connection comes back from Clsf.F_con unopened. Open is inside the Try, so a failed
        ' connect is reported by the Catch below.
        con = Clsf.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        SP = ""
        Try

            con.Open()


            Dim angka As Integer
            If VisInputData = False Then
                ' A result of 0 means no code was produced. The save then stops with a message and
                ' closes the connection without writing anything.
                angka = FungsiTra.F_Generate(kodept, Bahasa.cbe55709bfe1130adde3c11a816f56017(145123))
                If angka = 0 Then
                    MessageBox.Show(Bahasa.cbe55709bfe1130adde3c11a816f56017(145130))
                    con.Close()
                    Cursor = Cursors.Default
                    Exit Sub
                End If
                ' Right keeps only the last five characters of the text joined with the number.
                ' For example, angka 42 gives a code ending in "42", with the first three
                ' characters taken from the end of that text. A number of six digits, such as
                ' 123456, becomes "23456".
                TBoxKode.Text = Microsoft.VisualBasic.Right(Bahasa.cbe55709bfe1130adde3c11a816f56017(140939) & angka.ToString.Trim, 5)
            End If


            ' The check at the earlier If guarantees that VisInputData is True in this branch, so
            ' TBoxKode still holds the code of an existing record. The code is escaped, and kodept
            ' is appended as it stands.
            If mode = Bahasa.cbe55709bfe1130adde3c11a816f56017(27482) Then
                Dim cari As String = Bahasa.cbe55709bfe1130adde3c11a816f56017(145205) & MySqlHelper.EscapeString(TBoxKode.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(29356) + kodept + Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                SP = cari

                Dim cmd1 = New MySqlCommand(SP, con)
                cmd1.ExecuteNonQuery()


            Else
                If VisInputData = False Then
                    ' Values are joined with the same separator text in a fixed order: user, date,
                    ' kodept, code, name, address, city, postal code, phone, fax, web, email,
                    ' contact person and country. Reordering them would shift every value into a
                    ' different slot.
                    SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(145290) & Bahasa.cbe55709bfe1130adde3c11a816f56017(35897) + system1 + Bahasa.cbe55709bfe1130adde3c11a816f56017(35916) + tglsystem + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + kodept + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxKode.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxNama.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxalamat.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxKota.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxPos.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxTlp.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxFax.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxWeb.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxEmail.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxPerson.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(35935) + MySqlHelper.EscapeString(TBoxNegara.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(52497)
                Else
                    ' SP is still empty here, so a changed name always uses the first form. Each
                    ' later block uses its first text if nothing has been added yet, and its
                    ' second text to append otherwise. For example, if only city and email
                    ' changed, city uses text 141477 and email uses text 141684.
                    If TBoxNama.Text <> NmSpplr Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141405) + MySqlHelper.EscapeString(TBoxNama.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141422) + MySqlHelper.EscapeString(TBoxNama.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If

                    If TBoxPerson.Text <> fpersonBeforeEdit Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141705) + MySqlHelper.EscapeString(TBoxPerson.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141726) + MySqlHelper.EscapeString(TBoxPerson.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If


                    If TBoxalamat.Text <> Almt Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141441) + MySqlHelper.EscapeString(TBoxalamat.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141458) + MySqlHelper.EscapeString(TBoxalamat.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If

                    If TBoxKota.Text <> Kota Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141477) + MySqlHelper.EscapeString(TBoxKota.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141494) + MySqlHelper.EscapeString(TBoxKota.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If

                    If TBoxPos.Text <> KdPos Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141513) + MySqlHelper.EscapeString(TBoxPos.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141528) + MySqlHelper.EscapeString(TBoxPos.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If

                    If TBoxTlp.Text <> Tlpn Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141545) + MySqlHelper.EscapeString(TBoxTlp.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141564) + MySqlHelper.EscapeString(TBoxTlp.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If

                    If TBoxFax.Text <> Fax Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141585) + MySqlHelper.EscapeString(TBoxFax.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141600) + MySqlHelper.EscapeString(TBoxFax.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If

                    If TBoxWeb.Text <> WebSpplr Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141617) + MySqlHelper.EscapeString(TBoxWeb.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141640) + MySqlHelper.EscapeString(TBoxWeb.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If

                    If TBoxEmail.Text <> Email Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(141665) + MySqlHelper.EscapeString(TBoxEmail.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141684) + MySqlHelper.EscapeString(TBoxEmail.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If

                    If TBoxNegara.Text <> Country Then
                        If SP.Trim <> "" = False Then
                            SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(145594) + MySqlHelper.EscapeString(TBoxNegara.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        Else
                            SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(145617) + MySqlHelper.EscapeString(TBoxNegara.Text) & Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)

                        End If
                    End If
                    ' When no box differs from its stored value, SP stays empty and no statement
                    ' runs. The success message and Pclear still follow.
                    If SP.Trim <> "" Then
                        SP = SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(141981) + system1 + Bahasa.cbe55709bfe1130adde3c11a816f56017(36080) + tglsystem + Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)
                        ' The assignment list is wrapped last, after the user and date stamp has
                        ' been appended. The key, made of the escaped code and kodept, goes at the
                        ' end.
                        SP = Bahasa.cbe55709bfe1130adde3c11a816f56017(145642) + SP + Bahasa.cbe55709bfe1130adde3c11a816f56017(142140) + MySqlHelper.EscapeString(TBoxKode.Text) + Bahasa.cbe55709bfe1130adde3c11a816f56017(29356) + kodept + Bahasa.cbe55709bfe1130adde3c11a816f56017(2759)


                    End If
                End If

                If SP.Trim <> "" Then
                    Dim cmd1 = New MySqlCommand(SP, con)
                    cmd1.ExecuteNonQuery()

                End If

            End If

            ' The clear is reached only when the chosen statement has completed without an
            ' exception.
            kodeTerpilih = ""

            ' The message text depends on the mode. In both cases it starts with the supplier name
            ' as it stands in TBoxNama.
            If mode = Bahasa.cbe55709bfe1130adde3c11a816f56017(27482) Then
                MessageBox.Show(TBoxNama.Text + Bahasa.cbe55709bfe1130adde3c11a816f56017(36956))
            Else
                MessageBox.Show(TBoxNama.Text + Bahasa.cbe55709bfe1130adde3c11a816f56017(142171))
            End If

        Catch ex As Exception

            ' A failure leaves VisInputData unchanged. A retry of a new record therefore calls
            ' F_Generate again and overwrites any code already placed in TBoxKode.
            Dim dr = MessageBox.Show(Bahasa.cbe55709bfe1130adde3c11a816f56017(29149) + ex.Message.ToString())
            con.Close()
            Cursor = Cursors.Default
            Exit Sub

        End Try

        con.Close()
        Cursor = Cursors.Default
        ' This runs only after the Try block completes, so the form keeps its input when saving failed.
        Pclear()


    End Sub


    Private Sub GridSupplier_AfterRowActivate(sender As Object, e As EventArgs) Handles GridSupplier.AfterRowActivate
        ' Rows whose second cell is empty are ignored. Any other value is passed as text to
        ' ptampil2.
        If GridSupplier.ActiveRow.Cells(1).Text <> "" Then

            ptampil2(GridSupplier.ActiveRow.Cells(1).Text)
        End If
    End Sub
End Class
