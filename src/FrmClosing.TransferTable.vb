' Builds an export text file for one table from two MySQL databases. It first gathers distinct key
' values from a query on the database named "WELTEVIK_db_local" into DtTBupline, then gathers
' distinct keys from a query on the branch database named by KodeCabang into DtTable. With the
' branch connection still open, it writes header text, then runs one query per DtTable key and one
' per DtTBupline key, appending the first column of every returned row to the file. An error in
' either phase is shown in a message box and does not stop the method, which then closes the
' connection and writer and returns True.
Imports CrystalDecisions.CrystalReports.Engine
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Security
Imports System.Text
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports System.Data
Imports System.Windows.Forms

Partial Public Class FrmClosing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The output path is plain concatenation, so strlokasi must end with a separator: for example,
    ''' "C:\out\" with "trx" gives "C:\out\trxFileName".
    ''' </summary>
    Public Function FTransferTable(ByVal strlokasi As String, _
                                   ByVal strdtbsnm As String) As Boolean
        Me.Cursor = Cursors.WaitCursor

        Dim DtTable As New DataTable
        Dim DtTBupline As New DataTable

        Dim strdir As String

        strdir = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "XMLFileImprtPrdk"

        Dim strxmlsv As String
        Dim strtbCopyAbsen As String
        strxmlsv = ""

        Dim DcClm As New DataColumn
        Dim DcClm2 As New DataColumn
        Dim DcClm3 As New DataColumn
        Dim DcClm4 As New DataColumn

        ' Only captions are set and the columns are added unnamed, so every read and write below
        ' uses column index 0.
        DcClm.Caption = "no_pend_spmb"
        DcClm2.Caption = "no_urut"

        DtTable.Columns.Add(DcClm)
        DtTBupline.Columns.Add(DcClm2)
        strtbCopyAbsen = strlokasi & strdtbsnm & "FileName"

        If System.IO.File.Exists(strtbCopyAbsen) = False Then
            Try
                System.IO.File.Delete(strtbCopyAbsen)
            Catch ex As Exception
                Dim iResult As DialogResult = MessageBox.Show("mssgebx_pesan_info" & ex.Message)
            End Try
        End If
        Dim ConX As New MySqlConnection
        Dim P_SQLconn As New WELTEVIK
        ' Creating the writer creates or overwrites the file before any query runs, so the file
        ' exists even when every query later fails.
        Dim sw As New StreamWriter(strtbCopyAbsen)

        ConX = P_SQLconn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, "WELTEVIK_db_local")

        Try
            ConX.Open()
            Dim DR As MySqlDataReader
            Dim SqlQueryx As String
            ' The query text includes KodeCabang in lower case, and only the first column of each
            ' row is used as a key.
            SqlQueryx = "db_cabang" & KodeCabang.ToLower & "filter_tgl_data"
            DR = New MySqlCommand(SqlQueryx, ConX).ExecuteReader

            Dim c1 As String
            Dim cekAdd As Boolean

            While DR.Read

                c1 = DR.Item(0)
                cekAdd = False

                ' A linear scan rejects keys already collected, so duplicates are kept once; for
                ' example, rows A, B, A leave A and B. The cost grows with the square of the key
                ' count.
                For Each pRow As DataRow In DtTBupline.Rows
                    If pRow.Item(0) = c1 Then
                        cekAdd = True
                        Exit For
                    End If
                Next

                If cekAdd = False Then
                    Dim newRow As DataRow
                    newRow = DtTBupline.NewRow

                    newRow(0) = c1

                    DtTBupline.Rows.Add(newRow)
                End If
                Application.DoEvents()
            End While

            DR.Close()

        Catch ex As Exception
            Dim iResult As DialogResult = MessageBox.Show("mssgebx_pesan_info" & ex.Message)
        End Try

        ConX.Close()

        ' ConX is reused for the branch database; the local connection was closed just above.
        ConX = P_SQLconn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, KodeCabang)
        Try
            ConX.Open()
            Dim DR As MySqlDataReader
            Dim SqlQueryx As String
            Dim NoPUB As String
            Dim Notarget As String
            Dim cekAdd As Boolean

            Dim tgl1 As New DateTimePicker

            SqlQueryx = "filter_data_tgl_uang_baru"

            DR = New MySqlCommand(SqlQueryx, ConX).ExecuteReader

            While DR.Read

                NoPUB = DR.Item(0)
                cekAdd = False

                For Each pRow As DataRow In DtTable.Rows
                    If pRow.Item(0) = NoPUB Then
                        cekAdd = True
                        Exit For
                    End If
                Next

                If cekAdd = False Then
                    Dim newRow As DataRow
                    newRow = DtTable.NewRow

                    newRow(0) = NoPUB

                    DtTable.Rows.Add(newRow)
                End If
            End While

            DR.Close()

            Dim STR As String
            STR = ""

            'BUAT HEADER TABEL Transaksi
            sw.Write("UPDATE_CABDNS_DARI_SERVER" & strdtbsnm.Trim & _
                     "spasi_isi_cabdns_server")
            ' Write adds no line terminator, so each piece follows the previous one directly
            ' unless its own text contains a break.
            sw.Write("UPDATE_KODECABANG_DARI_SERVER" & strdtbsnm.Trim & _
                     "spasi_isi_cabdns_server")
            sw.Write("NEWLINE")

            sw.Write("REPLACE_INTO_INTO" & strdtbsnm & _
                     "VALUES")
            sw.Write("NEWLINE")
            'SELESAI BUAT HEADER TABEL Transaksi

            'BUAT ISI TABEl Transaksi
            For Each RowUPline As DataRow In DtTable.Rows
                STR = RowUPline.Item(0)
                cekAdd = False
                SqlQueryx = "SELECT_FROM_LIMIT_20" + "@no_pend_spmb" + ""
                Dim CmdTransaksi As New MySqlCommand(SqlQueryx, ConX)
                ' The key is trimmed before binding. The detail keys bound below are not trimmed.
                CmdTransaksi.Parameters.AddWithValue("@no_pend_spmb", STR.Trim)
                DR = CmdTransaksi.ExecuteReader
                While DR.Read

                    Dim FIELD As String
                    ' A NULL first column is written as empty text followed by the separator.
                    FIELD = If(DR.IsDBNull(0), "", DR.GetString(0))

                    sw.Write(FIELD & "prm_titik_koma")
                    sw.Write("NEWLINE")

                    cekAdd = True
                End While
                DR.Close()
                ' cekAdd now records whether this key returned rows. For example, with X (2 rows)
                ' and Y (0 rows), only X's lines and one middle block are written.
                If cekAdd = True Then
                    sw.Write("replace_into_middle_detil")
                    sw.Write("NEWLINE")
                End If
                Application.DoEvents()
            Next

            sw.Write("NEWLINE")
            'SELESAI BUAT ISI TABEl Transaksi

            'BUAT ISI TABEL DETIL
            For Each RowUPline As DataRow In DtTBupline.Rows
                Notarget = RowUPline.Item(0)
                SqlQueryx = "SELECT_FROM_DETIL_LIMIT_20" + "@no_urut" + ""
                Dim CmdDetil As New MySqlCommand(SqlQueryx, ConX)
                ' These keys come from the local database but are queried on the branch
                ' connection.
                CmdDetil.Parameters.AddWithValue("@no_urut", Notarget)
                DR = CmdDetil.ExecuteReader
                While DR.Read

                    Dim FIELD As String
                    FIELD = If(DR.IsDBNull(0), "", DR.GetString(0))

                    sw.Write(FIELD & "prm_titik_koma")
                    sw.Write("NEWLINE")

                End While
                DR.Close()
                Application.DoEvents()
            Next
            'SELESAI BUAT ISI TABEL DETIL

            sw.Write("NEWLINE")
        Catch ex As Exception
            ' A failure skips all remaining keys, and the file keeps whatever was already written.
            Dim iResult As DialogResult = MessageBox.Show("mssgebx_pesan_error_update" & ex.Message)
        End Try

        ConX.Close()
        ' Closing the writer flushes the buffered text to disk.
        sw.Close()
        sw.Dispose()

        Me.Cursor = Cursors.Default

        ' True is returned even after errors, so the result does not tell callers whether the
        ' export succeeded.
        Return True
    End Function


End Class
