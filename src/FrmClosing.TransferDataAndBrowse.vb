' Dumps every base table of a MySQL schema into one text file of SQL statements, and lets the user
' pick a folder. FTransferData first reads the schema's base table names into a one-column
' DataTable. It then reads each table in full and writes a USE statement followed by one INSERT
' per row. One connection and one writer are shared by both phases, and both are closed after
' success or failure. Btnbrowse_Click only copies a chosen folder path into TBoxLokasi.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Public Class FrmClosing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every row of every base table in strdtbsnm as INSERT text into strlokasi &amp;
    ''' strdtbsnm &amp; "\100vault_Restore.txt", and returns True. An error after the file is
    ''' opened makes it return False, and a partial file can remain.
    ''' </summary>
    Function FTransferData(ByVal strlokasi As String, ByVal strdtbsnm As String) As Boolean
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor

        Dim tbl As New DataTable
        Dim col As DataColumn
        Dim strpath As String
        Dim strFileName As String
        Dim drow As DataRow


        strpath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\100vault_backup\"

        col = New DataColumn
        col.Caption = "tbl"
        tbl.Columns.Add(col)

        ' strlokasi is joined without adding a separator, so it must end with one; for strlokasi
        ' "X\" and strdtbsnm "shop" the file is X\shop\100vault_Restore.txt, and that folder must
        ' already exist.
        strFileName = strlokasi + strdtbsnm + "\100vault_Restore.txt"

        ' A failed delete only shows a message; the writer below still creates or truncates the
        ' file if it can open it.
        If File.Exists(strFileName) Then
            Try
                File.Delete(strFileName)
            Catch ex As Exception
                Dim dlr As DialogResult
                dlr = MessageBox.Show("Gagal Hapus File : " & ex.Message)
            End Try
        End If


        Dim con As New MySql.Data.MySqlClient.MySqlConnection

        con = New WELTEVIK().F_con("127.0.0.1", "root", "DB_PASSWORD_PLACEHOLDER", strdtbsnm)

        ' The writer is created before the Try, so a failure to open the file reaches the caller
        ' as an exception instead of a False result.
        Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(strFileName)
        Dim berhasil As Boolean = True
        Try
            Dim str As String
            Dim strtbl As String
            Dim strisi As String
            con.Open()


            With tbl
                Dim strfilter As String
                Dim blmada As Boolean
                Dim cmd As MySql.Data.MySqlClient.MySqlCommand
                Dim dtrd As MySqlDataReader
                Dim dtper As DateTimePicker
                dtper = New DateTimePicker
                strfilter = ""

                'Insert fTbl alltable'
                strisi = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.Tables WHERE TABLE_TYPE NOT LIKE 'VIEW' AND TABLE_SCHEMA = @db"
                ' The schema name goes in as a parameter, and rows whose TABLE_TYPE is VIEW are
                ' excluded, so only base tables are dumped.
                cmd = New MySql.Data.MySqlClient.MySqlCommand(strisi, con)
                cmd.Parameters.AddWithValue("@db", strdtbsnm)


                dtrd = cmd.ExecuteReader

                Do While dtrd.Read
                    strtbl = dtrd("TABLE_NAME")
                    blmada = False

                    ' A linear scan keeps each table name in tbl once, so a name returned twice is
                    ' dumped once.
                    For Each dr As DataRow In .Rows
                        If dr(0) = strtbl Then
                            blmada = True
                            Exit For
                        End If
                    Next

                    If Not blmada Then
                        drow = .NewRow
                        drow(0) = strtbl
                        .Rows.Add(drow)
                    End If
                Loop
                dtrd.Close()

                Dim jml As Integer
                Dim hal As Integer
                Dim hitcol As Boolean
                Dim kolom As Integer
                Dim ketkolom As Boolean

                hitcol = True
                kolom = 0
                jml = 0

                Dim strisiData As String

                str = ""
                strtbl = ""

                ' This USE statement and every statement after it is followed by a tab and no line
                ' break, so the file is one line of tab-separated statements.
                sw.Write(" USE " & strdtbsnm.Trim & ";")
                sw.Write(vbTab)

                str = ""
                ketkolom = True
                For Each dr As DataRow In .Rows

                    strtbl = dr(0)
                    ketkolom = True
                    ' Table names here, and column names later, are placed in the SQL text
                    ' unquoted, in the order the server returns them.
                    strisi = "SELECT * FROM " & strtbl.Trim & ";"
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strisi, con)

                    dtrd = cmd.ExecuteReader

                    kolom = 0
                    jml = 0
                    hal = 0
                    strisiData = ""
                    str = ""
                    ' Each pass first writes the INSERT for the row read on the previous pass,
                    ' then rebuilds strisiData for the current row; on the first pass str is still
                    ' empty, so nothing is written. For a table of three rows, rows one and two
                    ' are written on passes two and three, and row three after the loop.
                    Do While dtrd.Read

                        If str.Trim <> "" Then
                            If ketkolom Or jml < 0 Then

                                hal = hal + 1

                                sw.Write("INSERT INTO " & strtbl.Trim & " (" & str & ") VALUES (" & strisiData & ");")
                                sw.Write(vbTab)
                                ketkolom = False
                            ElseIf strisiData.Trim <> "" Then

                                hal = hal + 1

                                If hal >= 1000 Then
                                    sw.Write("INSERT INTO " & strtbl.Trim & " (" & str & ") VALUES (" & strisiData & ");")
                                    sw.Write(vbTab)
                                Else
                                    sw.Write("INSERT INTO " & strtbl.Trim & " (" & str & ") VALUES (" & strisiData & ");")
                                    sw.Write(vbTab)
                                End If

                            End If
                        End If

                        ' kolom is reset to zero for each table, so the column list is built once
                        ' per table from the first row's reader.
                        If kolom = 0 Then
                            kolom = dtrd.FieldCount
                            str = ""
                            For i = 0 To kolom - 1

                                If str.Trim = "" Then
                                    str = "" + dtrd.GetName(i).ToString.Trim + ""
                                Else
                                    str = str + "," + dtrd.GetName(i).ToString.Trim + ""
                                End If
                            Next
                        End If

                        strisiData = ""
                        For i = 0 To kolom - 1
                            Dim tanda As String
                            tanda = ""
                            Try
                                ' A failure on a database null falls through to the Catch, and
                                ' NULL is written; any other failure is passed on.
                                Select Case dtrd.GetFieldType(i).Name.ToString.ToLower.Trim
                                    Case "datetime"

                                        Dim dtv As DateTime = dtrd(i)

                                        ' Parts are not zero-padded: month 3, hour 7 and minute 4
                                        ' are written as 3, 7 and 4 rather than 03, 07 and 04.
                                        tanda = "'" & dtv.Year & "-" & dtv.Month & "-" & dtv.Day & " " & dtv.Hour & ":" & dtv.Minute & ":" & dtv.Second & "'"

                                    Case "string"
                                        tanda = (IIf(IsDBNull(dtrd(i)), "NULL", dtrd(i).ToString))
                                        ' A database null is written unquoted as NULL.
                                        If IsDBNull(dtrd(i)) Then

                                        Else
                                            ' Backslashes are doubled for MySQL string syntax,
                                            ' then quotes are doubled.
                                            tanda = tanda.Replace("\", "\\")
                                            ' For example, the value a\b'c is written as
                                            ' 'a\\b''c'.
                                            tanda = tanda.Replace("'", "''")
                                            tanda = "'" & tanda & "'"
                                        End If
                                    Case Else
                                        ' Other types are written unquoted through their
                                        ' invariant-culture string form.
                                        tanda = (IIf(IsDBNull(dtrd(i)), "NULL", Convert.ToString(dtrd(i), System.Globalization.CultureInfo.InvariantCulture)))
                                End Select
                            Catch ex As Exception
                                If Not dtrd.IsDBNull(i) Then Throw
                                tanda = "NULL"
                            End Try
                            If strisiData = "" Then
                                strisiData = tanda
                            Else
                                strisiData = strisiData & "," & tanda
                            End If

                        Next

                        If str.Trim <> "" Then
                            If ketkolom Or jml < 0 Then
                                hitcol = False
                                hal = hal + 1
                            End If
                            If strisiData.Trim <> "" Then
                                hal = hal + 1

                            End If
                        End If
                        ' DoEvents lets the form repaint and handle input during long tables, so
                        ' event handlers can run while the reader and writer are still open.
                        Application.DoEvents()
                    Loop

                    dtrd.Close()


                    ' This writes the last row's INSERT, which the loop never reaches; an empty
                    ' table leaves str empty and produces no statement.
                    If str.Trim <> "" And strisiData.Trim <> "" Then
                        If ketkolom Or jml < 0 Then
                            hitcol = False
                            hal = hal + 1
                        End If
                        sw.Write("INSERT INTO " & strtbl.Trim & " (" & str & ") VALUES (" & strisiData & ");")
                        sw.Write(vbTab)

                    End If
                    Application.DoEvents()
                Next

            End With

        Catch ex As Exception
            ' The exception is not passed on; only the False result shows it, and the connection
            ' and writer are still closed below.
            berhasil = False
        End Try

        con.Close()

        sw.Close()
        sw.Dispose()

        Me.Cursor = Cursors.Default

        Return berhasil
    End Function

    Private Sub Btnbrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnbrowse.Click
        ' The dialog result is not checked, so SelectedPath is copied into the text box even when
        ' the dialog is cancelled.
        Dim dlr As DialogResult = FBrwD.ShowDialog()
        TBoxLokasi.Text = FBrwD.SelectedPath
    End Sub
End Class
