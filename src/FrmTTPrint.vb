''' <summary>
''' Lets the user pick a range of receipt numbers (No_TandaTerima) and preview a report of the
''' current branch's sales grouped by receipt. TBoxNo1 and TBoxNo2 take the bounds. Pressing Enter
''' in either box checks the number against kpgjual for KodeCabang through ValidCode, and a valid
''' first number is copied into the second as a one-receipt range. BtnPreview runs two queries into
''' the "Transaksi" table of a DSJual dataset. The first query gives one row per receipt, and the
''' second adds TotalQty per receipt and item key. The dataset is then bound to RptFrmTTPrint in
''' CRptV. The public fields strpes, strcons and intfprint are read during preview as the range
''' error text, the "Line" report parameter and the print/export switch.
''' </summary>
Public Class FrmTTPrint
    Dim FC As New WELTEVIK
    Dim FCT As New WELTEVIKTra

    Public strpes As String
    Public strcons As String
    Public intfprint As Integer

    Private Sub FrmTTPrint_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmTTPrint_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim MForm As FrmMain
        MForm = Me.MdiParent
        ' Parents 1024 pixels or wider get a fixed 457-pixel-wide form; narrower parents get a
        ' form as wide as the parent. The height stays 425 either way.
        If MForm.Width >= 1024 Then
            Me.Size = New Size(457, 425)
        Else
            Me.Size = New Size(MForm.Width, 425)
        End If
        TTips.SetToolTip(TBoxNo1, "Select = CTRL + J")
        TTips.SetToolTip(TBoxNo2, "Select = CTRL + J")
    End Sub

    Private Sub Lblmin_Click(sender As Object, e As EventArgs) Handles Lblmin.Click
        ' Toggles the group box between collapsed (25 high, "+") and expanded (422 high, "-"). The
        ' viewer's top dock padding swaps between 29 and 2 to match.
        If UltraGroupBox1.Height = 25 Then
            UltraGroupBox1.Height = 422
            Lblmin.Text = "-"
            CRptV.DockPadding.Top = 2
        Else
            Lblmin.Text = "+"
            UltraGroupBox1.Height = 25
            CRptV.DockPadding.Top = 29
        End If
    End Sub

    Private Sub Btnexit_Click(sender As Object, e As EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub TBoxNo1_MouseDown(sender As Object, e As MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click replaces the box text with whatever FrmBrowse.FBrw returns for the
            ' "No_TandaTerima" lookup, seeded with the current text.
            TBoxNo1.Text = FrmBrowse.FBrw("No_TandaTerima", TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.J Then
            TBoxNo1.Text = FrmBrowse.FBrw("No_TandaTerima", TBoxNo1.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            ' An empty box skips validation but still moves focus on, so a blank bound can reach
            ' BtnPreview.
            If Not TBoxNo1.Text.Trim = "" Then
                If Not ValidCode(TBoxNo1.Text) Then
                    ErrProv.SetError(TBoxNo1, "No TT Tidak Ditemukan...!")
                    ' An unknown number is cleared and focus stays, so the user must re-enter
                    ' before moving on.
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    ' Copying the valid first number makes the default range a single receipt,
                    ' e.g. 105 to 105.
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If

            TBoxNo2.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TBoxNo2_MouseDown(sender As Object, e As MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo2.Text = FrmBrowse.FBrw("No_TandaTerima", TBoxNo2.Text)
        End If
    End Sub

    Private Sub TBoxNo2_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.J Then
            TBoxNo2.Text = FrmBrowse.FBrw("No_TandaTerima", TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            ' Same check as TBoxNo1, except success moves focus to BtnPreview and nothing is
            ' copied.
            If Not TBoxNo2.Text.Trim = "" Then
                If Not ValidCode(TBoxNo2.Text) Then
                    ErrProv.SetError(TBoxNo2, "No TT Tidak Ditemukan...!")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo2, "")
                End If
            End If

            BtnPreview.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when at least one kpgjual row of the current KodeCabang has
    ''' no_kwitansijadi equal to code. Any database error is shown in a message box and leaves id at
    ''' 0, so the result is False. The wait cursor is restored on every path.
    ''' </summary>
    Private Function ValidCode(code As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim cn As New MySql.Data.MySqlClient.MySqlConnection
        cn = FC.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim SQL As String
        Dim id As Integer = 0
        Dim retval As Boolean = False

        SQL = "" &
         "SELECT COUNT(no_kwitansijadi) AS id " &
         "FROM kpgjual " &
         "WHERE KodeCabang = @cid AND no_kwitansijadi = @code "

        Try
            cn.Open()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@cid", KodeCabang)
            cmd.Parameters.AddWithValue("@code", code)
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader
            ' COUNT returns a single row, so the loop runs once; a null count is read as 0.
            Do While dr.Read()
                id = IIf(IsDBNull(dr.Item("id")) = True, 0, dr.Item("id"))
            Loop
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message)
        End Try
        ' Closing sits after the Try so it runs whether or not the query failed.
        cn.Close()

        If id > 0 Then
            retval = True
        End If

        Me.Cursor = Cursors.Default
        Return retval

    End Function

    Private Sub BtnPreview_Click(sender As Object, e As EventArgs) Handles BtnPreview.Click
        ' Both boxes are compared as numbers, and an empty box counts as zero.
        ' An empty TBoxNo2 fails whenever TBoxNo1 holds a nonzero number, but an empty TBoxNo1 always passes and
        ' falls through to the whole-branch query.
        If Not Val(TBoxNo2.Text.Trim) >= Val(TBoxNo1.Text.Trim) Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If

        Dim cn As New MySql.Data.MySqlClient.MySqlConnection
        Me.Cursor = Cursors.WaitCursor

        Dim SQL As String = ""
        cn = FC.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim FTName As String = "Transaksi"
        ' The form code fetched here is passed to the report as the "Formcode" parameter.
        Dim DSFC As String = FCT.F_formcode(FTName)

        Dim DSJual As New DSJual
        Try
            cn.Open()

            ' If either box is empty, every receipt of the branch is listed. @no1 and @no2 are
            ' still added below, but this SQL does not reference them.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                SQL = "SELECT A.No_TandaTerima,A.BuktiTransfer,A.Pemb_Nama,SUM(A.Total) AS Total," &
                    "A.Pemb_Kota,A.Pemb_Telepone,A.NoBrg,A.Qty "
                SQL = SQL &
                    "FROM kpgjual A " &
                    "WHERE A.KodeCabang=@cid " &
                    "GROUP BY A.No_TandaTerima;"
            Else
                SQL = "SELECT A.No_TandaTerima,A.BuktiTransfer,A.Pemb_Nama,SUM(A.Total) AS Total," &
                    "A.Pemb_Kota,A.Pemb_Telepone,A.NoBrg,A.Qty "
                ' Each bound is compared with the receipt number alone, as a number (+ 0), so
                ' numbers of different lengths keep their order.
                SQL = SQL &
                    "FROM kpgjual A " &
                    "WHERE A.KodeCabang=@cid AND " &
                    "(A.No_TandaTerima + 0 >= @no1 AND " &
                    " A.No_TandaTerima + 0 <= @no2) GROUP BY A.No_TandaTerima;"
            End If

            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@cid", KodeCabang)
            cmd.Parameters.AddWithValue("@no1", TBoxNo1.Text)
            cmd.Parameters.AddWithValue("@no2", TBoxNo2.Text)
            Dim dred As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader
            ' Clearing first stops rows from an earlier preview from piling up in the same table.
            DSJual.Tables("Transaksi").Clear()

            Dim Nofaktur As Integer
            Dim NoBrg As Integer
            Do While dred.Read
                Dim drw As DataRow = DSJual.Tables("Transaksi").NewRow
                ' Null text columns become "" and a null Total becomes 0. BuktiTransfer and Qty
                ' are copied as read, nulls included.
                drw.Item("No_TandaTerima") = IIf(IsDBNull(dred.Item("No_TandaTerima")) = True, "", dred.Item("No_TandaTerima"))
                drw.Item("BuktiTransfer") = dred.Item("BuktiTransfer")
                drw.Item("Pemb_Nama") = IIf(IsDBNull(dred.Item("Pemb_Nama")) = True, "", dred.Item("Pemb_Nama"))
                drw.Item("Pemb_Kota") = IIf(IsDBNull(dred.Item("Pemb_Kota")) = True, "", dred.Item("Pemb_Kota"))
                drw.Item("NoBrg") = IIf(IsDBNull(dred.Item("NoBrg")) = True, "", dred.Item("NoBrg"))
                drw.Item("Qty") = dred.Item("Qty")
                drw.Item("Total") = IIf(IsDBNull(dred.Item("Total")) = True, 0, dred.Item("Total"))
                drw.Item("Pemb_Telepone") = IIf(IsDBNull(dred.Item("Pemb_Telepone")) = True, "", dred.Item("Pemb_Telepone"))

                DSJual.Tables("Transaksi").Rows.Add(drw)
            Loop

            dred.Close()

            Dim DrPO As DataRow()
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                ' The second query sums dt.jumlah per receipt and per item key. The key is
                ' diameter + 2*tebal + 3*panjang, so diameter 10, tebal 1 and panjang 2 give 10 +
                ' 2 + 6 = 18. The range filter mirrors the first query so both cover the same
                ' receipts.
                SQL = "SELECT m.No_TandaTerima,m.Total,dt.no_dokumen as ItemCode," &
                            "dt.barang_nama as Item,dt.jumlah as Qty,mt.awb as Price, " &
                            "(dt.diameter+2*dt.tebal+3*dt.panjang) as NoBrg," &
                            "SUM(dt.jumlah) as TotalQty "
                SQL = SQL & "FROM kpgjual m " &
                            "JOIN kpgjualdet dt ON dt.nofaktur = m.nofaktur AND dt.KodeCabang=m.KodeCabang " &
                            "JOIN ttds mt ON mt.nottds = m.nofaktur " &
                            "WHERE m.KodeCabang=@cid " &
                            "GROUP BY m.No_TandaTerima, NoBrg;"
            Else
                SQL = "SELECT m.No_TandaTerima,m.Total,dt.no_dokumen as ItemCode," &
                            "dt.barang_nama as Item,dt.jumlah as Qty,mt.awb as Price, " &
                            "(dt.diameter+2*dt.tebal+3*dt.panjang) as NoBrg," &
                            "SUM(dt.jumlah) as TotalQty "
                SQL = SQL & "FROM kpgjual m " &
                            "JOIN kpgjualdet dt ON dt.nofaktur = m.nofaktur AND dt.KodeCabang=m.KodeCabang " &
                            "JOIN ttds mt ON mt.nottds = m.nofaktur " &
                            "WHERE m.KodeCabang=@cid AND " &
                            "(m.No_TandaTerima + 0 >= @no1 AND " &
                            "m.No_TandaTerima + 0 <= @no2) " &
                            "GROUP BY m.No_TandaTerima, NoBrg;"
            End If

            cmd = New MySql.Data.MySqlClient.MySqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@cid", KodeCabang)
            cmd.Parameters.AddWithValue("@no1", TBoxNo1.Text)
            cmd.Parameters.AddWithValue("@no2", TBoxNo2.Text)
            dred = cmd.ExecuteReader

            Do While dred.Read
                ' Rows without a receipt number or item key are skipped, since neither could form
                ' the Select filter below.
                If IsDBNull(dred!No_TandaTerima) OrElse IsDBNull(dred!NoBrg) Then Continue Do
                Nofaktur = IIf(IsDBNull(dred!No_TandaTerima) = True, "", dred!No_TandaTerima)
                NoBrg = IIf(IsDBNull(dred!NoBrg) = True, "", dred!NoBrg)
                ' The filter is built with both values as bare numbers. Receipt 105 and key 18
                ' give "No_TandaTerima = 105 AND NoBrg = 18", matched against the NoBrg column
                ' filled from kpgjual in the first pass. Rows with no match keep their TotalQty
                ' unset.
                DrPO = DSJual.Tables("Transaksi").Select("No_TandaTerima = " & Nofaktur & " AND NoBrg = " & NoBrg, "")
                For i As Integer = 0 To DrPO.Length - 1
                    DrPO(i).Item("TotalQty") = dred!TotalQty
                Next
            Loop
            dred.Close()

        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message)
        End Try
        ' The connection closes after either outcome. On an error the report still runs with
        ' whatever rows were loaded before the failure.
        cn.Close()

        ' The "FC" parameter is built as "F.", the upper-cased trimmed Ps_comID, a space, the date
        ' as year then two-digit month and day, another space, then the padded time.
        Dim RptD As New RptFrmTTPrint
        ' Hours, minutes and seconds are zero-padded, so 9:05:07 gives "090507".
        Dim Rp_FC As String = "" &
            "F." & Ps_comID.ToUpper.Trim & " " &
            Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & " " &
            Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) &
            Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) &
            Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)

        With RptD
            .SetDataSource(DSJual)
            .SetParameterValue("FC", Rp_FC)
            .SetParameterValue("Line", strcons)
            .SetParameterValue("Formcode", DSFC)
            CRptV.Visible = True
            SetReportSource(CRptV, RptD)

            ' Only intfprint = 3 shows the viewer's print and export buttons. Any other value
            ' hides both, leaving preview only.
            If intfprint = 3 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If

        End With

        Me.Cursor = Cursors.Default
    End Sub
End Class
