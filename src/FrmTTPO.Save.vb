' Writes a document to MySQL from this form. It stores a header row in po3_tra and line rows in
' po3_trad, and marks the matching request rows in pp3_tra as locked to the document number or
' released. One handler does all the work on one connection: it checks the period and the
' supplier, opens the connection, and gets a number from the generator or from the text box. It
' then runs the header statement and one batched statement for the lines. NEW_DOK chooses between
' insert and update, and LastTgl and LastDari limit an update to the header columns that changed.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Imports System.Collections.Generic
Partial Public Class FrmTTPO
    Inherits Form

    ''' <summary>
    ''' cSele "D3" unlocks a saved order and releases its requests. Any other value saves the header
    ''' and lines and locks the chosen requests.
    ''' </summary>
    ' The document kind of the orders and the time stamp written with them.
    Private Class Cv
        ''' <summary>
        ''' Kind value used in every jenis filter and insert below, so it must be set before a save
        ''' runs.
        ''' </summary>
        Friend Shared TPO As String = ""
        Friend Shared ReadOnly Property DateNow As String
            Get
                ' Read fresh on each use, so the header and each line may carry different seconds;
                ' the fixed format is a text form MySQL accepts for a DATETIME.
                Return Now.ToString("yyyy-MM-dd HH:mm:ss")
            End Get
        End Property
    End Class
    ' The save's connection, command and text; the new-document flag with the number kept, the
    ' number's warehouse, the supplier, and the values as last saved.
    Dim con As MySqlConnection
    Dim CmdSql As MySqlCommand
    Dim Sqlstr As String = ""
    ''' <summary>
    ''' SupKode is set only on a lock save; the unlock path never reads it.
    ''' </summary>
    Dim NEW_DOK As Boolean = True, No_Rev1 As String = "", WH As String = "", SupKode As String
    ''' <summary>
    ''' Compared with the current inputs on an edit, so that only changed header columns are
    ''' written.
    ''' </summary>
    Dim LastTgl As Date, LastDari As String

    ''' <summary>
    ''' cSele "D3" takes the unlock branch and any other value takes the save branch. Both share the
    ''' period check, the number rule and the final message.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal cSele As String)
        Me.Cursor = Cursors.WaitCursor
        Dim CY As Boolean = False
        Dim CS As New WELTEVIKTra

        ' Commits a cell edit still in progress so the loop below reads the value being typed.
        GridFak.UpdateData()
        ' Any result other than "OK" stops the save before a connection is opened.
        Dim ValPer = CS.F_Period(DtpTgl.Value)
        If ValPer <> "OK" Then
            Me.Cursor = Cursors.Default
            Dim CapV As DialogResult
            CapV = MessageBox.Show("Tgl Transaksi " & CStr(DtpTgl.Value) & " Periode Sudah Ditutup")
            Exit Sub
        End If


        ' Only a lock save needs a supplier; its code comes from the active row of the combo.
        If cSele <> "D3" Then
            If CboSup.Text = "" Then
                ErrProv.SetError(CboSup, "Pilih Supplier")
                CY = True
            Else
                SupKode = CboSup.ActiveRow.Cells("SupKode").Text
            End If
        End If

        ' For a new document, the number in the text box must match No_Rev1, or the save stops
        ' with a marker on the date picker.
        If (NEW_DOK = True And TBoxNo.Text.Trim <> No_Rev1.Trim) Then
            ErrProv.SetError(DtpTgl, "Tgl Transaksi Tidak Boleh Kurang Dari Tgl Faktor")
            CY = True
        End If

        ' CY gathers every validation failure so all error markers show before the save stops.
        If CY = False Then



            con = DKP.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            ' This command holds an empty text and is replaced before anything executes.
            CmdSql = New MySqlCommand(Sqlstr, con)
            Sqlstr = ""

            Dim tgl As String
            tgl = DtpTgl.Value.ToString("yyyy-MM-dd")
            Try
                con.Open()

                Dim NNo As Integer
                If NEW_DOK Then
                    ' A zero from the generator counts as failure: the connection closes and
                    ' nothing is written.
                    NNo = CS.F_Generate(Cv.TPO, WH)
                    If NNo = 0 Then
                        Dim CapV As DialogResult
                        CapV = MessageBox.Show("Nomor Tidak Boleh Nol")
                        con.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    ' An edit reuses the shown number; non-numeric text throws and is reported by
                    ' the Catch below.
                    NNo = Integer.Parse(TBoxNo.Text)
                End If

                Sqlstr = ""
                If cSele = "D3" Then
                    ' Unlock clears po3_locked on the header and on every line of this number, in
                    ' one batch.
                    Sqlstr = "Update po3_tra set po3_locked = 0 where po3_jenis = '" & Cv.TPO & "' and po3_nomor = " & NNo & ";" & vbCrLf
                    Sqlstr = Sqlstr & "Update po3_trad set po3_locked = 0 where po3_jenis = '" & Cv.TPO & "' and po3_nomor = " & NNo & ";" & vbCrLf
                    CmdSql = New MySqlCommand(Sqlstr, con)
                    CmdSql.CommandTimeout = 50
                    CmdSql.ExecuteNonQuery()
                    Sqlstr = ""

                    Dim NoidPars As New List(Of MySqlParameter)
                    ' Each row with po3_noid above zero releases the pp3_tra request whose
                    ' pp3_noid equals that value. Names run @noid0, @noid1 and so on, each bound
                    ' to its own row; with no such rows no command runs.
                    For Each row As UltraGridRow In GridFak.Rows
                        If row.Cells("po3_noid").Value > 0 Then
                            Dim PName As String = "@noid" & NoidPars.Count
                            Sqlstr = Sqlstr & "Update pp3_tra set pp3_update = '" & Ps_User & "', pp3_locked = 0 where pp3_jenis = '" & Cv.TPO & "' and pp3_noid = " & PName & ";" & _
                                vbCrLf
                            NoidPars.Add(New MySqlParameter(PName, row.Cells("po3_noid").Value))
                        End If
                    Next
                    If Sqlstr <> "" Then
                        CmdSql = New MySqlCommand(Sqlstr, con)
                        CmdSql.Parameters.AddRange(NoidPars.ToArray())
                        Dim dsImport As Integer = CmdSql.ExecuteNonQuery()
                    End If
                Else
                    Sqlstr = ""
                    If NEW_DOK Then
                        ' New header: the remark is escaped inline and the supplier is bound as
                        ' @supkode.
                        Sqlstr = "Insert Into po3_tra(po3_update, po3_dateu, po3_jenis, po3_nomor, po3_tgl, po3_ket, po3_sup) VALUES"
                        Sqlstr = Sqlstr & "('" & Ps_User & "','" & Cv.DateNow & "','" & Cv.TPO & "','" & NNo & "','" & tgl & "','" & _
                            MySqlHelper.EscapeString(TBoxDari.Text) & "',@supkode)"

                    Else
                        ' The edit builds a SET list from changed fields only; the date is
                        ' compared by day. For example, if only the remark changed, the statement
                        ' sets po3_update, po3_dateu and po3_ket. If nothing changed, Sqlstr stays
                        ' empty and no header statement runs.
                        If DtpTgl.Value.ToString("yyyy-MM-dd") <> LastTgl.ToString("yyyy-MM-dd") Then
                            If Sqlstr.Trim = "" Then
                                Sqlstr = "po3_tgl = '" & tgl & "'"
                            Else
                                Sqlstr = Sqlstr & ", po3_tgl = '" & tgl & "'"
                            End If
                        End If
                        If TBoxDari.Text <> LastDari Then
                            If Sqlstr.Trim = "" Then
                                Sqlstr = "po3_ket = '" & MySqlHelper.EscapeString(TBoxDari.Text) & "'"
                            Else
                                Sqlstr = Sqlstr & ", po3_ket = '" & MySqlHelper.EscapeString(TBoxDari.Text) & "'"
                            End If
                        End If

                        If Sqlstr.Trim <> "" Then
                            Sqlstr = "po3_update = '" & Ps_User & "', po3_dateu = '" & Cv.DateNow & "', " & Sqlstr
                            Sqlstr = "Update po3_tra set " & Sqlstr & _
                            " where po3_jenis = '" & Cv.TPO & "' and po3_nomor = " & NNo
                        End If
                    End If
                    If Sqlstr <> "" Then
                        CmdSql = New MySqlCommand(Sqlstr, con)
                        CmdSql.CommandTimeout = 50
                        ' Only the insert text contains @supkode, so the parameter is added only
                        ' then.
                        If NEW_DOK Then
                            CmdSql.Parameters.AddWithValue("@supkode", SupKode)
                        End If
                        Dim dsImport As Integer = CmdSql.ExecuteNonQuery()
                    End If


                    Dim row1 As UltraGridRow
                    Dim SqlLogU As String = ""
                    Dim SqlLogInsert As String = ""
                    Dim SqlDelPp3 As String = ""
                    Dim Jml As Decimal
                    Dim Act As Short
                    Dim Lunasd, Lunas As Short
                    Dim pp3_noid As Integer
                    Dim pp3_tgl As Date
                    Dim LinePars As New List(Of MySqlParameter)
                    Dim LineParName As String

                    For Each row1 In GridFak.Rows
                        pp3_noid = CType(row1.Cells("pp3_noid").Value, Integer)
                        pp3_tgl = CType(row1.Cells("Tgl").Value, Date)
                        Jml = CType(row1.Cells("Jml").Value, Decimal)
                        Lunasd = CType(row1.Cells("Lunasd").Value, Short)
                        Act = CType(row1.Cells("Act").Value, Short)
                        Lunas = CType(row1.Cells("Lunas").Value, Short)

                        ' And binds tighter than Or, so this means (Jml > 0 And Lunasd = 1) Or Act
                        ' = 1. A row with Jml 0, Lunasd 1 and Act 0 is skipped.
                        If Jml > 0 And Lunasd = 1 Or Act = 1 Then
                            Sqlstr = ""
                            ' Lunasd 1 with Act 0 adds a new line. The parameter is added before
                            ' the tuple, so the name built from the list count, such as @ppno0 or
                            ' @ppno1, matches its own value. The request is locked with pp3_putno
                            ' set to this number.
                            If Lunasd = 1 And row1.Cells("Act").Value = 0 Then
                                LineParName = "@ppno" & LinePars.Count
                                LinePars.Add(New MySqlParameter(LineParName, row1.Cells("pp3_no").Value))
                                ' The first tuple has no leading comma and later ones do, so they
                                ' join into one multi-row insert.
                                If SqlLogU = "" Then
                                    SqlLogU = "('" & Ps_User & "','" & Cv.DateNow & "','" & Cv.TPO & "'," & NNo & "," & Jml & ",'" & pp3_noid & "','" & _
                                        pp3_tgl.ToString("yyyy-MM-dd") & "'," & LineParName & ",'" & _
                                        MySqlHelper.EscapeString(row1.Cells("Ket").Text) & "','" & MySqlHelper.EscapeString(row1.Cells("Lokasi").Text) & "')"
                                    SqlDelPp3 = SqlDelPp3 & "Update pp3_tra set pp3_update = '" & Ps_User & "', pp3_locked = 1, pp3_putno = " & NNo & _
                                        " where pp3_jenis = '" & Cv.TPO & "' and pp3_noid = " & pp3_noid & ";" & vbCrLf
                                Else
                                    SqlLogU = SqlLogU & ",('" & Ps_User & "','" & Cv.DateNow & "','" & Cv.TPO & "'," & NNo & "," & Jml & ",'" & pp3_noid & "','" & _
                                        pp3_tgl.ToString("yyyy-MM-dd") & "'," & LineParName & ",'" & _
                                        MySqlHelper.EscapeString(row1.Cells("Ket").Text) & "','" & MySqlHelper.EscapeString(row1.Cells("Lokasi").Text) & "')"
                                    SqlDelPp3 = SqlDelPp3 & "Update pp3_tra set pp3_update = '" & Ps_User & "', pp3_locked = 1, pp3_putno = " & NNo & _
                                        " where pp3_jenis = '" & Cv.TPO & "' and pp3_noid = " & pp3_noid & ";" & vbCrLf
                                End If
                            ElseIf Act = 1 And row1.Cells("Lunasd").Value = 1 Then
                                Sqlstr = "Update po3_trad set po3_update = '" & Ps_User & "', po3_dateu = '" & Cv.DateNow & "', po3_ket = '" & _
                                    MySqlHelper.EscapeString(row1.Cells("Ket").Text) & "', po3_lokasi = '" & MySqlHelper.EscapeString(row1.Cells("Lokasi").Text) & _
                                    "' where po3_jenis = '" & Cv.TPO & "' and po3_nomor = " & NNo & " and po3_noid = " & Lunas & ";" & vbCrLf
                                If SqlLogInsert = "" Then
                                    SqlLogInsert = Sqlstr
                                Else
                                    SqlLogInsert = SqlLogInsert & vbCrLf & Sqlstr
                                End If
                            ElseIf Act = 1 And row1.Cells("Lunasd").Value = 0 Then
                                Sqlstr = "Delete from po3_trad where po3_jenis = '" & Cv.TPO & "' and po3_nomor = " & NNo & " and po3_noid = " & Lunas & ";" & vbCrLf
                                SqlDelPp3 = SqlDelPp3 & "Update pp3_tra set pp3_update = '" & Ps_User & "', pp3_locked = 0 where pp3_jenis = '" & Cv.TPO & _
                                    "' and pp3_noid = " & pp3_noid & ";" & vbCrLf
                                If SqlLogInsert = "" Then
                                    SqlLogInsert = Sqlstr
                                Else
                                    SqlLogInsert = SqlLogInsert & vbCrLf & Sqlstr
                                End If
                            End If
                        End If

                    Next

                    ' Wraps the collected tuples into a single insert statement.
                    If SqlLogU <> "" Then
                        SqlLogU = "Insert into po3_trad (po3_update, po3_dateu, po3_jenis, po3_nomor, po3_bm, po3_xpp3, po3_tgl, po3_pp3_no, po3_ket, po3_lokasi) VALUES " & _
                            SqlLogU & ";"
                    End If

                    ' SqlDelPp3 only gains text together with one of these two strings, so this
                    ' test also covers it.
                    If SqlLogU <> "" Or SqlLogInsert <> "" Then
                        ' Order within the batch: the updates and deletes of existing lines, then
                        ' the insert, then the request updates, all bound with LinePars.
                        SqlLogU = SqlLogInsert & vbCrLf & SqlLogU & vbCrLf & SqlDelPp3
                        CmdSql = New MySqlCommand(SqlLogU, con)
                        CmdSql.Parameters.AddRange(LinePars.ToArray())
                        CmdSql.CommandTimeout = 50
                        Dim dsImport As Integer = CmdSql.ExecuteNonQuery()
                    End If

                End If
                ' The message joins the text of TBoxCons with the number used.
                If cSele = "D3" Then
                    MessageBox.Show(TBoxCons.Text.Trim & " " & NNo & " Berhasil di Unlocked")
                Else
                    MessageBox.Show(TBoxCons.Text.Trim & " " & NNo & " Berhasil di Lock")
                End If
            Catch myerror As Exception
                ' Any error from the connection, parsing or SQL lands here and leaves the form as
                ' typed. Statements that already ran stay applied, as no transaction wraps them.
                MessageBox.Show("There is an Error " & myerror.Message.ToString)
                con.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Runs after success only; a caught error leaves the form as typed.
            con.Close()
            Me.Cursor = Cursors.Default
            Pclear()
        End If
        ' Also resets the cursor on the validation-failure path, where CY is True and nothing ran.
        Me.Cursor = Cursors.Default
    End Sub

End Class
