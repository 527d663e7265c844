' Lets the user enter a from/to range of outgoing-transaction codes, checks each code against
' barangkeluark, and then shows one of two reports in the CRptV viewer. The code boxes are filled
' by typing, or by right-click or F6 through FrmBrowse. Pressing Enter validates a code with
' InbrBkeluar before moving focus onward. BtnPreview checks the order of the range and, depending
' on RBtn1 or RBtn2, calls PKeluar or PSJ. Each of those queries MySQL, refills the V_Laporan
' table of its own dataset, and binds a report to it with a timestamped title. strpes, strcons and
' intfprint are only read within this class, and they decide the range error text, the Kondisi
' report parameter and whether printing is offered.
Imports MySql.Data.MySqlClient

Public Class FrmKeluarPrint
    ''' <summary>
    ''' Con supplies connections through F_con, using the shared server, user, password and database
    ''' settings; each query method opens and closes its own connection.
    ''' </summary>
    Dim Con As New WELTEVIK, CmI As New WELTEVIKTra
    ''' <summary>
    ''' strpes is the error text shown when the range is reversed, strcons goes to every report as
    ''' the Kondisi parameter, and intfprint equal to 1 turns on the viewer's print and export
    ''' buttons.
    ''' </summary>
    Public strpes, strcons As String, intfprint As Integer
    ''' <summary>
    ''' DSWH1 backs the PKeluar report and DSJual1 the PSJ report; each is filled through a table
    ''' named V_Laporan that is cleared before every refill.
    ''' </summary>
    Public DSWH1 As New DSWH
    Public DSJual1 As New DSJual
    ''' <summary>
    ''' Focus returns to the start code box each time the form is activated, so typing can resume
    ''' after switching child windows.
    ''' </summary>
    Private Sub FrmKeluarPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmKeluarPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Width follows the MDI parent but is capped: a parent of 915 pixels or more gives 910, a
        ' parent of 800 gives 800, and both branches use height 477.
        Dim MDIF As FrmMain = CType(Me.MdiParent, FrmMain)
        If MDIF.Width >= 915 Then
            Me.Size = New Size(910, 477)
        Else
            Me.Size = New Size(MDIF.Width, 477)
        End If
        TTips.SetToolTip(TBoxNo1, "Pencarian Kode dengan Klik kanan di BOX") 'Inisialisasi Tooltip
        TTips.SetToolTip(TBoxNo2, "Pencarian Kode dengan Klik kanan di BOX") 'Inisialisasi Tooltip
    End Sub

    ''' <summary>
    ''' Toggles the filter box between expanded (height 77, label ^) and collapsed (height 54, label
    ''' v); any height other than 77 leads to the expanded state.
    ''' </summary>
    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        If UltraGroupBox1.Height = 77 Then
            UltraGroupBox1.Height = 54
            LblMin.Text = "v"
            CRptV.DockPadding.Top = 70
        Else
            LblMin.Text = "^"
            UltraGroupBox1.Height = 77
            CRptV.DockPadding.Top = 70
        End If
    End Sub

    ''' <summary>
    ''' Right-click opens FrmBrowse over idkeluark codes, seeded with the current text, and whatever
    ''' FBrw returns replaces the box contents.
    ''' </summary>
    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = MouseButtons.Right Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("idkeluark", TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        ' F6 is the keyboard route to the same browse as right-click.
        If e.KeyCode = Keys.F6 Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("idkeluark", TBoxNo1.Text)
        End If
        ' Enter on an empty box skips validation and just moves on; an empty box on either side
        ' later makes PKeluar and PSJ drop the range filter.
        If e.KeyCode = Keys.Enter Then
            If Not TBoxNo1.Text.Trim = "" Then
                ' A code that is not found, or a lookup that hit an error, counts as unknown: the
                ' box is cleared and focus stays here.
                If InbrBkeluar(TBoxNo1.Text) = False Then
                    ErrProv.SetError(TBoxNo1, "Maaf Kode Transaksi Tidak Dikenal")
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    ' A valid start code is copied into the end box, so pressing Enter twice gives
                    ' a one-transaction range such as A to A.
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            TBoxNo2.Focus()
        End If
    End Sub

    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = MouseButtons.Right Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("idkeluark", TBoxNo2.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same browse and validation as the start box, except nothing is copied and Enter moves focus
    ''' to BtnPreview.
    ''' </summary>
    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F6 Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("idkeluark", TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If Not TBoxNo2.Text.Trim = "" Then
                If InbrBkeluar(TBoxNo2.Text) = False Then
                    ErrProv.SetError(TBoxNo2, "Maaf Kode Transaksi Tidak Dikenal")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                End If
                ErrProv.SetError(TBoxNo2, "")
            End If
            BtnPreview.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Counts barangkeluark rows with the given idkeluark and returns True when the count is above
    ''' zero. The value is read by the column name count(*), which is how the unaliased aggregate is
    ''' labelled. If opening or querying fails, an error box is shown, the count stays 0 and the
    ''' result is False.
    ''' </summary>
    Private Function InbrBkeluar(ByVal kdkeluar As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim conn As New MySqlConnection
        Dim st As String
        Dim nrec As Integer = 0
        Dim inbr As Boolean = False
        st = "Select count(*) from barangkeluark where barangkeluark.idkeluark=@kdkeluar"
        conn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            conn.Open()
            Dim cmd As New MySqlCommand(st, conn)
            cmd.Parameters.AddWithValue("@kdkeluar", kdkeluar)
            Dim rdr As MySqlDataReader = cmd.ExecuteReader()
            While rdr.Read
                nrec = IIf(IsDBNull(rdr("count(*)")), 0, rdr("count(*)"))
            End While
            rdr.Close()
        Catch ex As Exception
            MessageBox.Show("Error : Inbarangkeluark " & ex.Message)
        End Try
        ' Closed outside the Try so it runs both after success and after a caught error.
        conn.Close()
        If nrec > 0 Then
            inbr = True
        End If
        Me.Cursor = Cursors.Default
        Return inbr
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Codes are compared as text. With start B002 and end B001 the end sorts first and preview
        ' is refused. With both boxes empty the test is false and the unfiltered report runs,
        ' while an empty end with a filled start sorts first and is refused.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If
        ' The two checks are independent; with neither radio button checked nothing is shown.
        If RBtn1.Checked = True Then
            PKeluar()
        End If
        If RBtn2.Checked = True Then
            PSJ()
        End If
    End Sub


    ''' <summary>
    ''' Builds the outgoing-goods report. Each barangkeluark line is joined to its item, its header,
    ''' the barangmasuk record it draws on with that record's supplier, and its unit name. With
    ''' either box empty all lines are listed unsorted; otherwise only headers whose idkeluar lies
    ''' between the two codes are kept, sorted by tanggalm.
    ''' </summary>
    Public Sub PKeluar()
        Dim conn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim st As String = ""
        conn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            conn.Open()
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                st = "Select barangmasuk.idbarangm,tanggalm,namasup,idkeluark,barang.idbarang,namabarang,hargasatuank,jumlahk,barangkeluark.ketk,hargabel,hargala,kodei,namasi,'' as keteranganp  " & _
                "FROM barangkeluark,barang,barangkeluar,barangmasuk,supplier,satuanitem where barangkeluark.idkeluark=barangkeluar.idkeluar and barangkeluark.idbarang=barang.idbarang and barangkeluark.idbarangm=barangmasuk.idbarangm and barangmasuk.idsup=supplier.idsup and barang.idsatuani=satuanitem.idsatuani"
            Else
                st = "Select barangmasuk.idbarangm,tanggalm,namasup,idkeluark,barang.idbarang,namabarang,hargasatuank,jumlahk,barangkeluark.ketk,hargabel,hargala,kodei,namasi,'' as keteranganp  " & _
                "FROM barangkeluark,barang,barangkeluar,barangmasuk,supplier,satuanitem where barangkeluark.idkeluark=barangkeluar.idkeluar and barangkeluark.idbarang=barang.idbarang and barangkeluark.idbarangm=barangmasuk.idbarangm and barangmasuk.idsup=supplier.idsup and barang.idsatuani=satuanitem.idsatuani and barangkeluar.idkeluar between @no1 and @no2"
                st = st + " order by tanggalm asc"
            End If
            Dim cmd As New MySqlCommand(st, conn)
            ' Both parameters are added in either case; the unfiltered query simply has no
            ' placeholders for them.
            cmd.Parameters.AddWithValue("@no1", TBoxNo1.Text)
            cmd.Parameters.AddWithValue("@no2", TBoxNo2.Text)
            Dim rdr As MySqlDataReader = cmd.ExecuteReader()
            ' Clearing first keeps a second preview from appending to the rows of the first.
            DSWH1.Tables("V_Laporan").Clear()
            While rdr.Read
                Dim row As DataRow = DSWH1.Tables("V_Laporan").NewRow()
                ' Text columns map DBNull to an empty string before the row is added.
                row("kdbeli") = IIf(IsDBNull(rdr("idkeluark")) = True, "", rdr("idkeluark"))
                row("kdbarang") = rdr("idbarang")
                row("namabarang") = IIf(IsDBNull(rdr("namabarang")) = True, "", rdr("namabarang"))
                row("Ket") = IIf(IsDBNull(rdr("ketk")) = True, "", rdr("ketk"))
                row("keter") = IIf(IsDBNull(rdr("keteranganp")) = True, "", rdr("keteranganp"))
                row("Pemb") = IIf(IsDBNull(rdr("hargabel")) = True, "", rdr("hargabel"))
                row("satuan") = IIf(IsDBNull(rdr("namasi")) = True, "", rdr("namasi"))
                ' Price and quantity fall back to 0 so that hj and jml receive numbers,
                ' while the other columns fall back to "".
                row("hj") = IIf(IsDBNull(rdr("hargala")), 0, rdr("hargala"))
                row("sup") = IIf(IsDBNull(rdr("namasup")) = True, "", rdr("namasup"))
                row("kdpemb") = IIf(IsDBNull(rdr("idbarangm")) = True, "", rdr("idbarangm"))
                row("tgl") = IIf(IsDBNull(rdr("ketk")) = True, "", rdr("ketk"))
                row("jml") = IIf(IsDBNull(rdr("jumlahk")), 0, rdr("jumlahk"))
                row("harga") = IIf(IsDBNull(rdr("hargasatuank")) = True, "", rdr("hargasatuank"))
                DSWH1.Tables("V_Laporan").Rows.Add(row)
            End While
            rdr.Close()
        Catch ex As Exception
            MessageBox.Show("Error : Barangkeluark " & ex.Message)
        End Try
        conn.Close()
        ' This setup also runs after a caught error. The report then shows V_Laporan as it stands:
        ' emptied if the failure came while reading, still holding the previous rows if it came
        ' before the Clear.
        Dim RptLaporan As New RptFrmKeluarPrint
        ' Title text. Month and day are padded to two digits (month 3 becomes "03"), and so are hours,
        ' minutes and seconds, so 9:05:07 becomes "090507".
        Dim Fstring As String = "Rpt.BarangKeluar/" + Ps_comID.ToUpper.Trim + "/" & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & "/" & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)
        RptLaporan.SetDataSource(DSWH1)
        ' Judul carries the timestamped title; Ps_comID " abc " at 14:05:07 yields
        ' Rpt.BarangKeluar/ABC/ followed by the year-month-day digits and /140507.
        RptLaporan.SetParameterValue("Judul", Fstring)
        RptLaporan.SetParameterValue("Kondisi", strcons)
        CRptV.Visible = True
        SetReportSource(CRptV, RptLaporan)
        ' Only intfprint = 1 allows printing and exporting; 0 or any other value hides both
        ' buttons.
        If intfprint = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds the delivery-note report from the same outgoing lines. They are joined to barangtrans
    ''' and supirkirim instead of barangmasuk and supplier, and bound to DSJual1. The range rules
    ''' match PKeluar, with sorting by tanggalt when a range is given.
    ''' </summary>
    Public Sub PSJ()
        Dim conn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim st As String = ""
        conn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            conn.Open()
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                st = "Select barangtrans.idbarangt,tanggalt,idsupir,idbarangk,barang.idbarang,namabarang,hargasatuank,jumlahk,barangkeluark.ketk,hargabel,hargala,kodei,namasi,'' as keteranganp " & _
                "FROM barangkeluark,barang,barangkeluar,barangtrans,supirkirim,satuanitem where barangtrans.idsupirkirim=supirkirim.idsupirkirim and barangkeluark.idkeluark=barangkeluar.idkeluar and barangkeluark.idbarang=barang.idbarang and barangkeluark.idbarangt=barangtrans.idbarangt and barang.idsatuani=satuanitem.idsatuani"
            Else
                st = "Select barangtrans.idbarangt,tanggalt,idsupir,idbarangk,barang.idbarang,namabarang,hargasatuank,jumlahk,barangkeluark.ketk,hargabel,hargala,kodei,namasi,'' as keteranganp " & _
                "FROM barangkeluark,barang,barangkeluar,barangtrans,supirkirim,satuanitem where barangtrans.idsupirkirim=supirkirim.idsupirkirim and barangkeluark.idkeluark=barangkeluar.idkeluar and barangkeluark.idbarang=barang.idbarang and barangkeluark.idbarangt=barangtrans.idbarangt and barang.idsatuani=satuanitem.idsatuani and barangkeluar.idkeluar between @no1 and @no2"
                st = st + " order by tanggalt asc"
            End If
            Dim cmd As New MySqlCommand(st, conn)
            cmd.Parameters.AddWithValue("@no1", TBoxNo1.Text)
            cmd.Parameters.AddWithValue("@no2", TBoxNo2.Text)
            Dim rdr As MySqlDataReader = cmd.ExecuteReader()
            DSJual1.Tables("V_Laporan").Clear()
            While rdr.Read
                Dim row As DataRow = DSJual1.Tables("V_Laporan").NewRow()
                row("kdbeli") = IIf(IsDBNull(rdr("idbarangk")) = True, "", rdr("idbarangk"))
                row("kdbarang") = rdr("idbarang")
                ' namabarang is left empty in this report even though the query returns it.
                row("namabarang") = ""
                row("Ket") = IIf(IsDBNull(rdr("ketk")) = True, "", rdr("ketk"))
                Dim keterangan, pemb, satuan As String
                keterangan = IIf(IsDBNull(rdr("keteranganp")) = True, "", rdr("keteranganp"))
                pemb = IIf(IsDBNull(rdr("hargabel")) = True, "", rdr("hargabel"))
                satuan = IIf(IsDBNull(rdr("kodei")) = True, "", rdr("kodei"))
                Dim supir, nopol, hp As String
                supir = IIf(IsDBNull(rdr("idsupir")) = True, "", rdr("idsupir"))
                nopol = IIf(IsDBNull(rdr("idbarangt")) = True, "", rdr("idbarangt"))
                hp = IIf(IsDBNull(rdr("tanggalt")) = True, "", rdr("tanggalt"))
                ' pemb joins three values with slashes: idbarangt T01, a null tanggalt and idsupir
                ' S05 give "T01 /  / S05".
                row("pemb") = nopol & " / " & hp & " / " & supir
                row("satuan") = IIf(IsDBNull(rdr("namasi")) = True, "", rdr("namasi"))
                row("hj") = IIf(IsDBNull(rdr("hargala")), 0, rdr("hargala"))
                row("s1") = ""
                row("kdpemb") = IIf(IsDBNull(rdr("idbarangk")) = True, "", rdr("idbarangk"))
                row("tgl") = IIf(IsDBNull(rdr("ketk")) = True, "", rdr("ketk"))
                row("jml") = IIf(IsDBNull(rdr("jumlahk")), 0, rdr("jumlahk"))
                row("harga") = IIf(IsDBNull(rdr("hargasatuank")) = True, "", rdr("hargasatuank"))
                ' si takes kodei, falling back to the number 0 rather than an empty string.
                row("si") = IIf(IsDBNull(rdr("kodei")), 0, rdr("kodei"))
                DSJual1.Tables("V_Laporan").Rows.Add(row)
            End While
            rdr.Close()
        Catch ex As Exception
            MessageBox.Show("Error : Barangkeluark " & ex.Message)
        End Try
        conn.Close()
        Dim RptLaporan As New RptFrmSJGudangPrint
        ' The title is built exactly as in PKeluar, so both reports share the Rpt.BarangKeluar
        ' prefix.
        Dim Fstring As String = "Rpt.BarangKeluar/" + Ps_comID.ToUpper.Trim + "/" & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & "/" & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)
        RptLaporan.SetDataSource(DSJual1)
        RptLaporan.SetParameterValue("Judul", Fstring)
        RptLaporan.SetParameterValue("Kondisi", strcons)
        CRptV.Visible = True
        SetReportSource(CRptV, RptLaporan)
        ' Print and export follow intfprint here too, so 1 shows both buttons and any other value
        ' hides them.
        If intfprint = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub
End Class
