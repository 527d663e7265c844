' Exports trigger rows from a MySQL table into a SQL script file, and runs a SQL script file line
' by line against MySQL. FTransferTriggers reads `triggers_` through the connection from F_con. It
' writes a `use` line, then one insert per row that has a non-blank statement, into a file that
' replaces any earlier one. PUpdate_koreksi gathers lines in RTBoxSql and runs the gathered text
' at set marker lines, switching databases when a CREATE TABLE line names a new one. Both
' functions report failure by returning False.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net.Mail
Partial Public Class FrmClosing
    Inherits System.Windows.Forms.Form

#Region " TRANSFER TRIGGER"
    Public Function FTransferTriggers(ByVal strlokasi As String, ByVal strdtbsnm As String) As Boolean
        Dim strDbf = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELTEVIK\transfer_trigger.sql"
        ' The path is plain concatenation, so strlokasi needs a trailing separator: "C:\out\" and
        ' "shop" give "C:\out\shop_TR.sql".
        Dim strFlUpdate As String = strlokasi & strdtbsnm & "_TR.sql"
        ' If the old file cannot be deleted, the function returns False before any connection is
        ' opened.
        If System.IO.File.Exists(strFlUpdate) = True Then
            Try
                System.IO.File.Delete(strFlUpdate)
            Catch ex As Exception
                Dim dx As DialogResult = MessageBox.Show("Upload Transfer Trigger Error " & ex.Message)
                Return False
            End Try


        End If

        Dim blnSukses As Boolean = True
        Dim SConn As New MySqlConnection
        SConn = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' The writer is created outside the Try, so an exception here is not caught by this
        ' function.
        Dim fs As New StreamWriter(strFlUpdate)
        Try
            SConn.Open()
            Dim dtSlcTgl As DateTimePicker = New DateTimePicker
            ' The script first selects the target database so that the inserts below land there.
            fs.Write("use " & strdtbsnm.Trim & ";")
            fs.Write(vbCrLf)
            Dim StrSlCmd As String
            StrSlCmd = "select * from triggers_ c;"
            Dim myCommand5 As New MySqlCommand(StrSlCmd, SConn)

            Dim mydata5 As MySqlDataReader
            mydata5 = myCommand5.ExecuteReader

            While mydata5.Read()
                ' IIf evaluates both branches, and a NULL column becomes an empty string.
                Dim plfName As String = IIf(IsDBNull(mydata5.Item("TRIGGER")), "", mydata5.Item("TRIGGER"))
                Dim ptabel As String = IIf(IsDBNull(mydata5.Item("tabel")), "", mydata5.Item("tabel"))
                Dim pnama As String = IIf(IsDBNull(mydata5.Item("called")), "", mydata5.Item("called"))
                Dim pejaan As String = IIf(IsDBNull(mydata5.Item("STATEMENT")), "", mydata5.Item("STATEMENT"))
                Dim peraan As String = IIf(IsDBNull(mydata5.Item("aan")), "", mydata5.Item("aan"))

                ' The value order follows the column list, with aan before statement, and every
                ' value passes through SqlLiteral.
                Dim strvalue As String = "insert into triggers_(TRIGGER,TABEL,called,aan,statement) values( " & _
                                            SqlLiteral(plfName) & ", " & SqlLiteral(ptabel) & ", " & _
                                            SqlLiteral(pnama) & ", " & SqlLiteral(peraan) & ", " & _
                                            SqlLiteral(pejaan) & ");"


                ' Rows whose STATEMENT is blank are left out of the script.
                If pejaan.Trim <> "" Then
                    fs.Write(strvalue & ";")
                    fs.Write(vbCrLf)
                End If

            End While
            mydata5.Close()
        Catch ex As Exception
            ' On failure the partly written file is kept and the function returns False.
            blnSukses = False
            MessageBox.Show("Upload Transfer Trigger Error " & ex.Message)
        End Try
        SConn.Close()

        fs.Close()
        fs.Dispose()
        Me.Cursor = Cursors.Default

        Return blnSukses
    End Function

    Private Shared Function SqlLiteral(ByVal value As String) As String
        ' EscapeString escapes quotes, and remaining CR/LF characters become the literal sequences
        ' \r and \n, so each insert stays on one line; for example, O'Neil becomes 'O\'Neil'.
        Return "'" & MySqlHelper.EscapeString(value).Replace(vbCr, "\r").Replace(vbLf, "\n") & "'"
    End Function
