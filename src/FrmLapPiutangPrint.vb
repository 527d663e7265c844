' Builds two receivables reports from MySQL and shows them in the report viewer: an
' outstanding-receivables report and a settlement report. Load fills a customer combo from CSAR
' for the current company. The Preview button picks a report by radio button. Each report method
' checks the date range, reads MCUS rows joined to their matching records, copies them into the
' TDS table of a DSLapPenjualan dataset, then binds that dataset and the period text to a report
' object.
Imports MySql.Data.MySqlClient

Public Class FrmLapPiutangPrint
    Dim C0ClsFun As New WELTEVIK
    Dim C1ClsUser As New WELTEVIKUser
    Dim C3ClsTra As New WELTEVIKTra
    Dim C2clsConn As New MySqlConnection
    Dim Cmd1 As MySqlCommand

    ''' <summary>
    ''' Backs the customer combo. Column 0 is Name and column 1 is Code, and both report methods
    ''' read the code from Cells(1).
    ''' </summary>
    Dim DtaBace As New DataTable
    Dim StrSql As String
    ' The account shown for a row that has none.
    Dim sCOA As String = ""
    ''' <summary>
    ''' Puts focus on the start date each time the form is activated.
    ''' </summary>
    Private Sub FrmLapPiutangPrint_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub
    Private Sub FrmLapPiutangPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        C1ClsUser.F_frmrights(Ps_Group, Me.Name)
    End Sub

    ''' <summary>
    ''' The two columns must exist before any row is added, because rows are filled by position. A
    ''' null NAME or CODE becomes an empty string. If the query fails, the message is shown and the
    ''' combo is still bound to whatever rows were read.
    ''' </summary>
    Private Sub FrmLapPiutangPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        C1ClsUser.F_frmrights(Ps_Group, Me.Name)
        Dim Newrow1 As DataColumn = New DataColumn
        Dim Newrow2 As DataColumn = New DataColumn

        Newrow1.ColumnName = "Name"
        Newrow2.ColumnName = "Code"
        DtaBace.Columns.Add(Newrow1)
        DtaBace.Columns.Add(Newrow2)

        C2clsConn = C0ClsFun.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            C2clsConn.Open()


            StrSql = "SELECT NAME, CODE" & _
                     " FROM CSAR " & _
                     " WHERE DBCODE =@DB ORDER BY NAME"
            Cmd1 = New MySqlCommand(StrSql, C2clsConn)
            Cmd1.Parameters.AddWithValue("@DB", Ps_comID)
            Dim Dr1 As MySqlDataReader = Cmd1.ExecuteReader
            While Dr1.Read
                Dim NewRowPro As DataRow = DtaBace.NewRow()
                NewRowPro.Item(0) = IIf(IsDBNull(Dr1.Item("NAME")) = True, "", Dr1.Item("NAME"))
                NewRowPro.Item(1) = IIf(IsDBNull(Dr1.Item("CODE")) = True, "", Dr1.Item("CODE"))
                DtaBace.Rows.Add(NewRowPro)
            End While
            Dr1.Close()
        Catch myerror As Exception
            MessageBox.Show("Error message :" & myerror.Message)
        End Try
        C2clsConn.Close()
        CBoCus.DataSource = DtaBace
        CBoCus.DisplayLayout.Bands(0).Columns(0).Width = 300
        CBoCus.DisplayLayout.Bands(0).Columns(1).Width = 150
    End Sub

    ''' <summary>
    ''' Toggles the filter panel between collapsed (height 25) and expanded (height 146). It also
    ''' shifts the viewer's top padding so the report stays visible below the panel.
    ''' </summary>
    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        If UltraGroupBox1.Height = 25 Then
            UltraGroupBox1.Height = 146
            LblMin.Text = "Hide"
            CRptV.DockPadding.Top = 55
        Else
            LblMin.Text = "Show"
            UltraGroupBox1.Height = 25
            CRptV.DockPadding.Top = 2
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The two checks are independent. If neither radio button is checked, nothing is built.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        If RBtn1.Checked Then
            PLapPiutang()
        End If
        If RBtn2.Checked Then
            PPerlunasan()
        End If
    End Sub
    Sub PLapPiutang()
        ' Comparing "yyyy-MM-dd" strings gives chronological order, because every part is
        ' fixed-width and zero-padded.
        If Dtp1.Value.ToString("yyyy-MM-dd") > Dtp2.Value.ToString("yyyy-MM-dd") Then
            Me.ErrProv.SetError(Dtp1, "Tanggal Tdk Valid")
            Dtp1.Focus()
            Exit Sub
        End If
        Dim C2cls As New MySqlConnection
        Cursor = Cursors.WaitCursor
        Dim dsourw As String = ""
        C2cls = C0ClsFun.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim XCus As String = ""
        ' A customer filter applies only when the combo has text and a selected row. Typed text
        ' that matches no row leaves the report unfiltered.
        If CBoCus.Text.Trim <> "" AndAlso CBoCus.ActiveRow IsNot Nothing Then
            XCus = CBoCus.ActiveRow.Cells(1).Text.Trim
        End If
        Dim dscnw As New DSLapPenjualan
        Try
            C2cls.Open()
            ' RATE is MM.RATE only when the row's DBCODE differs from the current company and the
            ' voucher does not start with AP/ or TT/. Every other row gets 1.
            dsourw = "SELECT MM.TDATE,MM.JULIANDATE,MC.VOUCHER,MC.DREMARK,MM.AREMARK,MM.SPC,MM.SSPC,MM.AMOUNT," _
                        & "MC.SREFERENCE,MM.ACCOUNT,CASE WHEN MM.DBCODE<>@DB AND MC.VOUCHER NOT LIKE 'AP/%' AND MC.VOUCHER NOT LIKE 'TT/%' THEN MM.RATE ELSE 1 END AS RATE " _
                        & "FROM MCUS AS MM INNER JOIN `MATCH` AS MC ON MC.SREFERENCE=MM.REFERENCE WHERE MM.AMOUNT>0 AND MM.TDATE BETWEEN '" _
                        & Dtp1.Value.ToString("yyyy-MM-dd") & "' AND '" & Dtp2.Value.ToString("yyyy-MM-dd") & "' "

            ' The code is wrapped in % on both sides, so this is a substring match. A code "A1"
            ' also selects rows whose SPC contains "A10".
            If XCus.Trim <> "" Then
                dsourw = dsourw & "AND MM.SPC LIKE @Cus "
            End If
            dsourw = dsourw & "ORDER BY MM.TDATE,MM.JULIANDATE"

            Dim CmdRpt As New MySqlCommand(dsourw, C2cls)
            CmdRpt.Parameters.AddWithValue("@DB", Ps_comID)
            CmdRpt.Parameters.AddWithValue("@Cus", "%" & XCus & "%")
            Dim Dr As MySqlDataReader = CmdRpt.ExecuteReader
            dscnw.Tables("TDS").Rows.Clear()
            Dim FormCodeSPC As String = C3ClsTra.F_formcode("6561")
            ' A null TDATE makes the Dr.Item("TDATE") assignment throw. The catch then reports the
            ' error, and the rows already added still go to the report.
            While Dr.Read
                Dim XDate As Date = Dr.Item("TDATE")
                Dim XVoucher As String = IIf(IsDBNull(Dr.Item("VOUCHER")) = True, "", Dr.Item("VOUCHER"))
                Dim XSation As String = IIf(IsDBNull(Dr.Item("SPC")) = True, "", Dr.Item("SPC"))
                Dim NewRowPenjualanw As DataRow = dscnw.Tables("TDS").NewRow()
                NewRowPenjualanw.Item("SPC") = XSation
                NewRowPenjualanw.Item("SSPC") = FormCodeSPC & "-" & IIf(IsDBNull(Dr.Item("SSPC")) = True, "", Dr.Item("SSPC"))
                NewRowPenjualanw.Item("TDATE") = Dr.Item("TDATE")
                ' BAmount starts as the rate chosen by the SQL CASE and may be divided below.
                NewRowPenjualanw.Item("BAmount") = IIf(IsDBNull(Dr.Item("RATE")) = True, 0, Dr.Item("RATE"))
                NewRowPenjualanw.Item("Account") = IIf(IsDBNull(Dr.Item("ACCOUNT")) = True, sCOA, Dr.Item("ACCOUNT"))

                ' Only vouchers starting with TT/, DN/ or CN/ are divided. The divisor is 1.1 from
                ' a fixed cutoff day onward and 1.0725 before it. For example, a DN/ row with rate
                ' 2.2 on or after the cutoff stores 2.0. A TT/ row always has rate 1 from the SQL,
                ' so it stores about 0.909.
                If (XVoucher <> "AB/") And ((Strings.Left(XVoucher, 3) = "TT/") Or (Strings.Left(XVoucher, 3) = "DN/") Or (Strings.Left(XVoucher, 3) = "CN/")) Then
                    If XDate.ToString("yyyy-MM-dd") >= "2013-06-07" Then
                        NewRowPenjualanw.Item("BAmount") = NewRowPenjualanw.Item("BAmount") / 1.1
                    Else
                        NewRowPenjualanw.Item("BAmount") = NewRowPenjualanw.Item("BAmount") / 1.0725
                    End If


                End If
                NewRowPenjualanw.Item("CAmount") = IIf(IsDBNull(Dr.Item("AMOUNT")) = True, 0, Dr.Item("AMOUNT"))
                dscnw.Tables("TDS").Rows.Add(NewRowPenjualanw)
            End While
            Dr.Close()
        Catch ex As Exception
            MessageBox.Show("Sumthing Wrong" & ex.Message)
        End Try
        C2cls.Close()
        '------------ report object
        Dim objectRptw As New RptFrmLapPiutang
        ' Hours, minutes and seconds are zero-padded, so 9:05:07 gives the suffix "090507".
        Dim FileNmw As String = "P" & Ps_User.ToUpper.Trim & "_" & Strings.Right("0" & Now.Year, 4) & Strings.Right("00" & Now.Month, 2) & Strings.Right("00" & Now.Day, 2) & "_" _
                                & Strings.Right("00" & Now.TimeOfDay.Hours, 2) & Strings.Right("00" & Now.TimeOfDay.Minutes, 2) & Strings.Right("00" & Now.TimeOfDay.Seconds, 2)
        ' MMM follows the current culture, so month abbreviations in the period text depend on the
        ' machine's locale.
        Dim pperiodw As String = "Periode " & Dtp1.Value.ToString("dd/MMM/yyyy") & " s.d. " & Dtp2.Value.ToString("dd/MMM/yyyy")
        ' The report is bound even when the query failed, so the viewer can show an empty or
        ' partial report.
        objectRptw.SetDataSource(dscnw)
        objectRptw.SetParameterValue("P_user", FileNmw)
        objectRptw.SetParameterValue("pperiode", pperiodw)
        CRptV.Visible = True
        SetReportSource(CRptV, objectRptw)
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Settlement report. Each MCUS row is joined to MATCH through MC.REF and to MMATCH through the
    ''' matching number. It is ordered by matching number and then date, so rows of one settlement
    ''' appear together.
    ''' </summary>
    Sub PPerlunasan()
        If Dtp1.Value.ToString("yyyy-MM-dd") > Dtp2.Value.ToString("yyyy-MM-dd") Then
            Me.ErrProv.SetError(Dtp1, "Tanggal Tdk Valid")
            Dtp1.Focus()
            Exit Sub
        End If
        Dim C2cls As New MySqlConnection
        Cursor = Cursors.WaitCursor
        Dim dsourw As String = ""
        C2cls = C0ClsFun.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim XMatchingNo As String = ""
        Dim XCus As String = ""
        If CBoCus.Text.Trim <> "" AndAlso CBoCus.ActiveRow IsNot Nothing Then
            XCus = CBoCus.ActiveRow.Cells(1).Text.Trim
        End If
        Dim dscnw As New DSLapPenjualan
        Try
            C2cls.Open()
            Dim FormCodeSPC As String = C3ClsTra.F_formcode("6561")
            ' Unlike PLapPiutang, this query has no company condition. Only the date range and the
            ' optional customer narrow it. BALANCE comes from the matching row's amount, not from
            ' MCUS.
            dsourw = "SELECT MC.MatchingNo,MM.SPC,MM.SSPC,MM.TDate,MM.Account,MC.AMOUNT,MP.Remark FROM MCUS AS MM INNER JOIN `MATCH` AS MC ON MC.REF=MM.REFERENCE " _
                     & "INNER JOIN MMATCH AS MP ON MC.MatchingNo=MP.MatchingNo WHERE Mm.AMOUNT>0 AND MM.TDATE BETWEEN '" _
                        & Dtp1.Value.ToString("yyyy-MM-dd") & "' AND '" & Dtp2.Value.ToString("yyyy-MM-dd") & "' "
            If XCus.Trim <> "" Then
                dsourw = dsourw & "AND MM.SPC LIKE @Cus "
            End If
            dsourw = dsourw & "ORDER BY MC.MatchingNo,MM.TDate"
            Dim CmdRpt As New MySqlCommand(dsourw, C2cls)
            CmdRpt.Parameters.AddWithValue("@Cus", "%" & XCus & "%")
            Dim Dr As MySqlDataReader = CmdRpt.ExecuteReader
            dscnw.Tables("TDS").Rows.Clear()
            ' Prefixes each remark to form SREF, just as FormCodeSPC prefixes SSPC.
            Dim XCode As String = C3ClsTra.F_formcode("6601")
            While Dr.Read
                Dim XDate As Date = Dr.Item("TDATE")
                Dim XSation As String = IIf(IsDBNull(Dr.Item("SPC")) = True, "", Dr.Item("SPC"))
                Dim XSname As String = IIf(IsDBNull(Dr.Item("SSPC")) = True, "", Dr.Item("SSPC"))
                Dim NewRowPenjualanw As DataRow = dscnw.Tables("TDS").NewRow()
                NewRowPenjualanw.Item("SPC") = XSation
                NewRowPenjualanw.Item("SSPC") = FormCodeSPC & "-" & XSname
                NewRowPenjualanw.Item("TDATE") = Dr.Item("TDATE")
                NewRowPenjualanw.Item("SREF") = XCode & "-" & IIf(IsDBNull(Dr.Item("REMARK")) = True, "", Dr.Item("REMARK"))
                NewRowPenjualanw.Item("BALANCE") = IIf(IsDBNull(Dr.Item("AMOUNT")) = True, 0, Dr.Item("AMOUNT"))
                NewRowPenjualanw.Item("Account") = IIf(IsDBNull(Dr.Item("ACCOUNT")) = True, sCOA, Dr.Item("ACCOUNT"))
                dscnw.Tables("TDS").Rows.Add(NewRowPenjualanw)
            End While
            Dr.Close()
        Catch ex As Exception
            MessageBox.Show("Sumthing Wrong" & ex.Message)
        End Try
        C2cls.Close()
        '------------ report object
        Dim objectRptw As New RptFrmLapPerlunasan
        Dim FileNmw As String = "P" & Ps_User.ToUpper.Trim & "_" & Strings.Right("0" & Now.Year, 4) & Strings.Right("00" & Now.Month, 2) & Strings.Right("00" & Now.Day, 2) & "_" _
                                & Strings.Right("00" & Now.TimeOfDay.Hours, 2) & Strings.Right("00" & Now.TimeOfDay.Minutes, 2) & Strings.Right("00" & Now.TimeOfDay.Seconds, 2)
        Dim pperiodw As String = "Periode " & Dtp1.Value.ToString("dd/MMM/yyyy") & " s.d. " & Dtp2.Value.ToString("dd/MMM/yyyy")
        ' Same binding and naming as in PLapPiutang, but with the settlement report object.
        objectRptw.SetDataSource(dscnw)
        objectRptw.SetParameterValue("P_user", FileNmw)
        objectRptw.SetParameterValue("pperiode", pperiodw)
        CRptV.Visible = True
        SetReportSource(CRptV, objectRptw)
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        End If
        Cursor = Cursors.Default
    End Sub

End Class
