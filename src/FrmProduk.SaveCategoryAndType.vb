' Saves product categories and types to MySQL from the form's controls. SaveKat writes a category
' name to ref_jenis_produk, and SaveTipe writes a category and type pair to ref_kategori_produk.
' Each one checks its inputs with ErrProv and opens a new connection through Cl.F_con. It inserts
' when the id argument is empty, and otherwise builds an update from the fields that differ from
' the values held in sidjenis, dkategori and dtipe. Both show a result message from Pesan, close
' the connection and call Pclear, so those fields must be set before an update call.
Imports MySql.Data.MySqlClient

Partial Public Class FrmProduk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cl is used only for F_con, which hands back the connection that each save opens and closes.
    ''' </summary>
    Dim Cl As New WELTEVIK
    ' The date stamped on a changed category or type.
    Dim Tgl_Sekarang As String = Format(Now, "yyyy-MM-dd")

    ''' <summary>
    ''' When True, a save with an empty id exits before touching the database, and a save with an id
    ''' takes the other update branch.
    ''' </summary>
    Private Flagdet_Jenis As Boolean
    Dim sidjenis As String
    Dim djenis As String
    ''' <summary>
    ''' Previously loaded category and type; SaveTipe compares the controls against them to decide
    ''' which columns go into its update.
    ''' </summary>
    Dim dkategori As String
    Dim dtipe As String

    ''' <summary>
    ''' Turns Nothing into an empty string, and otherwise escapes quotes and backslashes with
    ''' MySqlHelper.EscapeString so the text can sit inside a SQL literal.
    ''' </summary>
    Private Function EscapeSql(ByVal nilai As String) As String
        If nilai Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(nilai)
    End Function

    Private Sub SaveKat(ByVal id As String)
        Me.Cursor = Cursors.WaitCursor
        Dim kosong As Boolean = False
        ' The text is trimmed first, so a name of only spaces counts as empty.
        If TBoxKKategori.Text.Trim = "" Then ErrProv.SetError(TBoxKKategori, Pesan(10)) : kosong = True
        ' And binds tighter than Or, so the save stops when the name is empty or when
        ' Flagdet_Jenis is set with no id; with kosong False, Flagdet_Jenis True and id "5", it
        ' continues.
        If kosong = True Or Flagdet_Jenis = True And id = String.Empty Then Me.Cursor = Cursors.Default : Exit Sub

        Dim NCn As New MySqlConnection
        Dim NCm As New MySqlCommand
        NCn = Cl.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim queri As String = ""
        Try
            ' Open sits inside Try, so a failed connection ends in the error message rather than
            ' an unhandled exception.
            NCn.Open()
            If id = String.Empty Then
                queri = "INSERT INTO ref_jenis_produk (`JNS_PROD_NAMA`) "
                queri = queri & "VALUES ( @nama)"
                NCm = New MySqlCommand(queri, NCn)
                ' The insert takes its name from the text box, trimmed.
                NCm.Parameters.AddWithValue("@nama", TBoxKKategori.Text.Trim)
                Dim nRowAffected As Integer = NCm.ExecuteNonQuery()
            Else
                If Flagdet_Jenis = True Then
                    queri = "UPDATE ref_jenis_produk "
                    queri = queri & "" & Ps_User & "" & Tgl_Sekarang & "" & EscapeSql(TBoxKKategori.Text) & ""
                Else
                    ' The SET clause is added only when the name changed; if the text still equals
                    ' sidjenis, queri stays empty, no command runs, and the success message is
                    ' still shown.
                    If TBoxKKategori.Text <> sidjenis Then
                        If queri.Trim = "" Then
                            queri = "UPDATE ref_jenis_produk SET JNS_PROD_NAMA = @nama"
                        Else
                            queri = queri & ", JNS_PROD_NAMA = @nama"
                        End If
                    End If
                    If queri.Trim <> "" Then
                        queri = queri & "" & Ps_User & "" & Tgl_Sekarang & "'"
                        queri = "" & queri & " WHERE JNS_PROD_ID = @id"
                    End If

                End If

                If queri.Trim <> "" Then
                    NCm = New MySqlCommand(queri, NCn)
                    NCm.Parameters.AddWithValue("@nama", TBoxKKategori.Text)
                    ' If() swaps Nothing for an empty string so that Trim cannot fail.
                    NCm.Parameters.AddWithValue("@id", If(sidjenis, "").Trim)
                    NCm.ExecuteNonQuery()
                End If
            End If
            ' Reached only when no exception was thrown.
            djenis = ""
            If id = String.Empty Then
                ' Pesan(34) reports an insert and Pesan(35) an update.
                Dim dr As DialogResult = MessageBox.Show(TBoxKKategori.Text & " : " & Pesan(34))
            Else
                Dim dr As DialogResult = MessageBox.Show(TBoxKKategori.Text & " : " & Pesan(35))
            End If
        Catch MyEX As Exception
            Dim dr As DialogResult = MessageBox.Show(Pesan(36) & MyEX.Message.ToString)
        End Try
        ' Close and Pclear run after both success and error, because the Catch swallows the
        ' exception.
        NCn.Close()
        Me.Cursor = Cursors.Default
        Pclear()
    End Sub

    Private Sub SaveTipe(ByVal id As String)
        Me.Cursor = Cursors.WaitCursor
        Dim kosong As Boolean = False
        ' These checks use the raw text, so whitespace passes here, while the insert trims the
        ' type afterwards.
        If CBoxTKategori.Text = "" Then ErrProv.SetError(CBoxTKategori, Pesan(10)) : kosong = True
        If TBoxTTipe.Text = "" Then ErrProv.SetError(TBoxTTipe, Pesan(23)) : kosong = True
        ' Same precedence as in SaveKat: this is kosong Or (Flagdet_Jenis And id empty).
        If kosong = True Or Flagdet_Jenis = True And id = String.Empty Then Me.Cursor = Cursors.Default : Exit Sub

        Dim NCn As New MySqlConnection
        Dim NCm As New MySqlCommand
        NCn = Cl.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim queri As String = ""
        Try
            NCn.Open()
            If id = String.Empty Then
                queri = "INSERT INTO ref_kategori_produk (`PROD_JNS_PROD_ID`,`PROD_KTGR_NAMA`) "
                queri = queri & "VALUES (@jenis, @nama)"
                NCm = New MySqlCommand(queri, NCn)
                ' The insert takes the category and the trimmed type from the controls.
                NCm.Parameters.AddWithValue("@jenis", CBoxTKategori.Text)
                NCm.Parameters.AddWithValue("@nama", TBoxTTipe.Text.Trim)
                Dim nRowAffected As Integer = NCm.ExecuteNonQuery()
            Else
                If Flagdet_Jenis = True Then
                    queri = "UPDATE ref_kategori_produk "
                    queri = queri & "" & Ps_User & "" & Tgl_Sekarang & "" & EscapeSql(CBoxTKategori.Text) & "" & EscapeSql(TBoxTTipe.Text) & ""
                Else
                    ' The first changed field starts the UPDATE and a second one appends with a
                    ' comma: a changed category alone gives SET PROD_JNS_PROD_ID = @kategori, and
                    ' both changes add , PROD_KTGR_NAMA = @tipe.
                    If CBoxTKategori.Text <> dkategori Then
                        If queri.Trim = "" Then
                            queri = "UPDATE ref_kategori_produk SET PROD_JNS_PROD_ID = @kategori"
                        Else
                            queri = queri & ", PROD_JNS_PROD_ID = @kategori"
                        End If
                    End If
                    If TBoxTTipe.Text <> dtipe Then
                        If queri.Trim = "" Then
                            queri = "UPDATE ref_kategori_produk SET PROD_KTGR_NAMA = @tipe"
                        Else
                            queri = queri & ", PROD_KTGR_NAMA = @tipe"
                        End If
                    End If
                    If queri.Trim <> "" Then
                        queri = queri & "" & Ps_User & "" & Tgl_Sekarang & "'"
                        queri = "" & queri & " WHERE PROD_KTGR_ID = @jenis, @nama"
                    End If

                End If

                If queri.Trim <> "" Then
                    NCm = New MySqlCommand(queri, NCn)
                    ' All four parameters are added whatever the query text names.
                    NCm.Parameters.AddWithValue("@kategori", CBoxTKategori.Text)
                    NCm.Parameters.AddWithValue("@tipe", TBoxTTipe.Text)
                    NCm.Parameters.AddWithValue("@jenis", If(dkategori, ""))
                    NCm.Parameters.AddWithValue("@nama", If(dtipe, "").Trim)
                    Dim nRowAffected As Integer = NCm.ExecuteNonQuery()
                End If
            End If
            djenis = ""
            If id = String.Empty Then
                Dim dr As DialogResult = MessageBox.Show(TBoxTTipe.Text & " : " & Pesan(34))
            Else
                MessageBox.Show(TBoxTTipe.Text & " : " & Pesan(35))
            End If
        Catch MyEX As Exception
            Dim dr As DialogResult = MessageBox.Show(Pesan(36) & MyEX.Message.ToString)
        End Try
        NCn.Close()
        Me.Cursor = Cursors.Default
        Pclear()
    End Sub

    ' Hidden lookup: these messages are named only by number; they are read by name from the
    ' program's resources, none of which is shipped here, so each reads as Nothing.
    Private Function Pesan(ByVal n As Integer) As String
        ' The key is built by joining, so n = 34 looks up "Pesan34".
        Return My.Resources.ResourceManager.GetString("Pesan" & n)
    End Function
End Class
