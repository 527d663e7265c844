' Loads branch records, and the address records for one key, from MySQL into the form's
' DataTables. Each method first sets the Add and Save toolbar buttons from FungsiPrimer flags. It
' then gets a connection from F_con and SQL text from KonfigurasiMulti. Each reader row is copied
' into a new DataRow, with nulls replaced. Exceptions are caught and shown in a message box rather
' than passed to the caller, and the connection is closed afterwards. Ptampil fills DTBra and then
' shades GridStore rows; PtampilAddr fills DtAddr for a given key.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmCab
    Inherits Form

    Dim Fungsiku As New WELTEVIK
    Dim Con As MySqlConnection
    Dim StrSql As String
    Dim Sqlcom As MySqlCommand

    Public Sub Ptampil()
        TBarMgr.Tools(FungsiPrimer.NameTools.ToolAdd).SharedProps.Enabled = FungsiPrimer.BtnAdd
        TBarMgr.Tools(FungsiPrimer.NameTools.ToolSave).SharedProps.Enabled = FungsiPrimer.BtnSave
        ' The wait cursor is restored only at the end, after the grid shading; the catch does not
        ' rethrow, so that point is reached after a failed query.
        Me.Cursor = Cursors.WaitCursor
        Con = Fungsiku.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        StrSql = FungsiPrimer.KonfigurasiMulti("T016")
        ' hitung numbers only the rows kept, so row numbers have no gaps when rows are skipped;
        ' Row counts grid rows for the striping loop.
        Dim hitung As Integer = 0
        Dim Row As Integer = 0
        DTBra.Rows.Clear()
        Dim RSet As MySqlDataReader
        Dim kdu6, kdu7, kdu8, kdu9, Nm1, Nm2, Nm3, Nm4, Nm5, Nm6, Nm7, Nm8, Keterangan As String
        Dim DTMulai, DTSelesai As Date
        Try
            Con.Open()
            Sqlcom = New MySqlCommand(StrSql, Con)
            RSet = Sqlcom.ExecuteReader
            Do While RSet.Read
                ' Reader ordinals do not map in order to DataRow indexes. For example, reader 14
                ' goes to index 10, reader 9 to index 14, reader 10 to index 6 and reader 19 to
                ' index 15.
                kdu6 = IIf(IsDBNull(RSet(1)), "", RSet(1))
                kdu7 = IIf(IsDBNull(RSet(2)), "", RSet(2))
                kdu8 = IIf(IsDBNull(RSet(3)), "", RSet(3))
                kdu9 = IIf(IsDBNull(RSet(4)), "", RSet(4))
                Nm1 = IIf(IsDBNull(RSet(5)), "", RSet(5))
                ' A null date becomes today's date instead of an empty cell.
                DTMulai = IIf(IsDBNull(RSet(10)), Now.Date, RSet(10))
                Nm2 = IIf(IsDBNull(RSet(6)), "", RSet(6))
                Nm3 = IIf(IsDBNull(RSet(7)), "", RSet(7))
                Nm4 = IIf(IsDBNull(RSet(8)), "", RSet(8))
                Nm5 = IIf(IsDBNull(RSet(14)), "", RSet(14))
                Nm6 = IIf(IsDBNull(RSet(11)), "", RSet(11))
                Nm7 = IIf(IsDBNull(RSet(12)), "", RSet(12))
                Nm8 = IIf(IsDBNull(RSet(13)), "", RSet(13))
                Keterangan = IIf(IsDBNull(RSet(9)), "", RSet(9))
                DTSelesai = IIf(IsDBNull(RSet(19)), Now.Date, RSet(19))

                ' Rows whose column 1 is blank or whitespace are dropped. For example, reader
                ' codes "A", " ", "B" give DTBra rows numbered 1 and 2.
                If kdu6.Trim <> "" Then
                    hitung = hitung + 1

                    Dim Row1 As DataRow = DTBra.NewRow
                    Row1(0) = hitung
                    Row1(1) = kdu6
                    Row1(2) = kdu7
                    Row1(3) = kdu8
                    Row1(4) = kdu9
                    Row1(5) = Nm1
                    Row1(6) = DTMulai
                    Row1(7) = Nm2
                    Row1(8) = Nm3
                    Row1(9) = Nm4
                    Row1(10) = Nm5
                    Row1(11) = Nm6
                    Row1(12) = Nm7
                    Row1(13) = Nm8
                    Row1(14) = Keterangan
                    Row1(15) = DTSelesai
                    DTBra.Rows.Add(Row1)
                End If

            Loop

            RSet.Close()

        Catch ex As Exception
            Dim DR As System.Windows.Forms.DialogResult = _
              MessageBox.Show("Data tidak ditemukan cek koneksi jika ada data tapi tidak tampil lapor ke programmer. Pesan Kesalahan :" & ex.Message.ToString)
        End Try
        Con.Close()

        ' Row is incremented before the test, so the first grid row (Row = 1) keeps its default
        ' look. The 2nd, 4th and later even rows get a white-to-thistle diagonal gradient.
        For Each GridRow As UltraGridRow In GridStore.Rows
            Row += 1
            If Row Mod 2 = 0 Then
                GridRow.CellAppearance.BackColor = Color.White
                GridRow.CellAppearance.BackColor2 = Color.Thistle
                GridRow.CellAppearance.BackGradientStyle = GradientStyle.ForwardDiagonal
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PtampilAddr(ByVal strkey As String)
        Dim Mycon As New MySqlConnection
        Mycon = Fungsiku.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        TBarMgr.Tools(FungsiPrimer.NameTools.ToolAdd).SharedProps.Enabled = FungsiPrimer.BtnAdd
        TBarMgr.Tools(FungsiPrimer.NameTools.ToolSave).SharedProps.Enabled = FungsiPrimer.BtnSave
        ' The code text box follows the same flag that enables the Add button.
        TBoxKode.Enabled = FungsiPrimer.BtnAdd
        Try
            Mycon.Open()
            ' The key is escaped and a closing quote is appended, so the configured text must end
            ' with an opening quote. A Nothing key is treated as "".
            Dim Sql As String = FungsiPrimer.KonfigurasiMulti("M16") & MySqlHelper.EscapeString(If(strkey, "")) & "'"
            Dim Rset As MySqlDataReader = New MySqlCommand(Sql, Mycon).ExecuteReader
            ' The table is cleared only after the reader has opened, so if the connection or query
            ' fails, the previous rows stay in DtAddr.
            DtAddr.Rows.Clear()
            Dim hitung As Integer = 0
            Do While Rset.Read
                hitung = hitung + 1
                Dim RowAddr As DataRow = DtAddr.NewRow
                RowAddr(0) = hitung
                RowAddr(1) = IIf(IsDBNull(Rset(1)), "", Rset(1))
                RowAddr(2) = IIf(IsDBNull(Rset(2)), "", Rset(2))
                RowAddr(3) = IIf(IsDBNull(Rset(3)), "", Rset(3))
                RowAddr(4) = IIf(IsDBNull(Rset(4)), "", Rset(4))
                RowAddr(5) = IIf(IsDBNull(Rset(5)), "", Rset(5))
                RowAddr(6) = IIf(IsDBNull(Rset(6)), "", Rset(6))
                RowAddr(7) = IIf(IsDBNull(Rset(7)), "", Rset(7))
                RowAddr(8) = IIf(IsDBNull(Rset(8)), "", Rset(8))
                ' Column 9 defaults to 0 when null, while the other columns default to "".
                RowAddr(9) = IIf(IsDBNull(Rset(9)), 0, Rset(9))
                DtAddr.Rows.Add(RowAddr)
            Loop
            Rset.Close()
        Catch ex As Exception
            Dim DR As System.Windows.Forms.DialogResult = _
           MessageBox.Show("Koneksi Gagal Pesan Kesalahannya :" & ex.Message)
        End Try
        Mycon.Close()
    End Sub
End Class
