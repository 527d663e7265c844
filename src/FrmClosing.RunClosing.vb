' Runs a stock closing for the selected period and location. Input is checked first, then the
' existing closing header for that period and closing type is deleted on its own connection. The
' code then retries PTransferData_all until it succeeds and, when the following period has no
' closing yet, seeds tb_closing_detail with opening stock from next year's saldo rows. After that
' it clears old detail rows for a matching header, retries Chk_Saldo_Awal until it returns True,
' and reloads DtPeriod from tb_masterheader. Values such as KodeLokasi, DbClosing, TablePrefix and
' DtPeriod are shared with code outside this method.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors


Partial Public Class FrmClosing
    Inherits System.Windows.Forms.Form


    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        ' OrElse means ActiveRow is read only when the combo text is non-empty. A Qty cell reading
        ' "Periode Kosong" marks a period without data, and both failures return before any
        ' database work.
        If CboPeriode.Text = "" OrElse CboPeriode.ActiveRow.Cells("Qty").Text.Trim = "Periode Kosong" Then
            If CboPeriode.Text = "" Then
                TTips.SetToolTip(CboPeriode, "Tolong isi nilai Stock Awal")
            Else
                TTips.SetToolTip(CboPeriode, "Periode belum memiliki data")
            End If
            CboPeriode.Focus()
            Exit Sub
        End If
        ' Only emptiness of the text box is checked; every query below filters on KodeLokasi, not
        ' on this text.
        If TBoxLokasi.Text = "" Then
            TTips.SetToolTip(TBoxLokasi, "Lokasi Tidak Boleh Kosong")
            TBoxLokasi.Focus()
            Exit Sub
        End If
        Label3.Visible = True
        Dim WELTEVIK As New WELTEVIK
        Dim MyTra As New WELTEVIKTra
        Dim Cmd As New MySqlCommand
        Dim cmd1 As New MySqlCommand
        Dim MySql As String
        Dim cn As New MySqlConnection

        ' This first connection serves only the header delete. Errors from opening it or from the
        ' delete are caught and discarded, so the run continues either way.
        cn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        MySql = ""

        Dim ReadPeriod As MySqlDataReader
        Dim tgl1, tgl2 As Date
        Dim tglawal, tglakhir As String
        Dim dtClosing As DataTable
        Dim MyCol, MyCol1 As DataColumn

        Try
            cn.Open()
            Try
                MySql = "DELETE FROM " & DbClosing & "." & TablePrefix & "closing_header WHERE Lokasi=@Lokasi AND Periode=@Periode AND Jenis_Closing=@Jenis"
                Dim CmdDelHeader As New MySqlCommand(MySql, cn)
                CmdDelHeader.Parameters.AddWithValue("@Lokasi", KodeLokasi)
                CmdDelHeader.Parameters.AddWithValue("@Periode", CboPeriode.ActiveRow.Cells("Periode").Value)
                CmdDelHeader.Parameters.AddWithValue("@Jenis", CboPeriode.ActiveRow.Cells("Kode").Value)
                CmdDelHeader.CommandTimeout = 9999
                Dim r As Integer = CmdDelHeader.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        Catch ex As Exception
        End Try
        cn.Close()

        ' Start and End are formatted as yyyy-MM-dd strings because Chk_Saldo_Awal receives them
        ' in that form later.
        tgl1 = CDate(CboPeriode.ActiveRow.Cells("Start").Value)
        tgl2 = CDate(CboPeriode.ActiveRow.Cells("End").Value)

        tglawal = tgl1.ToString("yyyy-MM-dd")
        tglakhir = tgl2.ToString("yyyy-MM-dd")

        strfilebackup = ""

        Label3.Text = "Mengambil Data Stock Awal"
        Label3.Refresh()
        Dim Imported As Boolean
        ' There is no retry limit, so if PTransferData_all keeps returning False the UI thread
        ' stays in this loop.
        Do
            Imported = PTransferData_all("tb_closing_detail")
        Loop Until Imported = True
        Label3.Text = "Closing"
        Label3.Refresh()

        PgrBar.Visible = True
        PgrBar.Value = 2
        PgrBar.Refresh()
        Me.Cursor = Cursors.WaitCursor

        ' Each table gets one unnamed string column; neither table is read again in this method.
        dtClosing = New DataTable
        Dim dtClosing1 As New DataTable
        MyCol = New DataColumn
        MyCol1 = New DataColumn

        MyCol.DataType = System.Type.GetType("System.String")
        dtClosing.Columns.Add(MyCol)

        MyCol1.DataType = System.Type.GetType("System.String")
        dtClosing1.Columns.Add(MyCol1)

        PgrBar.Value += 20
        PgrBar.Refresh()

        Label3.Text = "Get Saldo Awal dan Pembelian"
        cn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        MySql = ""

        Dim NoPeriode, NoJenis As Integer

        Try
            cn.Open()

            ' Disabling the button and pumping messages lets the label and progress bar repaint
            ' before the long queries run.
            BtnOk.Enabled = False
            Application.DoEvents()

            Dim NoRec As Integer
            Dim NewRec As Boolean
            Dim tanggal As DateTime = Now
            NewRec = False

            PgrBar.Value += 10
            PgrBar.Refresh()

            ' The lookup targets the period after the selected one, so Periode 5 queries Periode
            ' 6. A missing row or a NULL maximum leaves NoRec at 0, which triggers the
            ' opening-stock seed.
            MySql = "SELECT Max(NoClosing) AS MaxOfNoClosing FROM tb_closing_header WHERE Lokasi=@Lokasi AND Periode=@Periode"
            Dim CmdMax As New MySqlCommand(MySql, cn)
            CmdMax.Parameters.AddWithValue("@Lokasi", KodeLokasi)
            CmdMax.Parameters.AddWithValue("@Periode", CboPeriode.ActiveRow.Cells("Periode").Value + 1)
            ReadPeriod = CmdMax.ExecuteReader

            NoRec = 0
            Do While ReadPeriod.Read
                NoRec = IIf(IsDBNull(ReadPeriod("MaxOfNoClosing")) = True, 0, ReadPeriod("MaxOfNoClosing"))
            Loop
            ReadPeriod.Close()

            Dim tgl_akhir As Date
            Dim tgl_awal As Date

            If NoRec = 0 Then 'Saldo Awal
                MySql = ""

                Dim asli As String
                ' Twelve SELECTs, one per month of the year after Tahun, are joined by UNION ALL.
                ' For i = 1, asli is "2" and Strings.Right pads jumlah to TahunSaldo & "02".
                ' TglAkhir must then equal jumlah followed by DaysInMonth, which is 28 or 29.
                Dim TahunSaldo As String = CStr(CboPeriode.ActiveRow.Cells("Tahun").Value + 1)
                Dim jumlah As String
                For i As Integer = 0 To 11
                    asli = i + 1
                    jumlah = TahunSaldo & Strings.Right("00" & asli, 2)
                    If MySql = "" Then
                        MySql = "SELECT IDProduk, StockAwal FROM " & DbClosing & "." & TablePrefix & "saldo WHERE Lokasi=@Lokasi AND (Tahun, Bulan, Periode) = (" & TahunSaldo & ", " & asli & ", " & jumlah & ") AND TglAkhir='" & jumlah & DateTime.DaysInMonth(CInt(TahunSaldo), CInt(asli)) & "'"
                    Else
                        MySql = MySql & " UNION ALL SELECT IDProduk, StockAwal FROM " & DbClosing & "." & TablePrefix & "saldo WHERE Lokasi=@Lokasi AND (Tahun, Bulan, Periode) = (" & TahunSaldo & ", " & asli & ", " & jumlah & ") AND TglAkhir='" & jumlah & DateTime.DaysInMonth(CInt(TahunSaldo), CInt(asli)) & "'"
                    End If
                Next
                ' The loop always runs twelve times, so this test always passes. The single
                ' @Lokasi parameter is shared by every branch of the INSERT … SELECT.
                If MySql <> "" Then
                    MySql = "INSERT INTO tb_closing_detail (IDProduk, StockAwal) " & MySql & ";"
                    Dim CmdSaldo As New MySqlCommand(MySql, cn)
                    CmdSaldo.Parameters.AddWithValue("@Lokasi", KodeLokasi)
                    CmdSaldo.ExecuteNonQuery()
                End If
            End If

            ' Headers are scanned in reader order, stopping at the first row whose Periode and
            ' Jenis_Closing match the active row. NoPeriode and NoJenis hold the values of the
            ' last row read, so they match the selection only when NewRec is True.
            MySql = "SELECT Periode, Jenis_Closing, Jenis FROM tb_closing_header WHERE Lokasi=@Lokasi"
            Dim CmdHeader As New MySqlCommand(MySql, cn)
            CmdHeader.Parameters.AddWithValue("@Lokasi", KodeLokasi)
            ReadPeriod = CmdHeader.ExecuteReader
            Do While ReadPeriod.Read
                NoPeriode = IIf(IsDBNull(ReadPeriod("Periode")) = True, 0, ReadPeriod("Periode"))
                NoJenis = IIf(IsDBNull(ReadPeriod("Jenis_Closing")) = True, 0, ReadPeriod("Jenis_Closing"))
                Dim NamaJenis As String = IIf(IsDBNull(ReadPeriod("Jenis")) = True, "", ReadPeriod("Jenis"))
                If NewRec Then
                    Exit Do
                End If
                If NoPeriode = CboPeriode.ActiveRow.Cells("Periode").Value And NoJenis = CboPeriode.ActiveRow.Cells("Kode").Value Then
                    NewRec = True
                    Exit Do
                End If
            Loop
            ReadPeriod.Close()

            ' For a matching header, its detail rows are removed and tanggal takes AwalPeriode
            ' from the first matching masterheader row. Otherwise tanggal keeps the value of Now.
            If NewRec Then
                MySql = "DELETE FROM " & DbClosing & "." & TablePrefix & "closing_detail WHERE Lokasi=@Lokasi AND Periode=@Periode AND Jenis_Closing=@Jenis"
                Dim CmdDelDetail As New MySqlCommand(MySql, cn)
                CmdDelDetail.Parameters.AddWithValue("@Lokasi", KodeLokasi)
                CmdDelDetail.Parameters.AddWithValue("@Periode", NoPeriode)
                CmdDelDetail.Parameters.AddWithValue("@Jenis", NoJenis)
                CmdDelDetail.CommandTimeout = 9999
                CmdDelDetail.ExecuteNonQuery()

                MySql = "SELECT AwalPeriode FROM tb_masterheader WHERE Lokasi=@Lokasi AND IDHead=@Periode AND Jenis_Closing=@Jenis"
                Dim CmdAwal As New MySqlCommand(MySql, cn)
                CmdAwal.Parameters.AddWithValue("@Lokasi", KodeLokasi)
                CmdAwal.Parameters.AddWithValue("@Periode", NoPeriode)
                CmdAwal.Parameters.AddWithValue("@Jenis", NoJenis)
                ReadPeriod = CmdAwal.ExecuteReader
                Do While ReadPeriod.Read
                    tanggal = ReadPeriod("AwalPeriode")
                    Exit Do
                Loop
                ReadPeriod.Close()
            End If

            Application.DoEvents()
            Label3.Text = "Check Saldo Awal"
            ' The empty loop body re-invokes Chk_Saldo_Awal, with no limit, until it returns True.
            Do
            Loop Until Chk_Saldo_Awal(tglawal, tglakhir, tanggal) = True
            Label3.Text = "Insert Data Period"

            PgrBar.Value = 90
            PgrBar.Refresh()
            ' The code assumes DtPeriod's column order is Periode, Jenis_Closing, start, end,
            ' Jenis and label. Clearing it first keeps stale periods from surviving the reload.
            DtPeriod.Rows.Clear()

            MySql = "SELECT tb_masterheader.IDHead AS Periode, tb_masterheader.Jenis_Closing, tb_masterheader.Jenis, tb_masterheader.AwalPeriode, tb_masterheader.AkhirPeriode FROM tb_masterheader"
            MySql = MySql & " WHERE tb_masterheader.Lokasi=@Lokasi"

            Dim CmdPeriod As New MySqlCommand(MySql, cn)
            CmdPeriod.Parameters.AddWithValue("@Lokasi", KodeLokasi)
            ReadPeriod = CmdPeriod.ExecuteReader

            Do While ReadPeriod.Read
                Dim oRow As DataRow
                oRow = DtPeriod.NewRow
                oRow(0) = IIf(IsDBNull(ReadPeriod("Periode")) = True, 0, ReadPeriod("Periode"))
                oRow(1) = IIf(IsDBNull(ReadPeriod("Jenis_Closing")) = True, 0, ReadPeriod("Jenis_Closing"))
                tgl_awal = ReadPeriod("AwalPeriode")
                tgl_akhir = ReadPeriod("AkhirPeriode")
                oRow(2) = tgl_awal.Date
                oRow(3) = tgl_akhir.Date
                oRow(4) = IIf(IsDBNull(ReadPeriod("Jenis")) = True, "", ReadPeriod("Jenis"))
                ' Mid picks a 25-character slot from the padded text by Jenis_Closing: 1 gives
                ' "Bulanan", 2 starts at 26 and gives "Triwulanan", and 4 starts at 76. A value of
                ' 0 gives a start of -24, so Mid throws and the Catch below reports it.
                oRow(5) = oRow(4) & "'" & Mid("Bulanan                  Triwulanan               Semesteran               Tahunan                  ", ((oRow(1) - 1) * 25) + 1, 25) & "', " & tgl_awal.Date & ", " & tgl_akhir.Date & ""
                DtPeriod.Rows.Add(oRow)
            Loop
            ReadPeriod.Close()

            ' Clearing the combo text forces a new selection, which the check at the top requires
            ' before another run.
            CboPeriode.Text = ""
            Label3.Text = "Insert data Period"
        Catch ex As Exception

            ' Any failure after the second connection opens lands here, shows the message and
            ' re-enables the button. On success the button stays disabled.
            Dim intResp As DialogResult = MessageBox.Show("Kesalahan " & ex.Message)
            BtnOk.Enabled = True
        End Try
        ' Both the success path and the error path reach this point, so the connection, progress
        ' bar and cursor are always reset.
        cn.Close()

        PgrBar.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

End Class
