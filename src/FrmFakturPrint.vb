''' <summary>
''' Builds a printable report for a range of tx_jual records numbered by tx_data. The user picks a
''' first and a last number, each checked in cek_no when Enter is pressed, and the preview button
''' runs faktur. faktur fills DSJual1's Tbl_Print1 in two passes over one connection: first one row
''' per number, then one row per matching detail line, so the second pass depends on the rows the
''' first left behind. The table is then bound to the report shown in CRptV. KonvertInd spells out
''' the nu_hari value in Indonesian words by splitting it into three-digit groups, each handled by
''' RatusanInd.
''' </summary>
Public Class FrmFakturPrint
#Region "Deklarasi"
    ''' <summary>
    ''' Supplies the MySqlConnection opened in cek_no and faktur.
    ''' </summary>
    Dim subkpg As New WELTEVIK
    ''' <summary>
    ''' Supplies the form codes read in faktur through F_formcode.
    ''' </summary>
    Dim subkpgtr As New WELTEVIKTra

    ''' <summary>
    ''' strpes is the tooltip of both number boxes and the error shown when the range is reversed;
    ''' strcons becomes the report's strskl parameter.
    ''' </summary>
    Public strpes, strcons, strkota As String
    ''' <summary>
    ''' Read at the end of faktur: 0 shows the viewer's print and export buttons, and any other
    ''' value hides them.
    ''' </summary>
    Public intfprint As Integer
    ''' <summary>
    ''' Holds Tbl_Print1, which faktur clears, fills and binds as the report's data source.
    ''' </summary>
    Public DSJual1 As New DSJual
    ' The invoice table the number check reads (its alias is the number column), the form codes
    ' of the city and the kind, and the error message heads.
    Dim tb As String = "tx_jual ", kd1 As String = "Kota", cktj As String = "Faktur"
    Dim er_re As String = "Error : ", err_load As String = "Gagal memuat data : "
#End Region

