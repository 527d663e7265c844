' Finds the stock row whose date range covers today for a given item code, optionally limited to
' rows with jenis 'Pelajar', and returns that row's kode_bhn. A connection is opened and closed on
' every call, the item code is passed as a query parameter, and the row's hrg_dealer and datev are
' left in the form's fields for the caller to read.
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    Dim f_WELTEVIK As New WELTEVIK
    Dim conn As MySql.Data.MySqlClient.MySqlConnection
    Dim strsql As String
    Dim kode_bhn As String
    Dim nama_bhn As String

    Public Function FTampilProduk(ByVal stritem As String, Optional ByVal strjns As String = "Semua") As String
        Cursor = Cursors.WaitCursor
        conn = f_WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' Cleared first so that a lookup with no matching row leaves empty fields.
        kode_bhn = "" : nama_bhn = ""
        If strjns = "Pelajar" Then
            strsql = "SELECT * FROM stock where curdate() between datev and dater and id_bhn = (Select id_bhn from det_sadr WHERE kode_bhn=@kode_bhn) and jenis = 'Pelajar'"
        End If
        If strjns = "Semua" Then
            strsql = "SELECT * FROM stock where curdate() between datev and dater and id_bhn = (Select id_bhn from det_sadr WHERE kode_bhn=@kode_bhn)"
        End If

        Dim dtrdrd As MySql.Data.MySqlClient.MySqlDataReader
        Dim hsl As String = ""
        Try
            conn.Open()
            cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, conn)
            cmd.Parameters.AddWithValue("@kode_bhn", stritem)
            dtrdrd = cmd.ExecuteReader()
            ' Each row overwrites the previous values, so the last row read wins, and the result
            ' stays "" when no row matches.
            Do While dtrdrd.Read
                hsl = IIf(IsDBNull(dtrdrd("kode_bhn")), "", dtrdrd("kode_bhn"))
                kode_bhn = IIf(IsDBNull(dtrdrd("hrg_dealer")), "", dtrdrd("hrg_dealer"))
                nama_bhn = IIf(IsDBNull(dtrdrd("datev")), "", dtrdrd("datev"))
            Loop
            dtrdrd.Close()
        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message)
        End Try
        ' Runs after the Catch block too, so the connection is closed and the cursor restored even
        ' when the query fails.
        conn.Close()
        Cursor = Cursors.Default

        Return hsl
    End Function
End Class
