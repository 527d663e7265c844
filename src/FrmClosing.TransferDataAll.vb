Imports System.IO
Imports Infragistics.Win.UltraWinToolbars
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmClosing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads table names from logs\query_sql.txt, dumps each table from the server as INSERT text
    ''' into a detail file under the startup folder, and runs the header file path through cmd.exe
    ''' with that detail file. It then deletes the detail file and records the header path in
    ''' strfilebackup. strjenis is placed just before "000.txt" in both file names.
    ''' </summary>
    Function PTransferData_all(ByVal strjenis As String) As Boolean
        'lokasi file
        If Microsoft.VisualBasic.Right(TBoxLokasi.Text.Trim, "\".Length) <> "\" Then
            TBoxLokasi.Text = TBoxLokasi.Text & "\"
        End If

        'tabel struktur file
        Dim dt As New DataTable
        Dim strheader As String
        strheader = TBoxLokasi.Text
        Cursor = Cursors.WaitCursor

        ' Column 0 holds the key from a "1." line and column 1 the table name from the "2." line
        ' that follows it.
        Dim dccode As New DataColumn
        Dim dcname As New DataColumn
        dccode.Caption = "code"
        dcname.Caption = "tb_name"
        dt.Columns.Add(dccode)
        dt.Columns.Add(dcname)
        Dim strfiletext As String = Application.StartupPath & "\logs\query_sql.txt"
        If File.Exists(strfiletext) = False Then
            ' Close does not leave this function, so the StreamReader below then throws on the
            ' missing file and the Catch shows its message.
            Dim jawab As DialogResult = MessageBox.Show("File Sumber tidak tersedia", "Informasi")
            Me.Close()
        End If
        Try
            Dim sr As New StreamReader(strfiletext)
            Dim str_tblhead As String = ""
            Dim str_value_detail As String = ""
            Do While sr.Peek <> -1
                Dim str As String = ""
                str = sr.ReadLine()
                If str.Trim <> "" Then
                    ' Only lines starting with "1." or "2." are used, and all others are ignored.
                    Select Case Microsoft.VisualBasic.Left(str, 2)
                        Case "1."
                            'tabel header
                            str_tblhead = ""
                            ' Drops the "1." prefix, so "1.abc" gives the key "abc". A key that is
                            ' already present is not added again.
                            str_tblhead = Microsoft.VisualBasic.Right(str, str.Length - 2)
                            Dim bherror As Boolean = False
                            For Each r As DataRow In dt.Rows
                                If r.Item(0) = str_tblhead Then
                                    bherror = True
                                    Exit For
                                End If
                            Next
                            If bherror = False Then
                                Dim rw As DataRow = dt.NewRow
                                rw.Item(0) = str_tblhead
                                ' Starts empty, so a key with no "2." line yields an empty table
                                ' name. Its SELECT then fails and that row is skipped.
                                rw.Item(1) = ""
                                dt.Rows.Add(rw)
                            End If

                        Case "2."
                            ''tabel detile
                            str_value_detail = ""
                            ' Drops the first four characters, so "2.xxsales" gives "sales", and
                            ' stores it on the row of the latest "1." key. A later "2." line for
                            ' that key overwrites it. A "2." line shorter than four characters
                            ' throws and ends the read.
                            str_value_detail = Microsoft.VisualBasic.Right(str, str.Length - 4)
                            For Each r As DataRow In dt.Rows
                                If r(0) = str_tblhead Then
                                    r(1) = str_value_detail
                                    Exit For
                                End If
                            Next
                    End Select
                End If
                Application.DoEvents()
            Loop
        Catch ex As Exception
            ' Any read error stops the loop, and the rows gathered so far are still used.
            Dim jawab As DialogResult = MessageBox.Show("Hapus File Backup : " & ex.Message)
        End Try

        ' The name is built from the folder, Ps_Server, "KC01", the trimmed projid, the day and
        ' month padded to two digits, the four-digit year, strjenis and "000.txt". Day 5 and month
        ' 3 give "0503" before the year. The header name uses the chosen folder and the detail
        ' name uses the startup folder.
        Dim filenameheader As String = strheader & Ps_Server & "KC01" & projid.Trim & Microsoft.VisualBasic.Right("00" & CStr(Now.Day), 2) & Microsoft.VisualBasic.Right("00" & CStr(Now.Month), 2) & CStr(Now.Year) & strjenis & "000.txt"
        Dim filenamedetail As String = Application.StartupPath & "\" & Ps_Server & "KC01" & projid.Trim & Microsoft.VisualBasic.Right("00" & CStr(Now.Day), 2) & Microsoft.VisualBasic.Right("00" & CStr(Now.Month), 2) & CStr(Now.Year) & strjenis & "000.txt"
        filenameheader = strheader & Ps_Server & "KC01" & projid.Trim & Microsoft.VisualBasic.Right("00" & CStr(Now.Day), 2) & Microsoft.VisualBasic.Right("00" & CStr(Now.Month), 2) & CStr(Now.Year) & strjenis & "000.txt"
        filenamedetail = Application.StartupPath & "\" & Ps_Server & "KC01" & projid.Trim & Microsoft.VisualBasic.Right("00" & CStr(Now.Day), 2) & Microsoft.VisualBasic.Right("00" & CStr(Now.Month), 2) & CStr(Now.Year) & strjenis & "000.txt"
        ' Removes a detail file left from an earlier run on the same day.
        If File.Exists(filenamedetail) = True Then
            Try
                File.Delete(filenamedetail)
            Catch ex As Exception
                MessageBox.Show("Hapus File Backup : " & ex.Message)
            End Try
        End If

        Dim dbcon As New MySqlConnection
        dbcon = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' Opened outside the Try, so a failure to create the file throws to the caller.
        Dim objWriterHead As New System.IO.StreamWriter(filenamedetail)
        Dim drHead As MySqlDataReader
        Dim sqlstr_header_id As String
        Dim str_tb_header As String
        ' Holds each datetime value. A DBNull, or a date outside the control's allowed range,
        ' throws on assignment and that column is written as null.
        Dim dbdate As New DateTimePicker
        Try
            dbcon.Open()
            Dim col_header_jumlah As Integer = 0
            Dim str_col_name As String
            Dim str_value_col As String
            Dim int_row_header As Integer = 0
            str_col_name = ""
            str_tb_header = ""
            Dim BhData As Boolean = False
            ' Column 1 of each listed row is used as the table name.
            For Each r As DataRow In dt.Rows
                str_tb_header = CStr(r(1))
                BhData = False
                ' A failing table is skipped silently, and anything already written for it stays
                ' in the file.
                Try
                    sqlstr_header_id = "select * from " & str_tb_header.Trim & ""
                    Dim cmd2 As MySqlCommand
                    cmd2 = New MySqlCommand(sqlstr_header_id, dbcon)
                    ' 28800 seconds, that is eight hours per query.
                    cmd2.CommandTimeout = 28800 '8 jam
                    drHead = cmd2.ExecuteReader()
                    col_header_jumlah = 0
                    ' Starting at 1024 means the first increment already reaches the limit. The
                    ' counter only grows, so every row is ended with a quote and a line break.
                    int_row_header = 1024
                    str_value_col = ""
                    str_col_name = ""
                    ' A table that returns no rows keeps only this opening text, with no line
                    ' break after it.
                    objWriterHead.Write("""INSERT INTO " & str_tb_header.Trim & " SET" & projid & " ")
                    objWriterHead.Write("""")
                    Do While drHead.Read
                        ' Values are written one Read late: the previous row's text in
                        ' str_value_col goes out here, and the last row is written after the loop.
                        If str_col_name.Trim <> "" Then
                            If BhData = True Or int_row_header < 1 Then
                                int_row_header = 1024
                                objWriterHead.Write("""INSERT INTO " & str_tb_header.Trim & " SET " & str_col_name & """")
                                BhData = False
                            End If
                            If str_value_col.Trim <> "" Then
                                int_row_header = int_row_header + 1
                                If int_row_header >= 1024 Then
                                    objWriterHead.Write(",(" & str_value_col & ")")
                                    objWriterHead.Write("""")
                                    objWriterHead.Write(Chr(13) & Chr(10))
                                Else
                                    objWriterHead.Write(",(" & str_value_col & ")")
                                End If
                                System.Windows.Forms.Application.DoEvents()
                            End If
                        End If
                        ' Column names come from the first row only and are joined with commas.
                        If col_header_jumlah = 0 Then
                            col_header_jumlah = drHead.FieldCount
                            str_col_name = ""
                            For i2 As Integer = 0 To col_header_jumlah - 1
                                If str_col_name.Trim = "" Then
                                    str_col_name = "" & drHead.GetName(i2).ToString.Trim & ""
                                Else
                                    str_col_name = str_col_name & "," & drHead.GetName(i2).ToString.Trim & ""
                                End If
                            Next
                        End If
                        str_value_col = ""
                        Dim str5 As String
                        For i2 As Integer = 0 To col_header_jumlah - 1
                            str5 = ""
                            Try
                                Select Case drHead.GetFieldType(i2).Name.ToString.ToLower.Trim
                                    Case "string"
                                        ' A database null becomes an unquoted null and jumps past
                                        ' the quoting.
                                        str5 = IIf(IsDBNull(drHead.Item(i2)), "null", drHead.Item(i2).ToString.Trim)
                                        If str5.Trim = "null" Then
                                            GoTo lanjut_read_col
                                        Else
                                            ' Single quotes are replaced with spaces rather than
                                            ' escaped, so O'Neil is written as 'O Neil'.
                                            str5 = str5.Replace("'", " ")
                                            str5 = "'" & str5 & "'"
                                        End If
                                    Case "datetime"
                                        dbdate.Value = drHead.Item(i2)
                                        ' The parts are not zero padded, so 5 March at 9:07:02
                                        ' becomes "-3-5 9:7:2" after the year.
                                        str5 = "'" & CStr(dbdate.Value.Year) & "-" & CStr(dbdate.Value.Month) & "-" _
                                         & CStr(dbdate.Value.Day) & " " & CStr(dbdate.Value.Hour) & ":" _
                                                             & CStr(dbdate.Value.Minute) & ":" & CStr(dbdate.Value.Second) & "'"
                                    Case Else
                                        ' Invariant culture keeps a dot as the decimal separator
                                        ' whatever the machine's locale, for example 1234.5.
                                        str5 = IIf(IsDBNull(drHead.Item(i2)), "null", Convert.ToString(drHead.Item(i2), System.Globalization.CultureInfo.InvariantCulture))
                                End Select

lanjut_read_col:
                            Catch ex As Exception
                                ' Any conversion failure writes null for that column.
                                str5 = "null"
                            End Try

                            If str_value_col = "" Then
                                str_value_col = str5
                            Else
                                str_value_col = str_value_col & "," & str5
                            End If
                        Next

                    Loop
                    drHead.Close()
                    ' Writes the last row held back by the read loop.
                    If str_col_name.Trim <> "" And str_value_col.Trim <> "" Then
                        If BhData = True Or int_row_header < 1 Then
                            int_row_header = 1024
                            objWriterHead.Write("""INSERT INTO " & str_tb_header.Trim & " SET " & str_col_name & """")
                            BhData = False
                        End If
                        int_row_header = int_row_header + 1
                        objWriterHead.Write(",(" & str_value_col & ")")
                        objWriterHead.Write("""")
                        objWriterHead.Write(Chr(13) & Chr(10))
                    End If
                Catch ex As Exception
                End Try
                ' Keeps the form responsive between tables.
                System.Windows.Forms.Application.DoEvents()
            Next

        Catch ex As Exception
            ' A failed Open lands here, but the file is still closed and the command below still
            ' runs.
            Dim jawab As DialogResult = MessageBox.Show("Gagal " & ex.Message)
        End Try

        dbcon.Close()
        objWriterHead.Close()
        Try
            Dim thread As New Process
            Dim cmd As New ProcessStartInfo
            cmd.FileName = "cmd.exe"
            ' cmd /c strips the outer quotes and runs the quoted header path with the quoted
            ' detail path and "-- -p" after it.
            cmd.Arguments = "/c """"" & filenameheader & """ """ & filenamedetail & """ -- -p """
            thread.StartInfo = cmd
            thread.Start()
            ' Waiting here keeps the detail file from being deleted while the command may still be
            ' using it.
            thread.WaitForExit()
            If File.Exists(filenamedetail) = True Then
                Try
                    File.Delete(filenamedetail)
                Catch ex As Exception
                    Dim jawab As DialogResult = MessageBox.Show("Hapus File Backup : " & ex.Message)
                End Try
            End If

        Catch h As Exception
            Dim jawab As DialogResult = MessageBox.Show("Gagal " & h.Message)
        End Try

        ' strfilebackup is a form-level list that grows by one header path per call, comma
        ' separated, for example "a.txt,b.txt".
        If strfilebackup <> "" Then
            strfilebackup = strfilebackup & "," & filenameheader
        Else
            strfilebackup = filenameheader
        End If

        Cursor = Cursors.Default
        ' Returns True on every path, even after the errors shown above.
        Return True
    End Function
End Class
