' Looks up a product name for an item in MySQL, either from the standard table joined to the item
' table or from the set-item table, which is also keyed by the product box's text. Each lookup
' opens the connection built by obj.F_con and runs a one-row query filtered by a status held in
' cl. It returns the name and leaves the standard value in strstdux. Errors are shown in a message
' box rather than thrown.
Imports System.Windows.Forms.MessageBoxButtons
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    Dim obj As New WELTEVIK
    ' The status of the standard and of the set items the lookups read.
    Private Class cl
        Public Shared stat As String = "1"
        Public Shared statset As String = "1"
    End Class
    ''' <summary>
    ''' Shared by both lookups and replaced on every call.
    ''' </summary>
    Dim comm As MySqlCommand

    Public Function FTampilProduk(ByVal stritem As String, ByVal strjns As String) As String
        Me.Cursor = Cursors.WaitCursor
        koneksi = obj.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' Reset so that a lookup finding no row leaves strstdux empty instead of holding a prior
        ' call's value.
        strstdux = ""

        ' strjns cannot equal both strings, so at least one branch runs; both set the same query,
        ' so strsql is set for any strjns.
        If strjns <> "Makloon" Then
            strsql = "select b.BHN_PRDNM,a.BHN_STDUX from bhn_std a inner join bhn_itm b on a.BHN_IDITM=b.BHN_IDITM where a.BHN_IDITM=@iditm and a.BHN_STAT=@stat limit 0,1"
        End If
        If strjns <> "Konsinyasi" Then
            strsql = "select b.BHN_PRDNM,a.BHN_STDUX from bhn_std a inner join bhn_itm b on a.BHN_IDITM=b.BHN_IDITM where a.BHN_IDITM=@iditm and a.BHN_STAT=@stat limit 0,1"
        End If

        Dim rs As MySqlDataReader

        Dim strproduk As String = ""

        Try
            koneksi.Open()
            comm = New MySqlCommand(strsql, koneksi)
            comm.Parameters.AddWithValue("@iditm", stritem)
            comm.Parameters.AddWithValue("@stat", cl.stat)
            rs = comm.ExecuteReader

            ' "limit 0,1" yields at most one row, and DBNull columns become "".
            While rs.Read
                strproduk = IIf(IsDBNull(rs.Item("BHN_PRDNM")), "", rs.Item("BHN_PRDNM"))
                strstdux = IIf(IsDBNull(rs.Item("BHN_STDUX")), "", rs.Item("BHN_STDUX"))
            End While
            rs.Close()
        Catch myerror As Exception
            MessageBox.Show("Error : " & myerror.Message.ToString)
        End Try

        ' This runs after both success and a caught error, since the Catch does not rethrow.
        koneksi.Close()

        Me.Cursor = Cursors.Default
        Return strproduk

    End Function

    Public Function FTampilProdukSet(ByVal stritem As String, ByVal strjns As String) As String
        Me.Cursor = Cursors.WaitCursor
        koneksi = obj.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim strproduk As String = ""
        strstdux = ""

        If strjns <> "Makloon" Then
            strsql = "select a.BHN_PRDNM,a.BHN_STDUX from bhn_itmset a " _
                   & "where a.BHN_NOITM=@noitm and a.BHN_IDITM=@iditm and a.BHN_STAT=@stat limit 0,1"

        End If
        If strjns <> "Konsinyasi" Then
            strsql = "select a.BHN_PRDNM,a.BHN_STDUX from bhn_itmset a " _
                   & "where a.BHN_NOITM=@noitm and a.BHN_IDITM=@iditm and a.BHN_STAT=@stat limit 0,1"

        End If

        Dim rs As MySqlDataReader


        Try
            koneksi.Open()
            comm = New MySqlCommand(strsql, koneksi)
            ' The product box's current text is read at call time, so the result depends on the
            ' form's state.
            comm.Parameters.AddWithValue("@noitm", TBoxProduk.Text)
            comm.Parameters.AddWithValue("@iditm", stritem)
            comm.Parameters.AddWithValue("@stat", cl.statset)
            rs = comm.ExecuteReader

            While rs.Read
                strproduk = IIf(IsDBNull(rs.Item("BHN_PRDNM")), "", rs.Item("BHN_PRDNM"))
                strstdux = IIf(IsDBNull(rs.Item("BHN_STDUX")), "", rs.Item("BHN_STDUX"))
            End While
            rs.Close()
        Catch myerror As Exception
            Dim dr As DialogResult = MessageBox.Show("Error : " & myerror.Message.ToString)
        End Try
        koneksi.Close()

        Me.Cursor = Cursors.Default
        Return strproduk

    End Function

End Class
