' Builds the accounts-payable report screen. It lists purchase orders up to a chosen date,
' optionally for one supplier, and shows them in a report viewer. Load fills the supplier combo
' from MSupplier, and the Preview button picks one of three routines from the radio buttons and
' the outstanding check box. Each routine reads PuOrd rows into a typed dataset on its own
' connection, adds totals or receipt codes, and binds the dataset to a report with print-stamp,
' period and supplier parameters. The routines share only the form fields: the combo's selected
' code, the date picker and the empty plant join.
Imports MySql.Data.MySqlClient

Public Class FrmLapHutangPrint
    Dim KP As New WELTEVIK
    Dim KU As New WELTEVIKUser
    Dim KT As New WELTEVIKTra
    ''' <summary>
    ''' Backs the supplier combo: column 0 holds the supplier name and column 1 its code, which the
    ''' report routines read through ActiveRow.Cells(1).
    ''' </summary>
    Dim dtsup As New DataTable
    ' The plant join spliced after each FROM/JOIN; none here, so every plant is read.
    Dim XPlant As String = ""

    Private Sub FrmLapHutangPrint_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub

    Private Sub FrmLapHutangPrint_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        KU.F_frmrights(Ps_Group, "Report")
    End Sub

    ''' <summary>
    ''' Rights are applied on both Load and GotFocus, so they are set again each time the form
    ''' regains focus.
    ''' </summary>
    Private Sub FrmLapHutangPrint_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        KU.F_frmrights(Ps_Group, "Report")

        Dim dcsup As DataColumn
        Dim dcsup1 As DataColumn

        ' ---- VENDOR -----
        dcsup = New DataColumn
        dcsup1 = New DataColumn

        dcsup.ColumnName = "Supplier"
        dcsup1.ColumnName = "Code"

        dtsup.Columns.Add(dcsup)
        dtsup.Columns.Add(dcsup1)

        ' A null name or code becomes an empty string, so every supplier row has two text cells.
        ' If Open or the query fails, the message is shown and the combo is bound to whatever rows
        ' were read, possibly none.
        Dim V_CRd As MySqlDataReader
        Dim V_CConn As New MySqlConnection

        V_CConn = KP.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            V_CConn.Open()
            Dim V_CStr As String = "SELECT PCode , PName FROM MSupplier " & XPlant & "  Order By Pcode , Pname"
            V_CRd = New MySqlCommand(V_CStr, V_CConn).ExecuteReader
            While V_CRd.Read

                Dim newRow As DataRow = dtsup.NewRow()
                newRow(0) = IIf(IsDBNull(V_CRd("PName")) = True, "", V_CRd("PName"))
                newRow(1) = IIf(IsDBNull(V_CRd("PCode")) = True, "", V_CRd("PCode"))
                dtsup.Rows.Add(newRow)
            End While
            V_CRd.Close()

        Catch myerror As Exception
            MessageBox.Show("Error: " & myerror.Message)
        End Try
        ' The connection is closed outside the Try, so it runs after both success and failure.
        V_CConn.Close()

        ' ----------------- vendor  -----------------
        CBoSup.DataSource = dtsup
        ' The widths assume the two-column layout built above; adding columns before these two
        ' would shift the indexes.
        CBoSup.DisplayLayout.Bands(0).Columns(0).Width = 180
        CBoSup.DisplayLayout.Bands(0).Columns(1).Width = 72
    End Sub

    ''' <summary>
    ''' The parameter panel switches between collapsed (48) and expanded (178). The viewer's top
    ''' padding goes to 130 when collapsed and 2 when expanded. The label arrow shows the current
    ''' state, and the 48 comparison is what marks a collapse.
    ''' </summary>
    Private Sub LblMin_Click(sender As System.Object, e As System.EventArgs) Handles LblMin.Click
        If Me.UltraGroupBox1.Height = 48 Then
            Me.UltraGroupBox1.Height = 178
            LblMin.Text = "Parameter v"
            Me.CRptV.DockPadding.Top = 2
        Else
            LblMin.Text = "Parameter >"
            Me.UltraGroupBox1.Height = 48
            Me.CRptV.DockPadding.Top = 130
        End If
    End Sub

    Private Sub Btnexit_Click(sender As System.Object, e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' With RBtn1 and the outstanding box checked, only POutstanding runs and the method returns at
    ''' once. With RBtn1 and the box unchecked, PHutang runs and the RBtn2 test is still reached
    ''' afterward. RBtn2 alone runs PPerlunasan.
    ''' </summary>
    Private Sub BtnPreview_Click(sender As System.Object, e As System.EventArgs) Handles BtnPreview.Click
        If RBtn1.Checked = True Then
            If ChkOutstanding.Checked = True Then
                POutstanding()
                Exit Sub
            Else
                PHutang()
            End If
        End If

        If RBtn2.Checked = True Then
            PPerlunasan()
        End If
    End Sub

    ''' <summary>
    ''' The outstanding option only matters for RBtn1, so it is shown for RBtn1 and hidden for
    ''' RBtn2.
    ''' </summary>
    Private Sub RBtn1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RBtn1.CheckedChanged
        ChkOutstanding.Visible = True
    End Sub

    Private Sub RBtn2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RBtn2.CheckedChanged
        ChkOutstanding.Visible = False
    End Sub

    ''' <summary>
    ''' Lists every order dated on or before Dtp1 with a positive total. Then, for each request
    ''' detail row, it adds that row's quantity to the order row whose PCode matches.
    ''' </summary>
    Sub PHutang()

        Dim V_CConn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim V_CStr As String = ""
        V_CConn = KP.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' A supplier filter applies only when the combo has text and an active row. Typed text
        ' that matches no row leaves Xsup empty, so all suppliers are read while the header still
        ' shows the typed text.
        Dim Xsup As String = ""
        If CBoSup.Text.Trim <> "" AndAlso CBoSup.ActiveRow IsNot Nothing Then
            Xsup = CBoSup.ActiveRow.Cells(1).Text.Trim
        End If

        Dim DsLPembelian As New DSLapPembelian
        Dim ReportData As New RptFrmLapHutangPrint
        Dim V_CRd As MySqlDataReader

        Try

            V_CConn.Open()

            ' The date is compared as a yyyy/MM/dd string and the bound is inclusive, so orders
            ' dated on the picked day are included.
            V_CStr = "SELECT PuOrd.pcode, PuOrd.pdate, PuOrd.ptotal, PuOrd.pcode1, Sup.pname FROM Puord " & _
                          " INNER JOIN Msupplier Sup ON PuOrd.pcode1 = Sup.pcode " & XPlant & _
                          " WHERE PuOrd.pdate <= '" & Format(Me.Dtp1.Value, "yyyy/MM/dd") & "'" & _
                          " AND Puord.ptotal > 0 "


            If Xsup.Trim <> "" Then
                V_CStr &= " AND PuOrd.pcode1 = @sup"
            End If

            V_CStr &= " ORDER BY PuOrd.pcode, puord.pcode1 "

            Dim V_CCmd As New MySqlCommand(V_CStr, V_CConn)
            ' The @sup parameter is added every time, but the query refers to it only when the
            ' supplier clause was appended above.
            V_CCmd.Parameters.AddWithValue("@sup", Xsup)
            V_CRd = V_CCmd.ExecuteReader


            ' Each routine builds a fresh dataset, so Clear only guarantees an empty table before
            ' filling.
            DsLPembelian.Tables("DSPembelian").Clear()

            Dim _angkakawal As String = KT.F_formcode("PUORD")

            While V_CRd.Read

                Dim newRow As DataRow = DsLPembelian.Tables("DSPembelian").NewRow()
                newRow("PCode") = IIf(IsDBNull(V_CRd("PCode")) = True, "", V_CRd("PCode"))
                ' The display code joins the value returned for "PUORD", a hyphen and the order
                ' code. For example, a returned "AB" and code 12 give "AB-12".
                newRow("PCodeTmp") = _angkakawal & "-" & newRow("PCode")
                newRow("PDate") = V_CRd("pDate")
                newRow("CRef") = IIf(IsDBNull(V_CRd("PName")) = True, "-", V_CRd("PName"))
                newRow("PTotal") = IIf(IsDBNull(V_CRd("PTotal")) = True, 0, V_CRd("PTotal"))
                ' PDtTotal starts at 0 here and is only raised by the second query below.
                newRow("PDtTotal") = 0
                DsLPembelian.Tables("DSPembelian").Rows.Add(newRow)
            End While
            V_CRd.Close()

            V_CStr = "SELECT PuReqDt.PCode, PuReqDt.PQty" & _
               " From PuReqDt" & _
               " INNER JOIN Puord ON PuOrd.pcode1 = PuReqDt.prcode " & XPlant & _
               " WHERE puord.pdate <= '" & Format(Me.Dtp1.Value, "yyyy/MM/dd") & "' "

            If Xsup.Trim <> "" Then
                V_CStr &= " AND PuOrd.pcode1 = @sup"
            End If

            V_CCmd = New MySqlCommand(V_CStr, V_CConn)
            V_CCmd.Parameters.AddWithValue("@sup", Xsup)
            V_CRd = V_CCmd.ExecuteReader

            Dim _intpcode As Integer
            While V_CRd.Read
                ' A null detail code becomes 0. The code is then matched as text against PCode, so
                ' every detail row for order 7 adds to the row whose PCode is "7". For example,
                ' quantities 3 and 4 give PDtTotal 7.
                _intpcode = IIf(IsDBNull(V_CRd("PCode")) = True, 0, V_CRd("PCode"))
                For Each baris As DataRow In DsLPembelian.Tables("DSPembelian").Select("PCode ='" & _intpcode & "'", "")
                    With baris
                        .Item("PDtTotal") += IIf(IsDBNull(V_CRd("PQty")) = True, 0, V_CRd("PQty"))
                    End With
                Next
            End While
            V_CRd.Close()


        Catch myerror As Exception
            MessageBox.Show("Error: " + myerror.Message)
        End Try

        ' The connection is closed even after an error. The report below is then still built from
        ' the rows read so far.
        V_CConn.Close()

        ' ---------------- RPT ----------------- 
        Dim _xfil As String
        Dim _xyn As String = ""
        Dim _XYear As String = ""
        Dim _XMonth As String = ""
        Dim _XDay As String = ""
        Dim _XHour As String = ""
        Dim _XMinute As String = ""
        Dim _XSecond As String = ""

        ' The supplier header uses the combo's display text, not the code used for filtering.
        If CBoSup.Text.Trim = "" Then
            _xyn = "All Supplier"
        Else
            _xyn = CBoSup.Text
        End If

        ' Right(("" & ...), 2) does not pad, so a single-digit day or month stays one character. Day 5,
        ' month 3 and 9:07:03 give "53", the year, then "090703". The result varies in length.
        _XYear = Microsoft.VisualBasic.Strings.Right(("" & Now.Year), 4)

        _XMonth = Microsoft.VisualBasic.Strings.Right(("" & Now.Month), 2)
        _XDay = Microsoft.VisualBasic.Strings.Right(("" & Now.Day), 2)

        _XHour = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Hours), 2)
        _XMinute = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Minutes), 2)
        _XSecond = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Seconds), 2)

        _xfil = _XDay & _XMonth & _XYear & _XHour & _XMinute & _XSecond

        ' The period label shows only the month and year of Dtp1, although the queries use its
        ' full day.
        Dim _Xper As String = "Periode   :  " & Me.Dtp1.Value.ToString("MMM - yyyy")

        ReportData.SetDataSource(DsLPembelian)
        ReportData.SetParameterValue("PrintInitial", _xfil)
        ReportData.SetParameterValue("Periode", _Xper)
        ReportData.SetParameterValue("Sup", _xyn)

        CRptV.Visible = True
        ' SetReportSource is given the viewer and the report, and the viewer is made visible
        ' first.
        SetReportSource(CRptV, ReportData)

        ' Print and export are offered only when the user's level Ps_ap11 is 1. Every other value
        ' hides both buttons.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as PHutang, but PTotal is taken from ptotal1 and only rows passing the outstanding
    ''' test are kept. Rows dated from a fixed cutoff onward are removed afterward.
    ''' </summary>
    Sub POutstanding()

        Dim V_CConn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim V_CStr As String = ""
        V_CConn = KP.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim Xsup As String = ""
        If CBoSup.Text.Trim <> "" AndAlso CBoSup.ActiveRow IsNot Nothing Then
            Xsup = CBoSup.ActiveRow.Cells(1).Text.Trim
        End If

        Dim DsLPembelian As New DSLapPembelian
        ' A separate report layout is used for the outstanding view, bound to the same dataset
        ' type as PHutang.
        Dim ReportData As New RptFrmLapHutangPrint1
        Dim V_CRd As MySqlDataReader

        Try

            V_CConn.Open()

            ' The WHERE clause still tests ptotal > 0, while the value placed in PTotal is
            ' ptotal1.
            V_CStr = "SELECT PuOrd.pcode, PuOrd.pdate, PuOrd.ptotal1, PuOrd.pcode1, Sup.pname FROM Puord " & _
                          " INNER JOIN Msupplier Sup ON PuOrd.pcode1 = Sup.pcode " & XPlant & _
                          " WHERE PuOrd.pdate <= '" & Format(Me.Dtp1.Value, "yyyy/MM/dd") & "'" & _
                          " AND Puord.ptotal > 0 "

            If Xsup.Trim <> "" Then
                V_CStr &= " AND PuOrd.pcode1 = @sup"
            End If

            V_CStr &= " ORDER BY PuOrd.pcode, puord.pcode1 "

            Dim V_CCmd As New MySqlCommand(V_CStr, V_CConn)
            V_CCmd.Parameters.AddWithValue("@sup", Xsup)
            V_CRd = V_CCmd.ExecuteReader


            DsLPembelian.Tables("DSPembelian").Clear()

            Dim _angkakawal As String = KT.F_formcode("PUORD")

            While V_CRd.Read


                Dim newRow As DataRow = DsLPembelian.Tables("DSPembelian").NewRow()
                newRow("PCode") = IIf(IsDBNull(V_CRd("PCode")) = True, "", V_CRd("PCode"))
                newRow("PCodeTmp") = _angkakawal & "-" & newRow("PCode")
                newRow("PDate") = V_CRd("pDate")
                newRow("CRef") = IIf(IsDBNull(V_CRd("PName")) = True, "-", V_CRd("PName"))
                newRow("PTotal") = IIf(IsDBNull(V_CRd("PTotal1")) = True, 0, V_CRd("PTotal1"))
                newRow("PDtTotal") = 0

                ' PDtTotal is still 0 at this point, so a row is kept only when its ptotal1 is
                ' positive. For example, 150 is kept, and 0 or a null (turned into 0) is dropped.
                If newRow("PTotal") > newRow("PDtTotal") Then
                    DsLPembelian.Tables("DSPembelian").Rows.Add(newRow)
                End If
            End While
            V_CRd.Close()

            ' The quantity sum runs only over rows that survived the test above; a detail row with
            ' no matching order row adds nothing.
            V_CStr = "SELECT PuReqDt.PCode, PuReqDt.PQty" & _
                " From PuReqDt" & _
                " INNER JOIN Puord ON PuOrd.pcode1 = PuReqDt.prcode " & XPlant & _
                " WHERE puord.pdate <= '" & Format(Me.Dtp1.Value, "yyyy/MM/dd") & "' "

            If Xsup.Trim <> "" Then
                V_CStr &= " AND PuOrd.pcode1 = @sup"
            End If

            V_CCmd = New MySqlCommand(V_CStr, V_CConn)
            V_CCmd.Parameters.AddWithValue("@sup", Xsup)
            V_CRd = V_CCmd.ExecuteReader

            Dim _intpcode As Integer
            While V_CRd.Read
                _intpcode = IIf(IsDBNull(V_CRd("PCode")) = True, 0, V_CRd("PCode"))
                For Each baris As DataRow In DsLPembelian.Tables("DSPembelian").Select("PCode ='" & _intpcode & "'", "")
                    With baris
                        .Item("PDtTotal") += IIf(IsDBNull(V_CRd("PQty")) = True, 0, V_CRd("PQty"))
                    End With
                Next
            End While
            V_CRd.Close()


        Catch myerror As Exception
            MessageBox.Show("Error: " + myerror.Message)
        End Try

        V_CConn.Close()

        ' The deletion runs after the connection is closed, on the in-memory table only. Select
        ' returns an array, so deleting while looping does not disturb the iteration. Rows still
        ' in the Added state are removed outright by Delete.
        If DsLPembelian.Tables("DSPembelian").Rows.Count > 0 Then
            For Each baris As DataRow In DsLPembelian.Tables("DSPembelian").Select("PDate >= '2014-06-01' ", "")
                baris.Delete()
            Next
        End If


        ' ---------------- RPT ----------------- 
        Dim _xfil As String
        Dim _xyn As String = ""
        Dim _XYear As String = ""
        Dim _XMonth As String = ""
        Dim _XDay As String = ""
        Dim _XHour As String = ""
        Dim _XMinute As String = ""
        Dim _XSecond As String = ""

        If CBoSup.Text.Trim = "" Then
            _xyn = "All Supplier"
        Else
            _xyn = CBoSup.Text
        End If

        ' The print stamp is built the same way as in PHutang, with unpadded day and month.
        _XYear = Microsoft.VisualBasic.Strings.Right(("" & Now.Year), 4)

        _XMonth = Microsoft.VisualBasic.Strings.Right(("" & Now.Month), 2)
        _XDay = Microsoft.VisualBasic.Strings.Right(("" & Now.Day), 2)

        _XHour = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Hours), 2)
        _XMinute = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Minutes), 2)
        _XSecond = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Seconds), 2)

        _xfil = _XDay & _XMonth & _XYear & _XHour & _XMinute & _XSecond

        Dim _Xper As String = "Periode   :  " & Me.Dtp1.Value.ToString("MMM - yyyy")

        ReportData.SetDataSource(DsLPembelian)
        ReportData.SetParameterValue("PrintInitial", _xfil)
        ReportData.SetParameterValue("Periode", _Xper)
        ReportData.SetParameterValue("Sup", _xyn)

        CRptV.Visible = True
        SetReportSource(CRptV, ReportData)

        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Lists orders on or before Dtp1 with their supplier name and any receipt code. LEFT JOINs
    ''' keep orders that lack a request, supplier or receipt, and an order with several receipts
    ''' appears once per receipt.
    ''' </summary>
    Sub PPerlunasan()

        Dim V_CConn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim V_CStr As String = ""
        V_CConn = KP.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim xsup As String = ""
        xsup = ""
        If CBoSup.Text.Trim <> "" AndAlso CBoSup.ActiveRow IsNot Nothing Then
            xsup = CBoSup.ActiveRow.Cells(1).Text.Trim
        End If

        ' This report is filled through the sales dataset type and table, not the purchase one
        ' used by the other two routines.
        Dim DsLPenjualan As New DSLapPenjualan
        Dim ReportData As New RptFrmLapPerlunasanPO
        Dim V_CRd As MySqlDataReader

        Try


            V_CConn.Open()

            ' The display prefix comes from the "PHCUS" form code.
            Dim _Xangka As String = KT.F_formcode("PHCUS")
            Dim _Xangkak As String = KT.F_formcode("CUS")

            ' The plant join text is spliced after the PuReq join, before the supplier join.
            V_CStr = "SELECT PuOrd.pcode, PuOrd.pdate, PuOrd.pcode1, Sup.pname, PuRec.pcode AS Purecpcode " & _
                    "FROM puORd " & _
                    "LEFT JOIN PuReq ON PuReq.por = PuOrd.pcode " & XPlant & _
                    "LEFT JOIN MSupplier Sup ON PuOrd.pcode1 = Sup.pcode " & _
                    "LEFT JOIN PuRec ON purec.por = Puord.pcode " & _
                    "WHERE puord.pdate <= '" & Format(Me.Dtp1.Value, "yyyy/MM/dd") & "'"

            If xsup.Trim <> "" Then
                V_CStr &= " AND puord.pcode1 = @sup"
            End If

            V_CStr &= " ORDER BY puord.pcode, puord.pcode1"

            Dim V_CCmd As New MySqlCommand(V_CStr, V_CConn)
            V_CCmd.Parameters.AddWithValue("@sup", xsup)
            V_CRd = V_CCmd.ExecuteReader

            DsLPenjualan.Tables("DSPenjualan").Rows.Clear()

            While V_CRd.Read

                ' The detached NewRow serves as a scratch row. Rows.Add(.ItemArray) inserts a new
                ' row holding a copy of its values.
                With DsLPenjualan.Tables("DSPenjualan").NewRow()
                    .Item("PCode") = IIf(IsDBNull(V_CRd("PCode")) = True, "", V_CRd("PCode"))
                    .Item("PCodeTmp") = _Xangka & "-" & .Item("PCode")
                    .Item("PDate") = V_CRd("pDate")
                    ' A missing supplier, null from the LEFT JOIN, shows as "-".
                    .Item("CRef") = IIf(IsDBNull(V_CRd("PName")) = True, "-", V_CRd("PName"))
                    ' PTotal receives the matched receipt code, or 0 when the order has no
                    ' receipt.
                    .Item("PTotal") = IIf(IsDBNull(V_CRd("Purecpcode")) = True, 0, V_CRd("Purecpcode"))
                    DsLPenjualan.Tables("DSPenjualan").Rows.Add(.ItemArray)
                End With

            End While

            V_CRd.Close()


        Catch myerror As Exception
            MessageBox.Show("Error: " + myerror.Message)
        End Try

        V_CConn.Close()


        ' ---------------- RPT ----------------- 
        Dim _xfil As String
        Dim _xyn As String = ""
        Dim _XYear As String = ""
        Dim _XMonth As String = ""
        Dim _XDay As String = ""
        Dim _XHour As String = ""
        Dim _XMinute As String = ""
        Dim _XSecond As String = ""

        _XYear = Microsoft.VisualBasic.Strings.Right(("" & Now.Year), 4)

        _XMonth = Microsoft.VisualBasic.Strings.Right(("" & Now.Month), 2)
        _XDay = Microsoft.VisualBasic.Strings.Right(("" & Now.Day), 2)

        _XHour = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Hours), 2)
        _XMinute = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Minutes), 2)
        _XSecond = Microsoft.VisualBasic.Strings.Right(("0" & Now.TimeOfDay.Seconds), 2)

        _xfil = _XDay & _XMonth & _XYear & _XHour & _XMinute & _XSecond

        Dim _Xper As String = "Periode   :  " & Me.Dtp1.Value.ToString("MMM - yyyy")

        ' Only PrintInitial and Periode are set here; no supplier parameter is passed to this
        ' report.
        ReportData.SetDataSource(DsLPenjualan)
        ReportData.SetParameterValue("PrintInitial", _xfil)
        ReportData.SetParameterValue("Periode", _Xper)

        CRptV.Visible = True
        SetReportSource(CRptV, ReportData)

        ' The print and export rule is the same as in the other two routines.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default

    End Sub


End Class
