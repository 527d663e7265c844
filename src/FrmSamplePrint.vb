''' <summary>
''' Lets the user choose a range of No_Faktur values, checks each typed number against
''' Sample_Print_H in MySQL, and previews the matching sample-print rows in a Crystal Report viewer.
''' Pressing Enter in TBoxNo1 validates it through fc_No_Faktur and copies it into TBoxNo2. Enter in
''' TBoxNo2 validates that box and moves focus to BtnPreview. BtnPreview_Click joins the detail and
''' header tables, fills the Sample_Print table of DSProduksi1, binds it to RptFrmSamplePrint and
''' shows it in CRptV. The public fields strpes, strcons and intfprint are read only by the preview,
''' so the code that opens the form sets them.
''' </summary>
Public Class FrmSamplePrint
    ''' <summary>
    ''' Supplies, through F_con, a fresh MySQL connection for each validation and each preview,
    ''' built from the shared server settings.
    ''' </summary>
    Dim Ckonek As New WELTEVIK
    Dim Ckonek2 As New WELTEVIKTra

    ''' <summary>
    ''' strpes is the error text put on TBoxNo1 when the range is reversed; strcons is passed to the
    ''' report as its "parameter" value.
    ''' </summary>
    Public strpes, strcons As String
    ''' <summary>
    ''' A value of 1 shows the viewer's print and export buttons; any other value hides them.
    ''' </summary>
    Public intfprint As Integer

    ''' <summary>
    ''' Kept for the life of the form; each preview clears and refills its Sample_Print table.
    ''' </summary>
    Public DSProduksi1 As New DSProduksi

    Private Sub FrmSamplePrint_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so returning to the form always puts the caret back in the
        ' start box.
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmSamplePrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim F_Main As FrmMain
        ' The form must be an MDI child of FrmMain, because F_Main.Width is read with no Nothing
        ' check.
        F_Main = Me.MdiParent

        ' The width is capped at 777 and shrinks to fit a narrower parent. For example, a parent
        ' 640 wide gives a form of 640 x 470.
        If F_Main.Width >= 777 Then
            Me.Size = New Size(777, 470)
        Else
            Me.Size = New Size(F_Main.Width, 470)
        End If

        TTips.SetToolTip(TBoxNo1, "No Faktur Sample Print")
        TTips.SetToolTip(TBoxNo2, "No Faktur Sample Print")
    End Sub

    Private Sub LblMin_Click(sender As Object, e As EventArgs) Handles LblMin.Click
        ' Toggles between collapsed (106) and expanded (410). The viewer's top padding follows, so
        ' a collapsed box leaves the report visible below it. Any height other than 106 counts as
        ' expanded, so the next click collapses it.
        If UltraGroupBox1.Height = 106 Then
            UltraGroupBox1.Height = 410
            LblMin.Text = "_"
            CRptV.DockPadding.Top = 1
        Else
            LblMin.Text = "––"
            UltraGroupBox1.Height = 106
            CRptV.DockPadding.Top = 106
        End If
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        ' A right-click opens the browse list for No_Faktur, seeded with the current text, and
        ' writes the returned value into the box.
        If e.Button = Windows.Forms.MouseButtons.Right Then TBoxNo1.Text = FrmBrowse.FBrw("No_Faktur", TBoxNo1.Text)
    End Sub
    Private Sub TBoxNo1_keyup(sender As Object, e As KeyEventArgs) Handles TBoxNo1.KeyUp
        ' F1 does the same as a right-click.
        If e.KeyCode = Keys.F1 Then TBoxNo1.Text = FrmBrowse.FBrw("No_Faktur", TBoxNo1.Text)
        If e.KeyCode = Keys.Enter Then
            ' A blank start skips validation but still moves on. A blank box later makes the
            ' preview drop its filter and load all invoices.
            If TBoxNo1.Text.Trim <> "" Then
                ' An unknown number flags the box, clears it, keeps focus there and exits before
                ' TBoxNo2 is touched.
                If fc_No_Faktur(TBoxNo1.Text) = False Then
                    ErrProv.SetError(TBoxNo1, "Tidak Ada No Faktur Tersebut")
                    TBoxNo1.Text = "" : TBoxNo1.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    ' Copying the start into the end makes a one-invoice range the default.
                    ' Pressing Enter twice previews just that invoice.
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            TBoxNo2.Focus()
        End If
    End Sub

    Private Sub TBoxNo2_MouseDown(sender As Object, e As MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then TBoxNo2.Text = FrmBrowse.FBrw("No_Faktur", TBoxNo2.Text)
    End Sub
    Private Sub TBoxNo2_keyup(sender As Object, e As KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F1 Then TBoxNo2.Text = FrmBrowse.FBrw("No_Faktur", TBoxNo2.Text)
        If e.KeyCode = Keys.Enter Then
            If TBoxNo2.Text.Trim <> "" Then
                ' Validated the same way as the start box, but nothing is copied, and focus then
                ' moves to the preview button.
                If fc_No_Faktur(TBoxNo2.Text) = False Then
                    ErrProv.SetError(TBoxNo2, "Tidak Ada No Faktur Tersebut")
                    TBoxNo2.Text = "" : TBoxNo2.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo2, "")
                End If
            End If
            BtnPreview.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens its own connection and runs a parameterised lookup on Sample_Print_H. It returns True
    ''' only when the ID read is greater than zero. No rows or a null ID leave intID at 0, so the
    ''' result is False.
    ''' </summary>
    Private Function fc_No_Faktur(No_Faktur As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim MyMySQLConn As New MySql.Data.MySqlClient.MySqlConnection

        'Memasukkan database dari function Ckonek ke variable MyMySQLConn saat fungsi dipanggil
        MyMySQLConn = Ckonek.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim strSQL As String
        Dim intID As Integer = 0
        Dim m_blcek As Boolean = False

        ' Only the database name is concatenated into the query; the invoice number goes in as a
        ' parameter.
        strSQL = "Select * from " & SvrDB_ & ".Sample_Print_H Where No_Faktur=@No_Faktur"

        Try
            MyMySQLConn.Open()

            Dim myCmd As New MySql.Data.MySqlClient.MySqlCommand(strSQL, MyMySQLConn)
            myCmd.Parameters.AddWithValue("@No_Faktur", No_Faktur)
            Dim mySqlReader As MySql.Data.MySqlClient.MySqlDataReader = myCmd.ExecuteReader
            ' Every matching row is read, and the ID of the last one decides the result.
            Do While mySqlReader.Read
                intID = IIf(IsDBNull(mySqlReader.Item("ID")), 0, mySqlReader.Item("ID"))
            Loop
            mySqlReader.Close()

        Catch ex As Exception
            MessageBox.Show("Error Message " & ex.Message)
        End Try

        ' Close sits outside the Try, so it runs after a failed query as well.
        MyMySQLConn.Close() 'Menutup Koneksi

        ' For example, an ID of 15 gives True, while a null ID becomes 0 and gives False.
        If intID > 0 Then m_blcek = True

        Me.Cursor = Cursors.Default

        Return m_blcek 'Return Value True/False
    End Function

    Private Sub Btnexit_Click(sender As Object, e As EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(sender As Object, e As EventArgs) Handles BtnPreview.Click
        ' This is a string comparison, not a numeric one, so "A10" sorts before "A9". A blank end
        ' with a filled start always fails this check. A blank start with a filled end passes it,
        ' and the preview then shows all invoices.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If

        Dim MyMySQLConn As New MySql.Data.MySqlClient.MySqlConnection
        Me.Cursor = Cursors.WaitCursor

        Dim Strsql As String = ""

        'Memasukkan database dari function Ckonek ke variable MyMySQLConn saat fungsi dipanggil
        MyMySQLConn = Ckonek.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            MyMySQLConn.Open()

            ' If either box is blank, the query has no WHERE clause and returns every joined row.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                Strsql = "Select Jn.No_Faktur,Jn.Tgl,Jn.No_Surat_Jalan," & _
                         "St.Nama_Pengirim,Jn.Nama_Cv," & _
                         "Jn.Nama_Persh,Jn.Curr,Jn.Kurs," & _
                         "Jn.KdVal,Jn.MemoC,Jn.Pot_Promo," & _
                         "Jn.Dis1,Jn.Dis2,Jn.Dis3," & _
                         "Jn.Dis4,Jn.Dis5,Jn.Dis6," & _
                         "St.Jenis_Brg,St.Jumlah,St.Jml_Cetak," & _
                         "St.Nama_Gmbr,St.Consignee,St.Deskripsi," & _
                         "St.Nm1,St.Nm2,St.Nm3,St.Nm4,St.Nm5,St.Nm6,St.Nm7,St.Nm10,St.Nm11,St.Nm12,St.Nm13," & _
                         "St.Nm17,St.Nm18,St.Nm19,St.Nm20,St.Nm21,St.Nm22,St.Nm23,St.Nm24,St.Nm25,St.Nm26 " & _
                         "From " & SvrDB_ & ".Sample_Print_T St " & _
                         "Inner Join Sample_Print_H Jn on Jn.No_Faktur = St.No_Faktur"
            Else
                ' BETWEEN includes both end invoices, and the database compares them as text.
                Strsql = "Select Jn.No_Faktur,Jn.Tgl,Jn.No_Surat_Jalan," & _
                         "St.Nama_Pengirim,Jn.Nama_Cv," & _
                         "Jn.Nama_Persh,Jn.Curr,Jn.Kurs," & _
                         "Jn.KdVal,Jn.MemoC,Jn.Pot_Promo," & _
                         "Jn.Dis1,Jn.Dis2,Jn.Dis3," & _
                         "Jn.Dis4,Jn.Dis5,Jn.Dis6," & _
                         "St.Jenis_Brg,St.Jumlah,St.Jml_Cetak," & _
                         "St.Nama_Gmbr,St.Consignee,St.Deskripsi," & _
                         "St.Nm1,St.Nm2,St.Nm3,St.Nm4,St.Nm5,St.Nm6,St.Nm7,St.Nm10,St.Nm11,St.Nm12,St.Nm13," & _
                         "St.Nm17,St.Nm18,St.Nm19,St.Nm20,St.Nm21,St.Nm22,St.Nm23,St.Nm24,St.Nm25,St.Nm26 " & _
                         "From " & SvrDB_ & ".Sample_Print_T St " & _
                         "Inner Join Sample_Print_H Jn on Jn.No_Faktur = St.No_Faktur " & _
                         "Where Jn.No_Faktur between @No_Faktur1 and @No_Faktur2"
            End If

            'Menampilkan di DataTabel
            Dim myCmd As New MySql.Data.MySqlClient.MySqlCommand(Strsql, MyMySQLConn)
            ' Both parameters are always added; the unfiltered query simply does not use them.
            myCmd.Parameters.AddWithValue("@No_Faktur1", TBoxNo1.Text)
            myCmd.Parameters.AddWithValue("@No_Faktur2", TBoxNo2.Text)
            Dim mySqlReader As MySql.Data.MySqlClient.MySqlDataReader = myCmd.ExecuteReader
            ' Clearing first stops rows from an earlier preview piling up. A query with no matches
            ' yields an empty report.
            DSProduksi1.Tables("Sample_Print").Clear()
            Do While mySqlReader.Read
                Dim MataUang As String
                ' Columns are set by position, so each index must match the column order of the
                ' Sample_Print table in DSProduksi. Columns not set keep their defaults.
                Dim rdr As DataRow = DSProduksi1.Tables("Sample_Print").NewRow()
                rdr(0) = IIf(IsDBNull(mySqlReader.Item("No_Faktur")), "", mySqlReader.Item("No_Faktur"))
                ' Nama_Gmbr, like Jenis_Brg below, is copied with no DBNull check.
                rdr(1) = mySqlReader.Item("Nama_Gmbr")
                rdr(8) = IIf(IsDBNull(mySqlReader.Item("Consignee")), "", mySqlReader.Item("Consignee"))
                ' Three consignee names become codes: "Jakarta" to "0", "Dept. Store" to "C102",
                ' "Hotel" to "C103". Any other value, including "", is kept as read.
                Select Case rdr(8)
                    Case "Jakarta"
                        rdr(8) = "0"
                    Case "Dept. Store"
                        rdr(8) = "C102"
                    Case "Hotel"
                        rdr(8) = "C103"
                End Select
                rdr(12) = IIf(IsDBNull(mySqlReader.Item("Deskripsi")), "", mySqlReader.Item("Deskripsi"))
                rdr(21) = IIf(IsDBNull(mySqlReader.Item("Jumlah")), "", mySqlReader.Item("Jumlah"))
                rdr(13) = IIf(IsDBNull(mySqlReader.Item("Nama_Persh")), "", mySqlReader.Item("Nama_Persh"))
                rdr(14) = IIf(IsDBNull(mySqlReader.Item("Nama_Cv")), "", mySqlReader.Item("Nama_Cv"))
                rdr(15) = IIf(IsDBNull(mySqlReader.Item("No_Surat_Jalan")), "", mySqlReader.Item("No_Surat_Jalan"))

                MataUang = IIf(IsDBNull(mySqlReader.Item("Curr")), "", mySqlReader.Item("Curr"))
                ' Only "IDR" and "-" set column 11 to 1; any other currency leaves it at its
                ' default.
                Select Case MataUang
                    Case "IDR"
                        rdr(11) = 1
                    Case "-"
                        rdr(11) = 1
                End Select

                ' The numeric Nm columns fall back to 0 on null, while the text columns fall back
                ' to "".
                rdr(22) = IIf(IsDBNull(mySqlReader.Item("Nm1")), 0, mySqlReader.Item("Nm1"))
                rdr(23) = IIf(IsDBNull(mySqlReader.Item("Nm2")), 0, mySqlReader.Item("Nm2"))
                rdr(24) = IIf(IsDBNull(mySqlReader.Item("Nm3")), 0, mySqlReader.Item("Nm3"))
                rdr(25) = IIf(IsDBNull(mySqlReader.Item("Nm4")), 0, mySqlReader.Item("Nm4"))
                rdr(26) = IIf(IsDBNull(mySqlReader.Item("Nm5")), 0, mySqlReader.Item("Nm5"))
                rdr(27) = IIf(IsDBNull(mySqlReader.Item("Nm6")), 0, mySqlReader.Item("Nm6"))
                rdr(28) = IIf(IsDBNull(mySqlReader.Item("Nm7")), 0, mySqlReader.Item("Nm7"))
                rdr(29) = IIf(IsDBNull(mySqlReader.Item("Nm10")), 0, mySqlReader.Item("Nm10"))
                rdr(30) = IIf(IsDBNull(mySqlReader.Item("Nm11")), 0, mySqlReader.Item("Nm11"))
                rdr(31) = IIf(IsDBNull(mySqlReader.Item("Nm12")), 0, mySqlReader.Item("Nm12"))
                rdr(32) = IIf(IsDBNull(mySqlReader.Item("Nm13")), 0, mySqlReader.Item("Nm13"))

                rdr(34) = IIf(IsDBNull(mySqlReader.Item("Nama_Pengirim")), "", mySqlReader.Item("Nama_Pengirim"))
                rdr(10) = IIf(IsDBNull(mySqlReader.Item("Tgl")), "", mySqlReader.Item("Tgl")) 'tgl
                rdr(51) = IIf(IsDBNull(mySqlReader.Item("Kurs")), "", mySqlReader.Item("Kurs"))
                rdr(52) = IIf(IsDBNull(mySqlReader.Item("KdVal")), "", mySqlReader.Item("KdVal"))
                rdr(53) = IIf(IsDBNull(mySqlReader.Item("MemoC")), "", mySqlReader.Item("MemoC"))
                rdr(9) = mySqlReader.Item("Jenis_Brg")
                rdr(58) = IIf(IsDBNull(mySqlReader.Item("Pot_Promo")), "", mySqlReader.Item("Pot_Promo"))
                rdr(36) = IIf(IsDBNull(mySqlReader.Item("Nm17")), 0, mySqlReader.Item("Nm17"))
                rdr(37) = IIf(IsDBNull(mySqlReader.Item("Nm18")), 0, mySqlReader.Item("Nm18"))
                rdr(38) = IIf(IsDBNull(mySqlReader.Item("Nm19")), 0, mySqlReader.Item("Nm19"))
                rdr(39) = IIf(IsDBNull(mySqlReader.Item("Nm20")), 0, mySqlReader.Item("Nm20"))
                rdr(40) = IIf(IsDBNull(mySqlReader.Item("Nm21")), 0, mySqlReader.Item("Nm21"))
                rdr(41) = IIf(IsDBNull(mySqlReader.Item("Nm22")), 0, mySqlReader.Item("Nm22"))
                rdr(42) = IIf(IsDBNull(mySqlReader.Item("Nm23")), 0, mySqlReader.Item("Nm23"))
                rdr(43) = IIf(IsDBNull(mySqlReader.Item("Nm24")), 0, mySqlReader.Item("Nm24"))
                rdr(44) = IIf(IsDBNull(mySqlReader.Item("Nm25")), 0, mySqlReader.Item("Nm25"))
                rdr(45) = IIf(IsDBNull(mySqlReader.Item("Nm26")), 0, mySqlReader.Item("Nm26"))
                ' The row is added only after every field is set, so a failed read leaves no
                ' partial row.
                DSProduksi1.Tables("Sample_Print").Rows.Add(rdr)
            Loop
            mySqlReader.Close()

        Catch ex As Exception
            MessageBox.Show("Error Message " & ex.Message)
        End Try

        ' After an error the report is still built from whatever rows the table holds.
        MyMySQLConn.Close()  'Menutup Koneksi yang kita buat
        Dim Rpt1 As New RptFrmSamplePrint
        ' The date part is zero-padded to yyyyMMdd, and the hour, minute and second to two digits.
        ' For example, 9:05:07 prints as "090507".
        Dim Ttgl1 As String = "TANGGAL : " & Ps_User.ToUpper.Trim & ", " & Now.Year & Microsoft.VisualBasic.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & ", " & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Seconds, 2)
        ' The dataset is bound before the parameters are set, so the report reads the freshly
        ' filled Sample_Print table.
        Rpt1.SetDataSource(DSProduksi1)
        Rpt1.SetParameterValue("Tgl", Ttgl1)
        ' strcons goes to the report unchanged; if the opener never set it, the field is Nothing.
        Rpt1.SetParameterValue("parameter", strcons)

        CRptV.Visible = True
        SetReportSource(CRptV, Rpt1)
        ' intfprint decides whether this preview can be printed or exported.
        If intfprint = 1 Then
            'Mengubah fasilitas tampilan pada Crystal Report
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If

        Me.Cursor = Cursors.Default
    End Sub
End Class
