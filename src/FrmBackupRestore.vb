''' <summary>
''' Exports a MySQL database to one SQL script and hands that script to an external tool, which
''' writes the backup file into a folder the user picks. Load fills dtF and dtV with table names
''' from the main schema named by SvrDB_ and from its companion schema. The OK button checks the
''' folder and then runs PTransferAll. PTransferAll writes, in order: the CREATE statement of every
''' base table, the CREATE statements for the dtV names, INSERT statements for all rows in batches
''' of up to 100, the triggers, and then rows from the proyek and pengguna tables of ExelVPN. The
''' script is written to a working file, passed with the destination path to mysqldump.exe, and
''' deleted once that process exits. A Triple DES file routine, keyed from a passphrase, sits
''' alongside to encrypt or decrypt a file.
''' </summary>
Public Class FrmBackupRestore
    ''' <summary>
    ''' Each table holds names in one column, always read by index 0. dtF collects the main schema's
    ''' table names and dtV the companion schema's, both filled in Load.
    ''' </summary>
    Private DTExelF, DTExelV As New DataTable
    Private dtF, dtV As New DataTable
    Private fsF, fsV As IO.FileStream
    Dim disp As New WELTEVIK

    ''' <summary>
    ''' Puts the cursor in the folder box every time the form comes to the front.
    ''' </summary>
    Private Sub FrmBackupRestore_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TBoxLokasi.Select()
    End Sub
    Private Sub FrmBackupRestore_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Lokasi As String
        ' An empty result leaves the box as the designer set it. Any other value pre-fills the box
        ' with the stored default folder.
        Lokasi = disp.F_setting01("Settingan", "Default Backup", "", False)
        If Lokasi <> "" Then
            TBoxLokasi.Text = Lokasi
        End If

        ' Four separate column objects are needed because a DataColumn can belong to only one
        ' DataTable. Only Caption is set, so each column keeps an automatic ColumnName, and that
        ' is why later code reads them by index.
        Dim Cl1, Cl2, Cl3, Cl4 As DataColumn
        Cl1 = New DataColumn
        Cl2 = New DataColumn
        Cl3 = New DataColumn
        Cl4 = New DataColumn
        Cl1.Caption = "NamaTabelF"
        Cl2.Caption = "NamaVariabelF"
        Cl3.Caption = "NamaTabelV"
        Cl4.Caption = "NamaVariabelV"

        dtF.Columns.Add(Cl1)
        dtV.Columns.Add(Cl2)
        DTExelF.Columns.Add(Cl3)
        DTExelV.Columns.Add(Cl4)
        '--------------------------------------------------------------------------------------------------

        TTips.SetToolTip(TBoxLokasi, "
            Lokasi Backup
            [Kosongkan Jika menggunakan Default Backup]
            ")

        ' Both name lists are filled only when a database name is set. With SvrDB_ empty, dtF and
        ' dtV stay empty, and the companion-structure pass in PTransferAll writes nothing.
        If SvrDB_ <> "" Then
            Dim Con As New MySql.Data.MySqlClient.MySqlConnection
            Con = disp.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                ' If opening or reading fails, the message is shown and the Close below still
                ' runs, so dtF may hold only the names read before the failure.
                Con.Open()
                Dim Query As String = "SHOW TABLES"
                Dim cm As New MySql.Data.MySqlClient.MySqlCommand(Query, Con)
                Dim dr As MySql.Data.MySqlClient.MySqlDataReader = cm.ExecuteReader
                Do While dr.Read
                    Dim NamaTabel As String = dr(0)
                    Dim bfound As Boolean = False
                    ' Linear scan so each name is added once, even if the server were to return it
                    ' twice.
                    For Each row As DataRow In dtF.Rows
                        If row.Item(0) = NamaTabel Then
                            bfound = True
                            Exit For
                        End If
                    Next
                    If Not bfound Then
                        Dim baru As DataRow = dtF.NewRow
                        baru.Item(0) = NamaTabel
                        dtF.Rows.Add(baru)
                    End If
                Loop
                dr.Close()
            Catch ex As Exception
                MessageBox.Show("Error : " & ex.Message)
            End Try
            Con.Close()

            '------------------------------------

            Con = disp.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, "ExelVPN")
            Try
                Con.Open()
                ' The connection opens on ExelVPN, but the listed schema is built from the
                ' database name. Example: SvrDB_ "Shop" gives SHOW TABLES FROM shopesxcel.
                Dim Query As String = "SHOW TABLES FROM " & SvrDB_.ToLower & "esxcel"
                Dim cm As New MySql.Data.MySqlClient.MySqlCommand(Query, Con)
                Dim dr As MySql.Data.MySqlClient.MySqlDataReader = cm.ExecuteReader
                Do While dr.Read
                    Dim NamaTabel As String = dr(0)
                    Dim bfound As Boolean = False
                    For Each row As DataRow In dtV.Rows
                        If row.Item(0) = NamaTabel Then
                            bfound = True
                            Exit For
                        End If
                    Next
                    If Not bfound Then
                        Dim baru As DataRow = dtV.NewRow
                        baru.Item(0) = NamaTabel
                        dtV.Rows.Add(baru)
                    End If
                Loop
                dr.Close()
            Catch ex As Exception
                MessageBox.Show("Error : " & ex.Message)
            End Try
            Con.Close()
        End If
    End Sub

    Private Sub Btnbrowse_Click(sender As Object, e As EventArgs) Handles Btnbrowse.Click
        FBrwD.ShowDialog()
        TBoxLokasi.Text = FBrwD.SelectedPath
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Two guards run before any export. An empty box and a folder that does not exist each set an
    ''' ErrorProvider message and return focus to the box. Only an existing folder reaches
    ''' PTransferAll.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        If Me.TBoxLokasi.Text = "" Then
            Me.ErrProv.SetError(Me.TBoxLokasi, "Wajib Pilih/Masukkan Lokasi Backup")
            TBoxLokasi.Focus()
        ElseIf Not IO.Directory.Exists(Me.TBoxLokasi.Text) Then
            Me.ErrProv.SetError(Me.TBoxLokasi, "Folder Tersebut tidak ada, Pilih kembali Lokasi Backup")
            TBoxLokasi.Focus()
        Else
            PTransferAll()
        End If
        Exit Sub
    End Sub

    Private Sub CMBackup_Click(sender As Object, e As EventArgs) Handles CMBackup.Click
        ' Stores the current folder as the default. The menu item stays disabled until the text
        ' changes again (TBoxLokasi_TextChanged).
        disp.F_setting01("Settingan", "Default Backup", Me.TBoxLokasi.Text, True)
        Me.CMBackup.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the save-as-default menu item usable only while the box holds some text.
    ''' </summary>
    Private Sub TBoxLokasi_TextChanged(sender As Object, e As EventArgs) Handles TBoxLokasi.TextChanged
        If Me.TBoxLokasi.Text <> "" Then
            Me.CMBackup.Enabled = True
        Else
            Me.CMBackup.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the whole export on the UI thread under a wait cursor, so the form does not respond
    ''' until the final message appears. Every exception is caught inside, which lets the cursor and
    ''' button reset at the end always run.
    ''' </summary>
    Sub PTransferAll()
        Me.Cursor = Cursors.WaitCursor
        ' The trailing backslash lets df be built by plain concatenation below. Changing the text
        ' also fires TextChanged, which enables CMBackup.
        If Microsoft.VisualBasic.Right(Me.TBoxLokasi.Text.Trim, 1) <> "\" Then
            Me.TBoxLokasi.Text = Me.TBoxLokasi.Text & "\"
        End If

        ' This stops a second click from starting another export while this one runs. The end of
        ' this routine turns the button back on after every outcome, because all errors are caught
        ' above it.
        Me.BtnOk.Enabled = False

        'Membuat File Backup nya
        Dim fileBac As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\"
        ' Both names end in the project id, then the day and month padded to two digits, then the
        ' four-digit year. Day 5 gives Right("05",2) = "05", and day 12 gives Right("012",2) =
        ' "12". sf is the working script under File in the current directory; df is the backup in
        ' the chosen folder.
        Dim sf As String = Environment.CurrentDirectory & "\File\All" & SvrDB_.ToUpper & "_" & IDProyek.Trim & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Now.Year & ".sql"
        Dim df As String = TBoxLokasi.Text & "Backup" & SvrDB_.ToUpper & "_" & IDProyek.Trim & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Now.Year & ".acb"
        If Not IO.File.Exists(sf) Then
            Try
                IO.File.Delete(sf)
            Catch ex As Exception
                MessageBox.Show("Error : " & ex.Message)
            End Try

        End If

        '---------------------------------------

        'Connection db Target
        Dim Con As New MySql.Data.MySqlClient.MySqlConnection
        Dim cl As New WELTEVIK
        Dim sSQLb As String
        Dim Com As MySql.Data.MySqlClient.MySqlCommand
        Dim DTR As MySql.Data.MySqlClient.MySqlDataReader
        ' This connection stays open through the structure, data and trigger passes and is closed
        ' only after the triggers are written.
        Con = cl.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_) 'Db Target
        Try
            Con.Open()

            ' The Table_type filter drops views, so only real tables are scripted and dumped.
            sSQLb = "SHOW FULL TABLES WHERE Table_type = 'BASE TABLE'"
            Com = New MySql.Data.MySqlClient.MySqlCommand(sSQLb, Con)
            ' A timeout of 0 means the command may run without limit, so large tables are not cut
            ' off by the default timeout.
            Com.CommandTimeout = 0
            DTR = Com.ExecuteReader

            Dim DtTabel As New DataTable
            Dim cl2 As New DataColumn
            DtTabel.Columns.Add(cl2)

            Dim swd As IO.StreamWriter
            Dim VtNow, isiC5, VtNameV As String
            Dim jumFieldV As Integer
            Dim Field, FieldIsiV As String
            Dim JumBaris As Integer
            Dim DTPNow As DateTimePicker
            Dim TabelBaru As Boolean

            ' All table names are read into DtTabel and the reader is closed before any other
            ' command runs, because a MySQL connection allows only one open reader at a time.
            Do While DTR.Read
                Dim drw As DataRow = DtTabel.NewRow
                drw(0) = DTR(0)
                DtTabel.Rows.Add(drw)
            Loop
            DTR.Close()

            ' Opening a StreamWriter on a path creates the file or overwrites it, so an earlier
            ' script with the same name from the same day is replaced.
            swd = New IO.StreamWriter(sf)

            'Struktur tabel db Target
            For Each vrcek As DataRow In DtTabel.Rows
                VtNow = vrcek(0)
                ' Backticks keep names that are reserved words or contain spaces valid. Column 1
                ' of the SHOW CREATE TABLE result is the full CREATE TABLE text. Each statement
                ' ends with ";" and a line break so the script can run statement by statement.
                sSQLb = "SHOW CREATE TABLE " & ch & VtNow.Trim & ch
                Com = New MySql.Data.MySqlClient.MySqlCommand(sSQLb, Con)
                Com.CommandTimeout = 0
                DTR = Com.ExecuteReader
                Do While DTR.Read
                    isiC5 = IIf(IsDBNull(DTR.GetString(1)), "", DTR.GetString(1))
                    swd.Write(isiC5 & ";")
                    swd.Write(vbNewLine)
                Loop
                DTR.Close()
            Next
            swd.Write(vbNewLine)

            'Struktur tabel Exel
            For Each vrcekV As DataRow In dtV.Rows
                VtNameV = vrcekV(0)
                sSQLb = "SHOW CREATE TABLE " & ch & VtNameV & ch
                Com.CommandTimeout = 0
                Com = New MySql.Data.MySqlClient.MySqlCommand(sSQLb, Con)
                DTR = Com.ExecuteReader
                Do While DTR.Read
                    isiC5 = IIf(IsDBNull(DTR.GetString(1)), "", DTR.GetString(1))
                    swd.Write(isiC5 & ";")
                    swd.Write(vbNewLine)
                Loop
                DTR.Close()
            Next
            swd.Write(vbNewLine)

            jumFieldV = 0
            JumBaris = 0
            DTPNow = New DateTimePicker
            Field = ""
            VtNow = ""
            swd.Write(vbNewLine)
            Field = ""
            TabelBaru = True

            'Isi data tabel db Target
            For Each vrcek As DataRow In DtTabel.Rows
                VtNow = vrcek(0)
                ' Every table opens its own INSERT, because the previous table's last row always
                ' ends with ";" after its loop.
                TabelBaru = True 'Cek bahwa itu tabel Baru atau tidak
                sSQLb = "SELECT * FROM " & ch & VtNow.Trim & ch
                Com = New MySql.Data.MySqlClient.MySqlCommand(sSQLb, Con)
                Com.CommandTimeout = 0
                DTR = Com.ExecuteReader

                ' Column count, batch count, pending row and column list are cleared per table, so
                ' the first row of each table rebuilds the header from that table's own columns.
                jumFieldV = 0
                JumBaris = 0 'jumlah baris yang di tulis
                isiC5 = ""
                Field = "" 'Nama variabel

                ' Each pass first writes the row read on the previous pass and then builds the
                ' current one into isiC5, so the last row is always left over for the block after
                ' the loop. Example with 250 rows: rows 1-100 and 101-200 each form one INSERT
                ' ending in ";", rows 201-249 end in ",", and row 250 is closed after the loop.
                Do While DTR.Read
                    If Field.Trim <> "" Then
                        ' The INSERT header is written before a table's first row, and again after
                        ' a row has closed a full batch of 100.
                        If TabelBaru Or (JumBaris >= 100) Then 'jika variabel Baru
                            JumBaris = 0 'reset jumlah baris yang di tulis
                            'tulis nama variabel terlebih dahulu
                            swd.Write("INSERT INTO " & ch & VtNow.Trim & ch & " (" & Field & ") VALUES ")
                            TabelBaru = False
                        End If

                        If isiC5.Trim <> "" Then
                            JumBaris = JumBaris + 1
                            ' The 100th row of a batch ends the statement. On the next pass
                            ' JumBaris is still 100, so a new header is written and the count
                            ' starts again at 0.
                            If JumBaris >= 100 Then
                                swd.Write("(" & isiC5 & ")" & ";")
                                swd.Write(vbNewLine)
                            Else
                                swd.Write("(" & isiC5 & ")" & "," & vbNewLine)
                            End If
                        End If
                    End If
                    ' The column list is built once per table from the first row's reader
                    ' metadata; jumFieldV is reset to 0 before every table is read.
                    If jumFieldV = 0 Then
                        ' FieldCount is fixed for the whole SELECT, so the value loop below always
                        ' yields as many values as there are columns in the header.
                        jumFieldV = DTR.FieldCount
                        Field = ""
                        For i = 0 To jumFieldV - 1
                            If Field.Trim = "" Then
                                Field = ch & DTR.GetName(i).Trim & ch
                            Else
                                Field = Field & "," & ch & DTR.GetName(i).Trim & ch
                            End If

                        Next
                    End If
                    isiC5 = ""
                    For i = 0 To jumFieldV - 1
                        FieldIsiV = ""
                        Try
                            ' The branch follows the .NET type the reader maps each column to,
                            ' lower-cased. "string" values are quoted, "datetime" values are
                            ' reformatted, and everything else is converted as is.
                            Select Case DTR.GetFieldType(i).Name.ToLower.Trim
                                Case "string"
                                    ' A NULL string becomes the bare NULL literal, and Exit Select
                                    ' skips the quoting so it stays an SQL NULL.
                                    FieldIsiV = IIf(IsDBNull(DTR.Item(i)), nl, DTR.Item(i).ToString.Trim)
                                    If FieldIsiV.Trim = nl Then
                                        Exit Select
                                    End If
                                    ' Doubling single quotes keeps the literal intact. Example:
                                    ' it's becomes 'it''s'.
                                    FieldIsiV = FieldIsiV.Replace("'", "''")
                                    FieldIsiV = "'" & FieldIsiV & "'"
                                Case "datetime" 'Jika tipe Date
                                    ' A NULL, or a date outside the DateTimePicker's
                                    ' MinDate/MaxDate range (earliest 1 January 1753), throws here
                                    ' and falls through to nl in the Catch below.
                                    DTPNow.Value = DTR.Item(i)
                                    ' Written as year-month-day, a comma, then hour:minute:second,
                                    ' with no padding. Hour 9, minute 5, second 0 gives 9:5:0 in
                                    ' the time part.
                                    FieldIsiV = "'" & DTPNow.Value.Year & "-" & DTPNow.Value.Month & "-" & DTPNow.Value.Day & "," & DTPNow.Value.Hour & ":" & DTPNow.Value.Minute & ":" & DTPNow.Value.Second & "'"
                                Case Else
                                    ' Invariant culture keeps "." as the decimal separator. The
                                    ' value 2.5 is written as 2.5 even where the system uses a
                                    ' comma. Numbers are left unquoted.
                                    FieldIsiV = IIf(IsDBNull(DTR.Item(i)), nl, Convert.ToString(DTR.Item(i), System.Globalization.CultureInfo.InvariantCulture))
                            End Select

                        Catch ex As Exception
                            ' Any failure while reading or converting a value writes NULL for that
                            ' column instead of stopping the export.
                            FieldIsiV = nl
                        End Try

                        If isiC5 = "" Then
                            isiC5 = FieldIsiV
                        Else
                            isiC5 = isiC5 & "," & FieldIsiV
                        End If
                    Next
                Loop
                ' Closing the reader before the next table's command matters, because the
                ' connection allows only one open reader.
                DTR.Close()

                'Menulisakn data rows ke file
                If Field.Trim <> "" And isiC5.Trim <> "" Then
                    If TabelBaru Or (JumBaris >= 100) Then 'jika variabel Baru
                        JumBaris = 0 'reset jumlah baris yang di tulis
                        'tulis nama variabel terlebih dahulu
                        swd.Write("INSERT INTO " & ch & VtNow.Trim & ch & " (" & Field & ") VALUES ")
                        TabelBaru = False
                    End If
                    JumBaris = JumBaris + 1
                    swd.Write("(" & isiC5 & ")" & ";")
                    swd.Write(vbNewLine)
                End If
            Next

            'Trigger db Target
            For Each vrcek As DataRow In DtTabel.Rows
                VtNow = vrcek(0)
                ' The table name goes in as a parameter. Table is backticked because it is a
                ' keyword in MySQL.
                sSQLb = "SHOW TRIGGERS WHERE " & ch & "Table" & ch & " = @Tabel"
                Com = New MySql.Data.MySqlClient.MySqlCommand(sSQLb, Con)
                Com.Parameters.AddWithValue("@Tabel", VtNow.Trim)
                Com.CommandTimeout = 0
                DTR = Com.ExecuteReader
                Do While DTR.Read
                    Dim TrgNama As String = IIf(IsDBNull(DTR("Trigger")), "", DTR("Trigger"))
                    Dim TrgEvent As String = IIf(IsDBNull(DTR("Event")), "", DTR("Event"))
                    Dim TrgTabel As String = IIf(IsDBNull(DTR("Table")), "", DTR("Table"))
                    Dim TrgIsi As String = IIf(IsDBNull(DTR("Statement")), "", DTR("Statement"))
                    Dim TrgWaktu As String = IIf(IsDBNull(DTR("Timing")), "", DTR("Timing"))
                    ' Builds the statement from the SHOW TRIGGERS columns: name, timing, event,
                    ' table and body. Rows with an empty table name are skipped.
                    Dim sTrigger As String = "CREATE TRIGGER " & TrgNama & " " & TrgWaktu & " " & TrgEvent & " ON " & TrgTabel & " FOR EACH ROW " & TrgIsi
                    If TrgTabel.Trim <> "" Then
                        swd.Write(sTrigger & ";")
                        swd.Write(vbNewLine)
                    End If
                Loop
                DTR.Close()
            Next
            ' Closed here because the rest of the script comes from a different database, ExelVPN,
            ' on a new connection.
            Con.Close()

            'Data di db Exel
            Try
                ' The USE line makes every statement after it in the script apply to ExelVPN when
                ' replayed. Any failure in this section is caught by the empty inner Catch, so the
                ' script is still closed and handed on.
                swd.Write("USE ExelVPN;")
                swd.Write(vbNewLine)
                Con = cl.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, "ExelVPN")
                Con.Open()
                ' The name is passed as a parameter, lower-cased to match how Load names the
                ' companion schema.
                sSQLb = "SELECT * FROM proyek WHERE NamaDB = @NamaDB"
                Com = New MySql.Data.MySqlClient.MySqlCommand(sSQLb, Con)
                Com.Parameters.AddWithValue("@NamaDB", SvrDB_.ToLower)
                DTR = Com.ExecuteReader
                jumFieldV = 0
                Field = ""
                isiC5 = ""
                ' isiC5 is rebuilt for every row, so only the last matching row reaches the INSERT
                ' below.
                Do While DTR.Read
                    If jumFieldV = 0 Then
                        jumFieldV = DTR.FieldCount
                        Field = ""
                        For i = 0 To jumFieldV - 1
                            If Field.Trim = "" Then
                                Field = ch & DTR.GetName(i).Trim & ch
                            Else
                                Field = Field & "," & ch & DTR.GetName(i).Trim & ch
                            End If
                        Next
                    End If
                    isiC5 = ""
                    For i = 0 To jumFieldV - 1
                        FieldIsiV = ""
                        Try
                            Select Case DTR.GetFieldType(i).Name.ToLower.Trim
                                Case "string"
                                    FieldIsiV = IIf(IsDBNull(DTR.Item(i)), nl, "'" & DTR.Item(i) & "'")
                                ' This pass accepts both the "datetime" and "date" type names and
                                ' writes them in the same unpadded format as above.
                                Case "datetime", "date" 'Jika tipe Date
                                    DTPNow.Value = DTR.Item(i)
                                    FieldIsiV = "'" & DTPNow.Value.Year & "-" & DTPNow.Value.Month & "-" & DTPNow.Value.Day & "," & DTPNow.Value.Hour & ":" & DTPNow.Value.Minute & ":" & DTPNow.Value.Second & "'"
                                Case Else
                                    FieldIsiV = IIf(IsDBNull(DTR.Item(i)), nl, Convert.ToString(DTR.Item(i), System.Globalization.CultureInfo.InvariantCulture))
                            End Select
                        Catch ex As Exception
                            FieldIsiV = nl
                        End Try

                        If isiC5 = "" Then
                            isiC5 = FieldIsiV
                        Else
                            isiC5 = isiC5 & "," & FieldIsiV
                        End If
                    Next
                Loop
                DTR.Close()
                ' Writes a single INSERT holding the last proyek row read. Nothing is written when
                ' no row matched.
                If Field.Trim <> "" And isiC5.Trim <> "" Then
                    swd.Write("INSERT INTO proyek (" & Field & ") VALUES ")
                    JumBaris = JumBaris + 1
                    swd.Write("(" & isiC5 & ")" & ";")
                    swd.Write(vbNewLine)
                End If

                sSQLb = "SELECT * FROM pengguna"
                Com = New MySql.Data.MySqlClient.MySqlCommand(sSQLb, Con)
                DTR = Com.ExecuteReader
                jumFieldV = 0
                Field = ""
                ' Reads every pengguna row, but isiC5 is cleared for each one, so only the last
                ' row's values reach the INSERT after the loop.
                Do While DTR.Read
                    If jumFieldV = 0 Then
                        jumFieldV = DTR.FieldCount
                        Field = ""
                        For i = 0 To jumFieldV - 1
                            ' ID, TglBuat and TglUbah are left out of the column list. The value
                            ' loop below must apply exactly the same filter, or the value count
                            ' will no longer match the column count.
                            If DTR.GetName(i).Trim <> "ID" And DTR.GetName(i).Trim <> "TglBuat" And DTR.GetName(i).Trim <> "TglUbah" Then
                                If Field.Trim = "" Then
                                    Field = ch & DTR.GetName(i).Trim & ch
                                Else
                                    Field = Field & "," & ch & DTR.GetName(i).Trim & ch
                                End If
                            End If
                        Next
                    End If
                    isiC5 = ""
                    For i = 0 To jumFieldV - 1
                        FieldIsiV = ""
                        ' This is the same name filter as the header. Example: columns ID, A, B,
                        ' TglBuat give the header `A`,`B` and two values per row.
                        If DTR.GetName(i).Trim <> "ID" And DTR.GetName(i).Trim <> "TglBuat" And DTR.GetName(i).Trim <> "TglUbah" Then
                            Try
                                Select Case DTR.GetFieldType(i).Name.ToLower.Trim
                                    Case "string"
                                        FieldIsiV = IIf(IsDBNull(DTR.Item(i)), nl, "'" & DTR.Item(i) & "'")
                                    Case Else
                                        FieldIsiV = IIf(IsDBNull(DTR.Item(i)), nl, Convert.ToString(DTR.Item(i), System.Globalization.CultureInfo.InvariantCulture))
                                End Select
                                If i = 1 Then
                                    If FieldIsiV.Trim.ToLower = "admin" Then
                                        Exit For
                                    End If
                                End If
                            Catch ex As Exception
                                FieldIsiV = nl
                            End Try

                            If isiC5 = "" Then
                                isiC5 = FieldIsiV
                            Else
                                isiC5 = isiC5 & "," & FieldIsiV
                            End If
                        End If
                    Next
                Loop
                DTR.Close()
                If Field.Trim <> "" And isiC5.Trim <> "" Then
                    swd.Write("INSERT INTO pengguna (" & Field & ") VALUES ")
                    JumBaris = JumBaris + 1
                    swd.Write("(" & isiC5 & ")" & ";")
                    swd.Write(vbNewLine)
                End If
            Catch ex As Exception
            End Try

            Con.Close()
            ' Closing the writer flushes the buffered text into sf. This must happen before the
            ' external process below reads that file.
            swd.Close()
        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message)
        End Try

        ' Covers the path where an exception skipped the close above. Closing an already closed
        ' connection has no effect.
        Con.Close()

        '-------------------------------------------------------------------------------------------------------------------------------------------
        'Proses Pemindahan File
        Try
            Dim P As New Process
            Dim stardmp As New ProcessStartInfo
            stardmp.FileName = "mysqldump.exe"
            ' Each path is wrapped in double quotes so a folder with spaces stays one argument.
            ' The destination df comes first and the script sf second.
            stardmp.Arguments = """" & df & """ """ & sf & """"
            P.StartInfo = stardmp
            P.Start()
            ' Waiting for exit keeps sf in place until the tool has finished with it; the delete
            ' below runs only afterwards.
            P.WaitForExit()


            ' The working script is removed only if it is still there. A failed delete is reported
            ' but does not stop the final message.
            If IO.File.Exists(sf) Then
                Try
                    IO.File.Delete(sf)
                Catch ex As Exception
                    MessageBox.Show("Error : " & ex.Message)
                End Try
            End If

        Catch ex As Exception
            MessageBox.Show("Gagal Export : " & ex.Message)
        End Try

        '-------------------------------------------------------------------------------------------------------------------------------------------
        MessageBox.Show("SELESAI, Backup Database : " & df)
        Me.Cursor = Cursors.Default
        BtnOk.Enabled = True
    End Sub

    ''' <summary>
    ''' Direction for CryptFile: backup encrypts and restore decrypts.
    ''' </summary>
    Private Enum en As Integer
        backup = 1
        restore = 2
    End Enum
    Sub Encrypfile(strffrom As String, strfto As String)
        ' The key and IV come from one passphrase. CreateKey takes hash bytes 0 to 23 and CreateIV
        ' takes bytes 24 to 31, so the two never share bytes.
        Dim key As Byte() = CreateKey("<ENCRYPTION_PASSPHRASE>")
        Dim IV As Byte() = CreateIV("<ENCRYPTION_PASSPHRASE>")
        CryptFile(strffrom, strfto, key, IV, en.backup)
    End Sub
    'Created for the Key
    Private Function CreateKey(ByVal strPassword As String) As Byte()
        'Convert Strings into Byte Arrays.
        Dim chrData() As Char = strPassword.ToCharArray
        ' GetUpperBound gives length minus 1, and VB array bounds are inclusive, so bytDataToHash
        ' has one byte per character. Ten characters give upper bound 9 and ten bytes.
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytDataToHash(intLength) As Byte
        Dim bytHash() As Byte
        Dim bytResult() As Byte
        Dim Count As Integer

        For Count = 0 To intLength
            ' Asc returns the character's code in the system ANSI code page, stored as one byte
            ' per character.
            bytDataToHash(Count) = CByte(Asc(chrData(Count)))
        Next
        Dim Shaman As New System.Security.Cryptography.SHA512Managed
        ' SHA-512 always produces 64 bytes, enough for both the 24-byte key and the 8-byte IV
        ' taken from it.
        bytHash = Shaman.ComputeHash(bytDataToHash)

        ' ReDim(23) makes 24 bytes, the 192-bit key size of three-key Triple DES.
        ReDim bytResult(23)
        For Count = 0 To 23
            bytResult(Count) = bytHash(Count)
        Next
        Return bytResult
    End Function
    'Created for the IV
    Private Function CreateIV(ByVal strPassword As String) As Byte()
        'Convert Strings into Byte Arrays.
        Dim chrData() As Char = strPassword.ToCharArray
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytDataToHash(intLength) As Byte
        Dim bytHash() As Byte
        Dim bytResult() As Byte
        Dim Count As Integer

        For Count = 0 To intLength
            bytDataToHash(Count) = CByte(Asc(chrData(Count)))
        Next
        Dim Shaman As New System.Security.Cryptography.SHA512Managed
        bytHash = Shaman.ComputeHash(bytDataToHash)

        ' Eight bytes match the 64-bit Triple DES block size, which is the IV length the provider
        ' requires.
        ReDim bytResult(7)
        For Count = 24 To 31
            bytResult(Count - 24) = bytHash(Count)
        Next
        Return bytResult
    End Function
    ' Values only this form uses: the project id in the file names (none is kept), the quote of
    ' table and column names and the NULL literal of the SQL text it writes.
    Dim IDProyek As String = ""
    Const ch As String = "`"
    Const nl As String = "NULL"
    ' The file crypt Encrypfile calls: Triple DES with the 24-byte key and 8-byte IV that CreateKey
    ' and CreateIV make; en.backup encrypts strffrom into strfto, en.restore decrypts it.
    Private Sub CryptFile(ByVal strffrom As String, ByVal strfto As String, ByVal key As Byte(), ByVal IV As Byte(), ByVal direction As en)
        ' FileMode.Create truncates an existing output file, so a shorter result never leaves old
        ' bytes at the end.
        Using fsIn As New IO.FileStream(strffrom, IO.FileMode.Open, IO.FileAccess.Read), fsOut As New IO.FileStream(strfto, IO.FileMode.Create, IO.FileAccess.Write)
            Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider
            Dim transform As System.Security.Cryptography.ICryptoTransform = If(direction = en.backup, des.CreateEncryptor(key, IV), des.CreateDecryptor(key, IV))
            ' The inner Using ends first, so disposing the CryptoStream writes the final padded
            ' block before the output file closes. Without that order, the last partial block
            ' would be lost.
            Using csOut As New System.Security.Cryptography.CryptoStream(fsOut, transform, System.Security.Cryptography.CryptoStreamMode.Write)
                ' CopyTo moves the input in chunks, so the file size is not limited by available
                ' memory.
                fsIn.CopyTo(csOut)
            End Using
        End Using
    End Sub
End Class
