''' <summary>
''' Builds an accounts-receivable aging report for a chosen date and, optionally, one customer, and
''' shows it in a report viewer. On load, the form sets up two-column lookup tables and fills them
''' from the database. When Preview is clicked, the report data is rebuilt: one stored procedure
''' supplies each customer's balance and last payment date, a second procedure's credits are
''' subtracted from matching rows, and each row's amount is put into an age bucket. The report is
''' then bound to the shared dataset. Lookups must be loaded before a customer name can be resolved
''' to its ID.
''' </summary>
Public Class FrmLapARAging
    Dim Conn As New WELTEVIK
    Dim ADB As New WELTEVIKTra
    Dim Sqlstr As String
    Dim MySQLCmd As MySql.Data.MySqlClient.MySqlCommand
    Dim DT As New DataTable
    Dim DtJ1 As New DataTable
    Dim DtPel As New DataTable
    ''' <summary>
    ''' Typed dataset that every report is bound to; its rptCustomer table is cleared and refilled
    ''' on each preview.
    ''' </summary>
    Dim dSet As New DSLapPenjualan

    Private Sub FrmLapARAging_GotFocus(sender As Object, e As EventArgs) Handles MyBase.GotFocus
        With CType(Me.MdiParent, FrmMain)
            Dim UR As New WELTEVIKUser
            ' Each time the form gains focus, rights are checked again and the size is
            ' recalculated from the MDI parent's current width.
            UR.F_frmrights(Ps_Group, "FrmLapARAging")

            'SET Ukuran FORM
            If .Width >= 1000 Then
                Me.Size = New Size(999, 750)
            Else
                Me.Size = New Size(.Width, 750)
            End If
        End With
    End Sub

    Private Sub FrmLapARAging_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With CType(Me.MdiParent, FrmMain)
            Dim UR As New WELTEVIKUser
            UR.F_frmrights(Ps_Group, "FrmLapARAging")

            'SET Ukuran FORM
            If .Width >= 1013 Then
                ' Parents at least 1013 wide give a fixed 997x750 form; narrower parents set the
                ' form's width to the parent's width, keeping the height at 750.
                Me.Size = New Size(997, 750)
            Else
                Me.Size = New Size(.Width, 750)
            End If
            Dim rCust(0) As DataColumn

            rCust(0) = dSet.Tables("rptCustomer").Columns("fn_pelanggan")
            ' With fn_pelanggan as the primary key, a second row with the same customer ID throws
            ' when it is added. That exception is caught in PInvoice and stops the rest of the
            ' read.
            dSet.Tables("rptCustomer").PrimaryKey = rCust
            Dim CZ1 As New DataColumn
            Dim CZ2 As New DataColumn
            Dim DES1 As New DataColumn
            Dim DES2 As New DataColumn
            Dim CK1 As New DataColumn
            Dim CK2 As New DataColumn


            CZ1.ColumnName = "KD1"
            CZ2.ColumnName = "DESC1"
            ' Each lookup table gets DESC1 first and KD1 second, so Item(0) is the name and
            ' Item(1) is the code. This is the order the combo column widths below rely on.
            DT.Columns.Add(CZ2)
            DT.Columns.Add(CZ1)

            DES1.ColumnName = "KD1"
            DES2.ColumnName = "DESC1"
            DtPel.Columns.Add(DES2)
            DtPel.Columns.Add(DES1)

            CK1.ColumnName = "KD1"
            CK2.ColumnName = "DESC1"
            DtJ1.Columns.Add(CK2)
            DtJ1.Columns.Add(CK1)


            ' The combo box is bound to DtPel before Pview fills it, so the rows that Pview loads
            ' appear in the dropdown.
            CBoPelanggan.DataSource = DtPel
            CBoPelanggan.DisplayLayout.Bands(0).Columns(0).Width = 50
            CBoPelanggan.DisplayLayout.Bands(0).Columns(1).Width = 300


            Call Pview()


        End With
    End Sub
    ''' <summary>
    ''' Clears and reloads the three lookup tables over one connection. Employees go into DtJ1, and
    ''' the same customer query fills both DtPel and DT. Any failure is reported in a message box,
    ''' and the connection is still closed afterward.
    ''' </summary>
    Sub Pview()

        Dim ML As New MySql.Data.MySqlClient.MySqlConnection

        ML = Conn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        DT.Rows.Clear()
        DtPel.Rows.Clear()
        DtJ1.Rows.Clear()

        Try
            ML.Open()
            Sqlstr = "SELECT fn_karyawan_ID AS KD1,fn_karyawan_name AS DESC1 FROM weltevik_ref_karyawan"
            MySQLCmd = New MySql.Data.MySqlClient.MySqlCommand(Sqlstr, ML)
            Dim MySQLRD As MySql.Data.MySqlClient.MySqlDataReader = MySQLCmd.ExecuteReader

            While MySQLRD.Read
                Dim KRI As DataRow = DtJ1.NewRow
                ' NULL codes or names are stored as empty strings, so later text comparisons never
                ' meet DBNull.
                KRI.Item(0) = IIf(IsDBNull(MySQLRD.Item("KD1")) = True, "", MySQLRD.Item("KD1"))
                KRI.Item(1) = IIf(IsDBNull(MySQLRD.Item("DESC1")) = True, "", MySQLRD.Item("DESC1"))

                DtJ1.Rows.Add(KRI)

            End While
            MySQLRD.Close()

            ' This query qualifies the table with the database name in SvrDB_, while the employee
            ' query relies on the connection's default database.
            Sqlstr = "SELECT fn_pelanggan_ID AS KD1,fn_pelanggan_name AS DESC1 FROM " & SvrDB_ & ".weltevik_ref_pelanggan"

            MySQLCmd = New MySql.Data.MySqlClient.MySqlCommand(Sqlstr, ML)
            MySQLRD = MySQLCmd.ExecuteReader

            While MySQLRD.Read
                Dim PEL As DataRow = DtPel.NewRow
                PEL.Item(0) = IIf(IsDBNull(MySQLRD.Item("KD1")) = True, "", MySQLRD.Item("KD1"))
                PEL.Item(1) = IIf(IsDBNull(MySQLRD.Item("DESC1")) = True, "", MySQLRD.Item("DESC1"))

                DtPel.Rows.Add(PEL)

            End While
            MySQLRD.Close()

            Sqlstr = "SELECT fn_pelanggan_ID AS KD1,fn_pelanggan_name AS DESC1 FROM " & SvrDB_ & ".weltevik_ref_pelanggan"

            MySQLCmd = New MySql.Data.MySqlClient.MySqlCommand(Sqlstr, ML)
            MySQLRD = MySQLCmd.ExecuteReader

            While MySQLRD.Read
                Dim CRow As DataRow = DT.NewRow
                CRow.Item(0) = IIf(IsDBNull(MySQLRD.Item("KD1")) = True, "", MySQLRD.Item("KD1"))
                CRow.Item(1) = IIf(IsDBNull(MySQLRD.Item("DESC1")) = True, "", MySQLRD.Item("DESC1"))

                DT.Rows.Add(CRow)

            End While
            MySQLRD.Close()

        Catch ex As Exception
            MessageBox.Show("Error connecting to the server : " & ex.Message)
        End Try
        ML.Close()
        ML.Dispose()

    End Sub


    Private Sub Lblmin_Click(sender As Object, e As EventArgs) Handles Lblmin.Click
        ' A height of 22 marks the collapsed filter panel. Clicking toggles between 22 and 150,
        ' and the viewer's top padding is moved to match so the report is not hidden behind the
        ' panel.
        If Me.UltraGroupBox1.Height = 22 Then
            Me.UltraGroupBox1.Height = 150
            Me.Lblmin.Text = "<<"
            Me.CRptV.DockPadding.Top = 150
        Else
            Me.Lblmin.Text = ">>"
            Me.UltraGroupBox1.Height = 22
            Me.CRptV.DockPadding.Top = 10
        End If
    End Sub

    ''' <summary>
    ''' Changing or typing in the date moves focus to the customer box, and Enter there moves focus
    ''' to Preview, giving a keyboard path through the filters.
    ''' </summary>
    Private Sub DTPTgl1_ValueChanged(sender As Object, e As EventArgs) Handles DTPTgl1.ValueChanged
        CBoPelanggan.Focus()
    End Sub

    Private Sub DTPTgl1_KeyUp(sender As Object, e As KeyEventArgs) Handles DTPTgl1.KeyUp
        CBoPelanggan.Focus()
    End Sub

    Private Sub CBoPelanggan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoPelanggan.KeyUp
        If e.KeyCode = Keys.Enter Then
            Call BtnPreview.Focus()
        End If
    End Sub

    Private Sub Btnexit_Click(sender As Object, e As EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(sender As Object, e As EventArgs) Handles BtnPreview.Click
        ' The data is rebuilt before either layout is chosen. Both radio options bind the same
        ' dSet and differ only in the report class used.
        Call PInvoice()
        If RBtnJ1.Checked = True Then
            Dim rptARA As New RptARAging2
            Dim cpny As String = "PT. CONTOH SEJAHTERA - Kasir Pro"

            ' Builds a yyyyMMdd-HHmmss stamp by left-padding each part to two digits with
            ' Right("00" & n, 2), so 7 becomes "07".
            Dim tgl As String = Now.Year & Strings.Right("00" & Now.Month, 2) & Strings.Right("00" & Now.Day, 2) & "-" & Strings.Right("00" & Now.TimeOfDay.Hours, 2) & Strings.Right("00" & Now.TimeOfDay.Minutes, 2) & Strings.Right("00" & Now.TimeOfDay.Seconds, 2)

            Dim NmFile As String = cpny & "-" & tgl

            rptARA.SetDataSource(dSet)
            ' FName joins the company label and the timestamp, and the report receives it as a
            ' parameter.
            rptARA.SetParameterValue("FName", NmFile)
            CRptV.Visible = True
            SetReportSource(CRptV, rptARA)
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowExportButton = True
                CRptV.ShowPrintButton = True
            End If
            Exit Sub
        End If

        If RBtnJ2.Checked = True Then
            Dim rptARA As New RptARAging4
            Dim cpny As String = "PT. CONTOH SEJAHTERA - Kasir Pro"

            Dim tgl As String = Now.Year & Strings.Right("00" & Now.Month, 2) & Strings.Right("00" & Now.Day, 2) & "-" & Strings.Right("00" & Now.TimeOfDay.Hours, 2) & Strings.Right("00" & Now.TimeOfDay.Minutes, 2) & Strings.Right("00" & Now.TimeOfDay.Seconds, 2)

            Dim NmFile As String = cpny & "-" & tgl

            rptARA.SetDataSource(dSet)
            rptARA.SetParameterValue("FName", NmFile)
            CRptV.Visible = True
            SetReportSource(CRptV, rptARA)
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowExportButton = True
                CRptV.ShowPrintButton = True
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds rptCustomer in three passes. First it loads the balances and the adjusted amounts.
    ''' Next it subtracts consolidated credits. Finally it removes undated rows and fills the age
    ''' buckets.
    ''' </summary>
    Sub PInvoice()
        Dim MyConn As New MySql.Data.MySqlClient.MySqlConnection

        Dim MySQLRD As MySql.Data.MySqlClient.MySqlDataReader
        Dim MyCBO As String = ""

        Me.Cursor = Cursors.WaitCursor
        MyConn = Conn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        dSet.Tables("rptCustomer").Rows.Clear()

        If CBoPelanggan.Text.Trim <> "" Then
            ' The combo text is matched exactly against the customer names, with quotes doubled so
            ' names containing an apostrophe still match. Only the first match's code is used. If
            ' no name matches, MyCBO stays empty and the report covers every customer.
            Dim Rw As DataRow() = DtPel.Select("DESC1 = '" + CBoPelanggan.Text.Replace("'", "''") + "'", "")
            Dim x As Integer
            For x = 0 To Rw.Length - 1
                MyCBO = (Rw(x).Item(0))
                Exit For
            Next
        End If


        Try

            MyConn.Open()

            Dim FormAR As String = ADB.F_formcode("FN_PROPERTIES_ARAC")

            Sqlstr = "CALL PROC_RPT_ARAGING"
            ' The default call passes an empty customer filter. It is replaced by @pelanggan only
            ' when a customer was both typed and resolved to a code.
            Sqlstr = Sqlstr & " (@tgl,@user,'');"

            If CBoPelanggan.Text.Trim <> "" Then

                If MyCBO <> "" Then

                    Sqlstr = "CALL PROC_RPT_ARAGING (@tgl,@user,@pelanggan);"

                End If
            End If

            MySQLCmd = New MySql.Data.MySqlClient.MySqlCommand(Sqlstr, MyConn)
            MySQLCmd.Parameters.AddWithValue("@tgl", (DTPTgl1.Value).ToString("yyyy-MM-dd"))
            MySQLCmd.Parameters.AddWithValue("@user", Ps_User)
            MySQLCmd.Parameters.AddWithValue("@pelanggan", MyCBO)
            MySQLCmd.CommandTimeout = 100
            MySQLRD = MySQLCmd.ExecuteReader

            While MySQLRD.Read

                Dim GrupCust As String = IIf(IsDBNull(MySQLRD.Item("fn_group_ID")) = True, "", MySQLRD.Item("fn_group_ID"))

                ' A NULL visit kind defaults to 2, so such rows fall into the CC2 adjustment
                ' below.
                Dim Kindnya As String = IIf(IsDBNull(MySQLRD.Item("fn_kind_visit")) = True, 2, MySQLRD.Item("fn_kind_visit"))


                Dim Tgl As DateTime = MySQLRD.Item("fd_lastpayment")

                Dim Origin_Amt As Double = IIf(IsDBNull(MySQLRD.Item("DebitOriGin")) = True, 0, MySQLRD.Item("DebitOriGin"))

                Dim nRow As DataRow = dSet.Tables("rptCustomer").NewRow
                nRow.Item("fn_pelanggan") = MySQLRD.Item("fn_pelanggan_ID")
                ' PerTglStr shows the chosen date as dd/MM/yyyy on every row, while the procedures
                ' receive it as yyyy-MM-dd.
                nRow.Item("PerTglStr") = "Per Tanggal : " + (DTPTgl1.Value.ToString("dd/MM/yyyy"))
                ' The name is prefixed with the FormAR label. The second pass must build the same
                ' string to find this row.
                nRow.Item("fs_pelanggan_Name") = FormAR + ": " & IIf(IsDBNull(MySQLRD.Item("fn_pelanggan_name")) = True, "", MySQLRD.Item("fn_pelanggan_name"))
                nRow.Item("lastPayment") = Tgl

                nRow.Item("remainSaldo") = Origin_Amt
                ' remainSaldo and Amount both start as the original debit. The aging buckets below
                ' copy Amount.
                nRow.Item("Amount") = Origin_Amt

                ' Group CC2 customers whose visit kind is neither 3 nor 4 have the amount divided
                ' by 1.1, so 1100 becomes 1000. Both date branches do the same division. All other
                ' customers keep the original amount.
                If (GrupCust = "CC2" And Not Kindnya = 3 And Not Kindnya = 4) Then
                    If Tgl.ToString("yyyy-MM-dd") >= "01/01/2016" Then
                        nRow.Item("AmtRenicong") = Origin_Amt / (11 / 10)
                    Else
                        nRow.Item("AmtRenicong") = Origin_Amt / (11 / 10)
                    End If
                Else
                    nRow.Item("AmtRenicong") = Origin_Amt
                End If
                nRow.Item("nt1") = "*"
                nRow.Item("nt2") = "**"
                nRow.Item("NT3_1") = "***"
                nRow.Item("NT3_2") = "****"


                ' nt4 holds the raw visit kind, with 0 when it is NULL, unlike the default of 2
                ' used for the adjustment test above.
                nRow.Item("nt4") = IIf(IsDBNull(MySQLRD.Item("fn_kind_visit")) = True, 0, MySQLRD.Item("fn_kind_visit"))

                dSet.Tables("rptCustomer").Rows.Add(nRow)

            End While
            MySQLRD.Close()

            Sqlstr = "CALL PROC_RPT_ARAGING_KONS"
            ' The consolidated procedure receives the same date twice, as its start and its end.
            Sqlstr = Sqlstr & " (@tgl,@tgl,@user,'');"

            If CBoPelanggan.Text.Trim <> "" Then
                If MyCBO <> "" Then

                    Sqlstr = "CALL PROC_RPT_ARAGING_KONS (@tgl,@tgl,@user,@pelanggan);"
                End If

            End If


            MySQLCmd = New MySql.Data.MySqlClient.MySqlCommand(Sqlstr, MyConn)
            MySQLCmd.Parameters.AddWithValue("@tgl", (DTPTgl1.Value).ToString("yyyy-MM-dd"))
            MySQLCmd.Parameters.AddWithValue("@user", Ps_User)
            MySQLCmd.Parameters.AddWithValue("@pelanggan", MyCBO)
            MySQLCmd.CommandTimeout = 100
            MySQLRD = MySQLCmd.ExecuteReader

            While MySQLRD.Read

                Dim KDPel As String = (FormAR + ": " & IIf(IsDBNull(MySQLRD.Item("fn_pelanggan_name")) = True, "", MySQLRD.Item("fn_pelanggan_name"))).Trim

                ' The row is found by its formatted name rather than its ID, so the name and
                ' FormAR prefix must match the first pass exactly.
                Dim Rw As DataRow() = dSet.Tables("rptCustomer").Select("fs_pelanggan_Name = '" + KDPel.Trim.Replace("'", "''") + "'", "fs_pelanggan_Name")
                Dim x As Integer

                For x = 0 To Rw.Length - 1
                    Dim drow As DataRow = Rw(x)
                    ' Subtracts the credit from the column at index 6 of the first matching row
                    ' only. Credits for names with no aging row are skipped.
                    drow(6) = drow(6) - IIf(IsDBNull(MySQLRD.Item("fm_credit")) = True, 0, MySQLRD.Item("fm_credit"))
                    Exit For
                Next

            End While
            MySQLRD.Close()

        Catch ex As Exception
            MessageBox.Show("Error  : " & ex.Message)
        End Try
        MyConn.Close()
        MyConn.Dispose()

        Try
            If dSet.Tables("rptCustomer").Rows.Count > 0 Then

                ' The loop's upper bound is fixed at the starting row count, so the z < Count
                ' check is needed once rows are removed.
                For z = 0 To dSet.Tables("rptCustomer").Rows.Count - 1 Step 1

                    If z < dSet.Tables("rptCustomer").Rows.Count Then
                        Dim NewP As DataRow = dSet.Tables("rptCustomer").Rows(z)
                        ' Rows whose lastPayment equals this value are deleted instead of aged.
                        ' Deleting an added, uncommitted row removes it from the collection, so z
                        ' is stepped back to re-check the row that moved into its place.
                        If NewP.Item("lastPayment") <> "#00:00:00#" Then
                            Dim NLP As Date = NewP.Item("lastPayment")
                            ' The age is the number of days from the last payment to the selected
                            ' date. For a payment 45 days earlier, 45 falls in 31 to 60, so Amount
                            ' is copied to amount_31_60. A payment after the selected date gives a
                            ' negative value that matches no case, so no bucket is filled.
                            Dim rEmainDuration As Integer = DateDiff("d", NLP, Me.DTPTgl1.Value)
                            NewP.Item("KindDuration") = (rEmainDuration)
                            Select Case rEmainDuration
                                Case 0 To 30
                                    NewP.Item("amount_01_30") = NewP.Item("Amount")
                                Case 31 To 60
                                    NewP.Item("amount_31_60") = NewP.Item("Amount")
                                Case 61 To 90
                                    NewP.Item("amount_61_90") = NewP.Item("Amount")
                                Case 91 To 120
                                    NewP.Item("amount_91_120") = NewP.Item("Amount")
                                Case Is >= 121
                                    NewP.Item("amount_121") = NewP.Item("Amount")
                            End Select
                        Else
                            NewP.Delete()
                            z = z - 1
                        End If
                        NewP = Nothing
                    End If

                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Error  : " & ex.Message)
        End Try
        ' The wait cursor is restored only here, after both catch blocks, so errors reported in
        ' either pass still reset it.
        Me.Cursor = Cursors.Default
    End Sub

End Class