#Region "Form Event"
    ''' <summary>
    ''' Puts the cursor back in the first number box each time the form becomes active.
    ''' </summary>
    Private Sub FrmFakturPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    ''' <summary>
    ''' Expects the form to be an MDI child of FrmMain, since the parent's width is read through
    ''' that cast. A parent 1024 or more wide gives a fixed 1020 by 757 size; a narrower one gives
    ''' its own width by 752.
    ''' </summary>
    Private Sub FrmFakturPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With CType(Me.MdiParent, FrmMain)
            Dim lebar = .Width
            If lebar >= 1024 Then Me.Size = New System.Drawing.Size(1020, 757) Else Me.Size = New System.Drawing.Size(lebar, 752)
        End With

        TTips.SetToolTip(TBoxNo1, strpes)
        TTips.SetToolTip(TBoxNo2, strpes)
    End Sub

    ''' <summary>
    ''' Toggles the filter box between collapsed (30 high, viewer padding 20) and expanded (130
    ''' high, viewer padding 130). It checks for exactly 30, so any other height counts as expanded
    ''' and is collapsed.
    ''' </summary>
    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        If UltraGroupBox1.Height = 30 Then
            UltraGroupBox1.Height = 130
            LblMin.Text = "<>"
            CRptV.DockPadding.Top = 130
        Else
            LblMin.Text = "><"
            UltraGroupBox1.Height = 30
            CRptV.DockPadding.Top = 20
        End If
    End Sub
#End Region

#Region "TextBox Mouse Click and Key Up"
    ''' <summary>
    ''' A left click opens the browse list for tx_data, and the returned text replaces the box
    ''' content.
    ''' </summary>
    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TBoxNo1.Text = FrmBrowse.FBrw("tx_data", TBoxNo1.Text)
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the same browse list. On Enter, a filled number must exist in tx_jual; an empty box
    ''' just moves focus on, leaving an open start for faktur's LIKE branch.
    ''' </summary>
    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo1.Text = FrmBrowse.FBrw("tx_data", TBoxNo1.Text)
        End If

        If e.KeyCode = Keys.Enter Then
            If TBoxNo1.Text.Trim <> "" Then
                If Not cek_no(TBoxNo1.Text) Then
                    ErrProv.SetError(TBoxNo1, "Nomor Tidak Terdaftar!")
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                Else
                    ' Copying the valid first number into the second box gives a range of one
                    ' record unless the user changes it.
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If

            TBoxNo2.Focus()
        End If
    End Sub

    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TBoxNo2.Text = FrmBrowse.FBrw("tx_data", TBoxNo2.Text)
        End If
    End Sub

    ''' <summary>
    ''' Works like the first box, but a valid or empty number moves focus to the preview button and
    ''' nothing is copied.
    ''' </summary>
    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo2.Text = FrmBrowse.FBrw("tx_data", TBoxNo2.Text)
        End If

        If e.KeyCode = Keys.Enter Then
            If TBoxNo2.Text.Trim <> "" Then
                If Not cek_no(TBoxNo2.Text) Then
                    ErrProv.SetError(TBoxNo2, "Nomor Tidak Terdaftar!")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                End If
            End If
            BtnPreview.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Counts the tx_jual rows whose tx_data equals the trimmed number and returns True only for a
    ''' count above zero.
    ''' </summary>
    Private Function cek_no(ByVal nomor As String) As Boolean
        Dim mysqlconn As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection
        Dim ssql As String
        Dim jml As Integer = 0
        Dim bolCek As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        ssql = ""
        mysqlconn = subkpg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ssql = "SELECT Count(tx_data) as jml FROM " & tb & "tx_data WHERE tx_data=@nomor"

        Try
            mysqlconn.Open()
            Dim myCmd As New MySql.Data.MySqlClient.MySqlCommand(ssql, mysqlconn)
            myCmd.Parameters.AddWithValue("@nomor", nomor.Trim)
            Dim myData3 As MySql.Data.MySqlClient.MySqlDataReader
            myData3 = myCmd.ExecuteReader
            While myData3.Read
                jml = IIf(IsDBNull(myData3("jml")), 0, myData3("jml"))
            End While
            myData3.Close()
        Catch myerror As Exception
            ' On any failure the message is shown and jml stays 0, so the number is also reported
            ' as not registered.
            MessageBox.Show(er_re & myerror.Message)
        End Try
        mysqlconn.Close()
        If jml > 0 Then bolCek = True
        Me.Cursor = Cursors.Default
        Return bolCek
    End Function
#End Region

#Region "Button"
    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The range check compares text, not numbers: "B10" counts as below "B9" because '1' sorts
    ''' before '9', so that range is rejected. An empty second box with a filled first box is also
    ''' rejected.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        Else
            faktur()
        End If
        ' faktur sets the wait cursor and never resets it, so it is restored here.
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Sub Faktur"
    Public Sub faktur()
        Dim mysqlconn As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection
        Dim ssql, sskota As String
        Dim ClssRptSup As RptFrmFakturPrint
        Dim tSJ As String
        Me.Cursor = Cursors.WaitCursor
        mysqlconn = subkpg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ssql = ""
        ' The city form code becomes the report's sskota parameter.
        sskota = subkpgtr.F_formcode(kd1)
        ClssRptSup = New RptFrmFakturPrint
        Const strskl As String = "Laporan Faktur"
        Dim tNamaLap As String
        Dim intrec As Integer

        Dim ckt As String
        ckt = subkpgtr.F_formcode(cktj)
        Dim ItGuTot As Integer
        Dim strketrb, stridget As String
        Dim strno1 As String

        ErrProv.SetError(TBoxNo1, "")
        ErrProv.SetError(TBoxNo2, "")

        ' The table is cleared so repeated previews do not pile up rows.
        Me.DSJual1.Tables("Tbl_Print1").Clear()

        Try
            mysqlconn.Open()

            ' If either box is empty, the first box's text is matched anywhere in tx_data and the
            ' second box caps the range. Otherwise an inclusive BETWEEN is used.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                ssql = "select tx_data, tx_tanggal, id, nu_hari, nu_up, nu_diskon_plus, nu_ppn, nu_diskon_min," & _
            "nu_up_hari, nu_jmh, ms_customer.nm_customer, ms_karyawan.nm_karyawan, " & _
            "ms_jasa_kirim.nm_jsk_1, ms_jasa_kirim.nm_jsk_2 " & _
            "from tx_jual inner join ms_customer on tx_jual.kd_cs = ms_customer.kd_customer " & _
            "inner join ms_karyawan on tx_jual.kd_ks = ms_karyawan.kd_karyawan " & _
            "inner join ms_jasa_kirim on tx_jual.kd_jsk = ms_jasa_kirim.kd_jsk where tx_data LIKE @no1 and (tx_data<=@no2) order by tx_data asc"
                ' Wrapping in % makes an empty first box match every number up to the second box.
                strno1 = "%" & Me.TBoxNo1.Text.Trim & "%"
            Else
                ssql = "select tx_data, tx_tanggal, id, nu_hari, nu_up, nu_diskon_plus, nu_ppn, nu_diskon_min," & _
"nu_up_hari, nu_jmh, ms_customer.nm_customer, ms_karyawan.nm_karyawan, " & _
"ms_jasa_kirim.nm_jsk_1, ms_jasa_kirim.nm_jsk_2 " & _
"from tx_jual inner join ms_customer on tx_jual.kd_cs = ms_customer.kd_customer " & _
"inner join ms_karyawan on tx_jual.kd_ks = ms_karyawan.kd_karyawan " & _
"inner join ms_jasa_kirim on tx_jual.kd_jsk = ms_jasa_kirim.kd_jsk where (tx_data between @no1 and @no2)"
                strno1 = Me.TBoxNo1.Text.Trim
            End If

            Dim myCmd As New MySql.Data.MySqlClient.MySqlCommand(ssql, mysqlconn)
            myCmd.Parameters.AddWithValue("@no1", strno1)
            myCmd.Parameters.AddWithValue("@no2", Me.TBoxNo2.Text.Trim)
            Dim myData2 As MySql.Data.MySqlClient.MySqlDataReader
            myData2 = myCmd.ExecuteReader

            Dim ttgw As Date
            Dim typ, trp, trk, stridws As String
            Dim trp1 As Long = 0
            Dim trp2 As Long = 0
            Dim ldgdd As String = ""

            ' Each row read becomes one invoice row. NULL text columns become "" and NULL numbers
            ' become 0.
            While myData2.Read
                Dim dr As DataRow = Me.DSJual1.Tables("Tbl_Print1").NewRow

                dr("npsnd") = IIf(IsDBNull(myData2("tx_data")) = True, "", myData2("tx_data"))
                ttgw = myData2("tx_tanggal")
                dr("tggl") = ttgw
                dr("ckp") = IIf(IsDBNull(myData2("nm_customer")) = True, "", myData2("nm_customer"))
                dr("almt") = IIf(IsDBNull(myData2("id")) = True, "", myData2("id"))
                trp1 = IIf(IsDBNull(myData2("nu_hari")) = True, 0, myData2("nu_hari"))
                ' KonvertInd runs only when nu_hari differs from the previous row. For values 30,
                ' 30, 45 it runs for 30 and 45 only. Because trp2 starts at 0, a leading 0 leaves
                ' singkatan as "".
                If (trp1 <> trp2) Then
                    trp2 = trp1
                    ldgdd = KonvertInd(trp2)
                End If
                dr("singkatan") = ldgdd
                dr("ket") = trp2

                strketrb = IIf(IsDBNull(myData2("nu_up")) = True, "", myData2("nu_up"))
                stridget = IIf(IsDBNull(myData2("nu_diskon_plus")) = True, "", myData2("nu_diskon_plus"))

                typ = IIf(IsDBNull(myData2("nu_diskon_min")) = True, "", myData2("nu_diskon_min"))
                trp = IIf(IsDBNull(myData2("nu_up_hari")) = True, "", myData2("nu_up_hari"))
                trk = IIf(IsDBNull(myData2("nm_jsk_1")) = True, "", myData2("nm_jsk_1"))
                stridws = IIf(IsDBNull(myData2("nm_jsk_2")) = True, "", myData2("nm_jsk_2"))

                ' Joins three values with commas, NULLs as empty: 5, NULL and 2 give "5,,2".
                dr("kelurahann") = stridget & "," & typ & "," & trp
                dr("permintaan") = IIf(IsDBNull(myData2("nm_karyawan")) = True, "", myData2("nm_karyawan"))
                dr("hal") = IIf(IsDBNull(myData2("id")) = True, "", myData2("id"))

                ' If evaluates only the chosen arm, so GetDecimal runs only for a column that is
                ' not NULL, and a NULL column gives 0.
                dr("pokok") = If(IsDBNull(myData2("nu_ppn")), 0D, myData2.GetDecimal("nu_ppn"))
                dr("total") = IIf(IsDBNull(myData2("nm_jsk_1")) = True, "", myData2("nm_jsk_1"))
                dr("grand_total") = If(IsDBNull(myData2("nu_jmh")), 0D, myData2.GetDecimal("nu_jmh"))
                dr("over_hrd") = IIf(IsDBNull(myData2("nm_jsk_2")) = True, "", myData2("nm_jsk_2"))
                dr("harga") = If(IsDBNull(myData2("nu_hari")), 0D, myData2.GetDecimal("nu_hari"))
                dr("diskon_ty") = If(IsDBNull(myData2("nu_up")), 0D, myData2.GetDecimal("nu_up"))

                dr("dh_harga") = If(IsDBNull(myData2("nu_up_hari")), 0D, myData2.GetDecimal("nu_up_hari"))
                dr("discons") = If(IsDBNull(myData2("nu_diskon_min")), 0D, myData2.GetDecimal("nu_diskon_min"))
                dr("ma_pokoun") = If(IsDBNull(myData2("nu_diskon_plus")), 0D, myData2.GetDecimal("nu_diskon_plus"))
                dr("diskon_p") = If(IsDBNull(myData2("nu_jmh")), 0D, myData2.GetDecimal("nu_jmh"))
                dr("naget") = IIf(IsDBNull(myData2("nu_jmh")) = True, 0, myData2("nu_jmh"))
                dr("diskon_totaly") = 0
                dr("diskon_pp") = 0
                dr("tunai") = IIf(IsDBNull(myData2("nu_ppn")) = True, 0, myData2("nu_ppn"))
                dr("ddh_naget") = 0
                dr("sekseks") = 0
                ' For singkatan "Tiga Puluh Rupiah", number "ABC12345" and ket 30, Mid takes
                ' characters 4 and 5, giving "Tiga Puluh Rupiah/12/30".
                dr("keterangan") = dr("singkatan") & "/" & Mid(dr("npsnd"), 4, 2) & "/" & dr("ket")
                ' nomor_inden is the key the duplicate check below filters on. Single quotes are
                ' doubled there, so a number O'1 becomes 'O''1' inside the filter expression.
                dr("nomor_inden") = IIf(IsDBNull(myData2("tx_data")) = True, "", myData2("tx_data"))
                dr("belum_bayar") = IIf(IsDBNull(myData2("nu_up_hari")) = True, 0, myData2("nu_up_hari"))

                ' This keeps one row per invoice number, compared as text.
                If Me.DSJual1.Tables("Tbl_Print1").Select("nomor_inden= '" & dr("nomor_inden").ToString.Trim.Replace("'", "''") & "'").Length = 0 Then
                    DSJual1.Tables("Tbl_Print1").Rows.Add(dr)
                End If
            End While
            ' The reader must be closed before the second query runs, because the connection
            ' allows only one open reader at a time.
            myData2.Close()

            ' The detail pass runs only if the first pass found at least one number.
            If Me.DSJual1.Tables("Tbl_Print1").Rows.Count > 0 Then
                If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                    ssql = "select tx_data, tx_tanggal,ms_tipe.nm_tipe,ms_panjang.nm_panjang, " & _
            " tx_jual.tx_catatan,tx_jual.nu_jmh,tx_jual.nu_ppn, id, nu_jmh, nu_hari, nu_ppn, nu_up, nu_up_hari, nu_diskon_min" & _
            ", nu_jmh, nu_diskon_plus, nu_diskon_min, nu_up, nu_up_hari, nu_up_hari, ms_jasa_kirim.nm_jsk_1, ms_jasa_kirim.nm_jsk_2, ms_customer.tx_alamat, nu_terima, ms_customer.nm_customer" & _
            ", ms_karyawan.nm_karyawan, ms_jasa_kirim.nm_jsk_1, ms_jasa_kirim.nm_jsk_2 " & _
            "from tx_jual inner join ms_barang on tx_jual.kd_brg = ms_barang.kd_brg " & _
            "inner join ms_merek on ms_barang.kd_merek = ms_merek.kd_merek " & _
            "inner join ms_jenis on ms_barang.kd_jenis = ms_jenis.kd_jenis " & _
                      "inner join ms_tipe on ms_barang.kd_tipe = ms_tipe.kd_tipe " & _
                     "inner join ms_panjang on ms_barang.kd_panjang = ms_panjang.kd_panjang " & _
            "inner join ms_customer on tx_jual.kd_cs = ms_customer.kd_customer " & _
            "inner join ms_karyawan on tx_jual.kd_ks = ms_karyawan.kd_karyawan " & _
            "inner join ms_jasa_kirim on tx_jual.kd_jsk = ms_jasa_kirim.kd_jsk where tx_data LIKE @no1 and (tx_data<=@no2) order by tx_data asc"
                Else
                    ssql = "select tx_data, tx_tanggal,ms_tipe.nm_tipe,ms_panjang.nm_panjang," & _
"tx_jual.tx_catatan,tx_jual.nu_jmh,tx_jual.nu_ppn,id, nu_jmh, nu_hari, nu_ppn, nu_up, nu_up_hari, nu_diskon_min" & _
", nu_jmh, nu_diskon_plus, nu_diskon_min, nu_up, nu_up_hari, nu_up_hari, ms_jasa_kirim.nm_jsk_1, ms_jasa_kirim.nm_jsk_2, ms_customer.tx_alamat, nu_terima, ms_customer.nm_customer" & _
", ms_karyawan.nm_karyawan, ms_jasa_kirim.nm_jsk_1, ms_jasa_kirim.nm_jsk_2 " & _
"from tx_jual inner join ms_barang on tx_jual.kd_brg = ms_barang.kd_brg " & _
"inner join ms_merek on ms_barang.kd_merek = ms_merek.kd_merek " & _
"inner join ms_jenis on ms_barang.kd_jenis = ms_jenis.kd_jenis " & _
                          "inner join ms_tipe on ms_barang.kd_tipe = ms_tipe.kd_tipe " & _
                     "inner join ms_panjang on ms_barang.kd_panjang = ms_panjang.kd_panjang " & _
"inner join ms_customer on tx_jual.kd_cs = ms_customer.kd_customer " & _
"inner join ms_karyawan on tx_jual.kd_ks = ms_karyawan.kd_karyawan " & _
"inner join ms_jasa_kirim on tx_jual.kd_jsk = ms_jasa_kirim.kd_jsk where (tx_data between @no1 and @no2) order by tx_data asc"
                End If

                ' The same parameter values are bound again, so the detail query's range matches
                ' the first pass.
                myCmd = New MySql.Data.MySqlClient.MySqlCommand(ssql, mysqlconn)
                myCmd.Parameters.AddWithValue("@no1", strno1)
                myCmd.Parameters.AddWithValue("@no2", Me.TBoxNo2.Text.Trim)
                myData2 = myCmd.ExecuteReader

                While myData2.Read
                    ' nu_up, nm_tipe and nm_panjang are read per detail line. nu_up and nm_panjang
                    ' are converted to Integer, so a value that does not convert throws and ends
                    ' the load at the Catch.
                    intrec = IIf(IsDBNull(myData2("nu_up")) = True, 0, myData2("nu_up"))

                    tNamaLap = IIf(IsDBNull(myData2("nm_tipe")) = True, "", myData2("nm_tipe"))

                    ItGuTot = IIf(IsDBNull(myData2("nm_panjang")) = True, 0, myData2("nm_panjang"))

                    ' The upper bound is fixed when the For starts, so rows added inside do not
                    ' extend this pass. Each detail row read adds one row, for the invoice row in
                    ' DSJual1.Tables(0) whose number is the line's own.
                    For i As Integer = 0 To DSJual1.Tables(0).Rows.Count - 1
                        If DSJual1.Tables(0).Rows(i).Item("nomor_inden").ToString.Trim <> myData2("tx_data").ToString.Trim Then Continue For

                        Dim dr1 As DataRow = Me.DSJual1.Tables("Tbl_Print1").NewRow
                        dr1("ckd_nota") = intrec
                        dr1("nomor_dm") = DSJual1.Tables(0).Rows(i).Item(1)
                        dr1("kd_lep") = tNamaLap
                        dr1("no_inden") = ItGuTot
                        dr1("jml_inden") = DSJual1.Tables(0).Rows(i).Item(5)
                        dr1("jml_inden_ok") = DSJual1.Tables(0).Rows(i).Item(6)
                        dr1("tx_catatan") = DSJual1.Tables(0).Rows(i).Item(7)
                        dr1("nu_jmh") = DSJual1.Tables(0).Rows(i).Item(8)
                        dr1("kd_lep_p") = DSJual1.Tables(0).Rows(i).Item(9)
                        dr1("nu_ppn") = DSJual1.Tables(0).Rows(i).Item(10)
                        dr1("nu_up") = DSJual1.Tables(0).Rows(i).Item(11)
                        dr1("keterangan") = DSJual1.Tables(0).Rows(i).Item(12)
                        dr1("kd_lepa") = DSJual1.Tables(0).Rows(i).Item(13)

                        DSJual1.Tables("Tbl_Print1").Rows.Add(dr1)
                    Next
                End While
                myData2.Close()
            End If
        Catch myerror As Exception
            ' Any exception in either pass stops further reading. The report is still bound below
            ' with the rows added so far.
            MessageBox.Show(err_load & myerror.Message)
        End Try
        ' Runs whether or not loading succeeded, so the connection is released in both cases.
        mysqlconn.Close()
        ' Hours, minutes and seconds are zero-padded, so 9:05:03 gives "090503". Month and day
        ' are padded to two digits.
        tSJ = strskl & " Periode " & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & " " & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)

        ' The whole data set is bound before the three parameters are set and the viewer gets the
        ' report.
        ClssRptSup.SetDataSource(Me.DSJual1)
        ClssRptSup.SetParameterValue("formnm", tSJ)
        ClssRptSup.SetParameterValue("strskl", strcons)
        ClssRptSup.SetParameterValue("sskota", sskota)

        CRptV.Visible = True
        SetReportSource(CRptV, ClssRptSup)

        ' The buttons are set after the report is assigned, using the value of intfprint at the
        ' time of the call.
        If intfprint = 0 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
    End Sub
#End Region

#Region "Konver Angka"
    ''' <summary>
    ''' Spells out a Decimal in Indonesian words followed by " Rupiah". For 1250 the padded text
    ''' "000000000001250" has groups 001 and 250. These give "Satu Ribu " and "Dua Ratus Lima Puluh
    ''' ", so the result is "Satu Ribu Dua Ratus Lima Puluh Rupiah".
    ''' </summary>
    Public Function KonvertInd(ByVal mNilai As Decimal) As String
        Dim StatusTingkat() As String = {"Trilyun ", "Milyar ", "Juta ", "Ribu ", ""}
        Dim i As Byte
        Dim mBelakangKoma As Decimal = 0
        Dim mUltimate As String = ""
        Dim mNilaiFormat As String
        Dim mRibuan As String = ""
        Dim mKoma As String = ""
        Dim strKoma As String = ""
        Try
            ' CStr follows the current culture, so both "." and "," are tried as the decimal
            ' separator. A whole value such as 30 has neither, so mBelakangKoma stays 0.
            If InStr(CStr(mNilai), ".") <> 0 Then
                mBelakangKoma = CDec(Mid(CStr(mNilai), InStr(CStr(mNilai), ".") + 1))
                mNilai = AmbilSblmKoma(mNilai)
                strKoma = "Koma "
            ElseIf InStr(CStr(mNilai), ",") <> 0 Then
                mBelakangKoma = CDec(Mid(CStr(mNilai), InStr(CStr(mNilai), ",") + 1))
                mNilai = AmbilSblmKoma(mNilai)
                strKoma = "Koma "
            End If
            ' The padded format holds 15 digits, so a longer whole part yields the text "Overflow"
            ' instead of words.
            If Len(CStr(mNilai)) > 15 Then
                mRibuan = "Overflow"
            Else
                ' Group i covers digits (i-1)*3+1 to i*3 and takes the scale word
                ' StatusTingkat(i-1), from Trilyun down to the units group.
                mNilaiFormat = Format(mNilai, New String("0"c, 15))
                i = 1
                Do While i <= 5
                    ' All-zero groups are skipped, so 1000000 gets no "Ribu" for its zero
                    ' thousands.
                    If Val(Mid(mNilaiFormat, (i - 1) * 3 + 1, 3)) > 0 Then
                        mRibuan += RatusanInd(Mid(mNilaiFormat, (i - 1) * 3 + 1, 3), i)
                        mRibuan += StatusTingkat(i - 1)
                    End If
                    i = i + 1
                Loop
            End If
            ' The digits after the separator are spelled the same way, as one whole number.
            If Len(CStr(mBelakangKoma)) > 15 Then
                mKoma = "Overflow"
            Else
                mNilaiFormat = Format(mBelakangKoma, New String("0"c, 15))
                i = 1
                Do While i <= 5
                    If Val(Mid(mNilaiFormat, (i - 1) * 3 + 1, 3)) > 0 Then
                        mKoma += RatusanInd(Mid(mNilaiFormat, (i - 1) * 3 + 1, 3), i)
                        mKoma += StatusTingkat(i - 1)
                    End If
                    i = i + 1
                Loop
            End If
            ' The fractional words are joined only when there is a fraction. Otherwise the integer
            ' words alone reach the final line.
            If mBelakangKoma <> 0 Then
                mUltimate = mRibuan & strKoma & mKoma & " Rupiah"
            Else
                mUltimate = mRibuan
            End If
        Catch myerror As Exception
            MsgBox(myerror.Source & My.Resources.MN_R100 & myerror.Message)
        End Try
        ' Proper case lowercases inside words, so the joined "SeJuta " from RatusanInd becomes
        ' "Sejuta".
        KonvertInd = StrConv(Trim(mUltimate), vbProperCase) & " Rupiah"
    End Function

    ''' <summary>
    ''' Spells one three-digit group (hundreds, tens, units). Tingkat2 is the group's position from
    ''' KonvertInd. For "115", digit 1 gives "Seratus ", then the tens 1 reads the units 5 as well,
    ''' giving "Seratus Lima Belas ".
    ''' </summary>
    Public Function RatusanInd(ByVal Pecahan As String, ByVal Tingkat2 As Byte) As String
        Dim Satuan() As String = {"Satu ", "Dua ", "Tiga ", _
          "Empat ", "Lima ", "Enam ", "Tujuh ", "Delapan ", _
          "Sembilan "}
        Dim StatusTingkat() As String = {"Ratus ", "Puluh ", ""}
        Dim i As Integer
        Dim mRatusan As String = ""
        Try
            i = 1
            Do
                Dim angka As Byte = CByte(Val(Mid(Pecahan, i, 1)))
                Select Case angka
                    Case 1
                        If i = 1 Then
                            mRatusan = "Seratus "
                        ElseIf i = 2 Then
                            ' The units digit is consumed here, and the loop's own step then moves
                            ' past it, so it is not spelled a second time.
                            i = i + 1
                            angka = CByte(Val(Mid(Pecahan, i, 1)))
                            Select Case angka
                                Case 0
                                    mRatusan = mRatusan & "Sepuluh "
                                Case 1
                                    mRatusan = mRatusan & "Sebelas "
                                Case Else
                                    mRatusan = mRatusan + Satuan(angka - 1) + "Belas "
                            End Select
                        ElseIf Tingkat2 = 3 And Val(Pecahan) = 1 Then
                            mRatusan = mRatusan & "Se"
                        ElseIf Tingkat2 = 2 Or Tingkat2 = 4 Or Tingkat2 = 5 Or Tingkat2 = 6 Or Tingkat2 = 7 Or Val(Pecahan) = 1 Then
                            mRatusan = mRatusan & "Satu "
                        Else
                            mRatusan = mRatusan & "Satu "
                        End If
                    ' A zero digit adds nothing, so "205" gives "Dua Ratus Lima ".
                    Case 0
                    Case Else
                        ' Digit d maps to Satuan(d-1), followed by the place word: Ratus for
                        ' hundreds, Puluh for tens and nothing for units.
                        mRatusan = mRatusan + Satuan(angka - 1) + StatusTingkat(i - 1)
                End Select
                i = i + 1
            Loop While i <= 3
        Catch myerror As Exception
            MsgBox(myerror.Source & My.Resources.MN_R100 & myerror.Message)
        End Try
        RatusanInd = mRatusan
    End Function

    ''' <summary>
    ''' Keeps the characters of the value's text before its first comma and converts them back to
    ''' Decimal.
    ''' </summary>
    Public Function AmbilSblmKoma(ByVal NilaiNya As Decimal) As Decimal
        AmbilSblmKoma = CDec(Strings.Left(CStr(NilaiNya), InStr(CStr(NilaiNya), ",") - 1))
    End Function
#End Region

End Class
