' Looks up a product's price in MySQL through a stored procedure, picking the procedure by the
' kind code and passing the year prefix of Periode_. The discount percentage goes into the form
' field hjk rather than the return value.
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    Private Fungsi As New WELTEVIK
    Dim ThsUsahaDt As String = Microsoft.VisualBasic.Left(Periode_, 4)
    Dim Kon As MySqlConnection
    Dim SQL As String
    Dim Cmd As MySqlCommand
    Dim hjk As String

    Public Function FTampilProduk(ByVal stritem As String, ByVal strjns As String) As String
        Me.Cursor = Cursors.WaitCursor
        Kon = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        hjk = ""
        ' Only "LO" selects SP_1TrProdukPilih; any other code, including an empty one, selects the
        ' BukanLO procedure.
        If strjns = "LO" Then SQL = "CALL SP_1TrProdukPilih(@stritem,@strjns,@ths)"
        If Not strjns = "LO" Then SQL = "CALL SP_1TrProdukPilih7BukanLO(@stritem,@strjns,@ths)"

        Dim pr1 As MySqlDataReader
        Dim kodenya As String = ""
        Try
            Kon.Open()
            Cmd = New MySqlCommand(SQL, Kon)
            Cmd.Parameters.AddWithValue("@stritem", stritem)
            Cmd.Parameters.AddWithValue("@strjns", strjns)
            Cmd.Parameters.AddWithValue("@ths", ThsUsahaDt)
            pr1 = Cmd.ExecuteReader
            ' If several rows come back, the last row's values are kept; with no rows, both
            ' results stay "".
            While pr1.Read
                kodenya = IIf(IsDBNull(pr1("Harga")) = True, "", pr1("Harga"))
                hjk = IIf(IsDBNull(pr1("DiscPersen")) = True, "", pr1("DiscPersen"))
            End While
            pr1.Close()
        Catch ex As Exception
            MessageBox.Show("Baca Data nye Gagal" + ex.Message)
        End Try
        ' The connection closes here, outside the Try, so it also closes after a caught error.
        Kon.Close()
        Me.Cursor = Cursors.Default
        Return kodenya
    End Function

End Class