#End Region

    Public Function PUpdate_koreksi(ByVal strflname As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim myConn As New MySqlConnection
        Dim CMyClose As New WELTEVIK
        Dim blnSukses As Boolean = True

        ' With Allow User Variables, @names in the script are passed to the server as session
        ' variables rather than treated as command parameters.
        myConn.ConnectionString = "server=" & Ps_Server & ";user id=" & Ps_User_A & ";password=" & Ps_Pass_S & ";database=" & SvrDB_ & ";Allow User Variables=true"
        'Update koreksi.
        Try
            myConn.Open()

            Dim objReader As New StreamReader(strflname)

            RTBoxSql.Text = ""
            Dim strCom As String
            Dim strcombak As String = ""
            Dim stebiasa As String = ""
            Dim Flagbiasa As Boolean = True
            Do While objReader.Peek() <> -1
                strCom = objReader.ReadLine()
                ' An "IF DB" line arms the flag, so the next ALTER TAB line triggers execution of
                ' the buffer.
                If UCase(Microsoft.VisualBasic.Left(strCom.Trim, 5)) = "IF DB" Then

                    Flagbiasa = False
                End If
                If UCase(Microsoft.VisualBasic.Left(strCom.Trim, 10)) = "CREATE TAB" Then

                    ' The database name is taken from the CREATE TABLE line: "CREATE TABLE IF NOT
                    ' EXISTS shop.(" gives "shop.(", then "shop.", then "shop". The line itself is
                    ' never added to the buffer.
                    strcombak = strCom.Trim.Replace("CREATE TABLE IF NOT EXISTS ", "").Trim.Replace("(", "").Trim.Replace(".", "")
                    ' The connection is reopened only when the name differs from the previous one,
                    ' and lines already buffered then run against the new database.
                    If strcombak <> stebiasa Then

                        stebiasa = strcombak
                        Try
                            myConn.Close()
                            myConn.ConnectionString = "server=" & Ps_Server & ";user id=" & Ps_User_A & ";password=" & Ps_Pass_S & ";database=" & strcombak & ";Allow User Variables=true"
                            'Update koreksi.

                            myConn.Open()

                        Catch ex As Exception
                            ' If the new database cannot be opened, reading stops and the
                            ' script is reported as failed.
                            blnSukses = False
                            Exit Do
                        End Try

                    End If

                Else
                    ' And binds tighter than Or, so execution happens for ALTER TAB only while the
                    ' flag is armed, or for any PREPARE SQL line.
                    If UCase(Microsoft.VisualBasic.Left(strCom.Trim, 9)) = "ALTER TAB" And Not Flagbiasa = True Or UCase(Microsoft.VisualBasic.Left(strCom.Trim, 11)) = "PREPARE SQL" Then
                        Flagbiasa = True
                        RTBoxSql.AppendText(strCom & vbCrLf)
                        Try
                            ' The whole buffer, including this line, is sent as one command and
                            ' then cleared.
                            Dim myCommand As New MySqlCommand(RTBoxSql.Text, myConn)
                            ' A timeout of 0 means no time limit for long statements.
                            myCommand.CommandTimeout = 0
                            Dim n As Integer = myCommand.ExecuteNonQuery()
                        Catch ex As Exception
                            blnSukses = False
                            Exit Do
                        End Try

                        RTBoxSql.Text = ""
                    Else
                        RTBoxSql.AppendText(strCom & vbCrLf)
                    End If

                End If

                ' DoEvents keeps the form responsive during long scripts.
                Application.DoEvents()

            Loop
            ' Lines left over after the last marker run only if nothing has failed so far.
            If blnSukses And RTBoxSql.Text.Trim <> "" Then
                Try
                    Dim myCommand As New MySqlCommand(RTBoxSql.Text, myConn)
                    myCommand.CommandTimeout = 0
                    Dim n As Integer = myCommand.ExecuteNonQuery()
                Catch ex As Exception
                    blnSukses = False
                End Try
            End If
            objReader.Close()
        Catch ex As Exception
            ' Failure to open the file or the first connection ends up here.
            blnSukses = False
        End Try

        'Selesai Update Koreksi.
        myConn.Close()
        Me.Cursor = Cursors.Default
        Return blnSukses
    End Function
End Class
