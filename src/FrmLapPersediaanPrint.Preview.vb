' Shows a stock report for a date range when the preview button is clicked. The handler first
' rejects a start date later than the end date, then refreshes DsLapPersediaan through PTampil. It
' then picks one of six report classes: the RBtn1, RBtn2 or RBtn3 radio button chooses the layout,
' and CBoxPrice chooses the variant with or without prices. Every branch binds the same dataset,
' passes the same User and Periode parameters, and hands the report to the CRptV viewer. The print
' and export buttons are shown only for one exact application version.
Partial Public Class FrmLapPersediaanPrint
    Inherits System.Windows.Forms.Form

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Both dates are formatted year-first with zero padding, so comparing the strings
        ' character by character gives calendar order. The time of day is dropped, so a range with
        ' the same start and end day is allowed.
        If Dtp1.Value.ToString("yyyy-MM-dd") > Dtp2.Value.ToString("yyyy-MM-dd") Then
            ' On an invalid range the error icon is placed on the start picker and the handler
            ' returns before the cursor changes or any report is built.
            ErrProv.SetError(Dtp1, "Tanggal Tidak Valid")
            Dtp1.Focus()
            Exit Sub
        End If
        ' The wait cursor stays on while data loads and the report binds, and is put back only at
        ' the end of the handler.
        Cursor = Cursors.WaitCursor
        ' PTampil runs once, before any branch, so all six reports are bound to the same freshly
        ' cleared dataset.
        PTampil()
        ' The three radio checks are separate Ifs rather than ElseIf. If more than one were
        ' checked, each matching block would run in turn and the last report bound would stay in
        ' the viewer.
        If RBtn1.Checked = True Then
            ' The two CBoxPrice tests inside each radio block are complementary, so exactly one
            ' report is built per checked radio button.
            If CBoxPrice.Checked = False Then
                Dim cr As New RptFrmLapPersediaanPrint2
                ' The User parameter joins three parts, each after a run of 150 spaces: the
                ' upper-cased user name, the date as yyyyMMdd, and the time as HH, MM and SS padded
                ' to two digits. For example, 9:05:04 becomes "090504", so the time part has a fixed
                ' width.
                Dim user As String() = New String(9) {}
                user(0) = "".PadRight(150, " ")
                user(1) = Ps_User.ToUpper.Trim
                user(2) = "".PadRight(150, " ")
                ' The year goes into a String element through implicit conversion and is not
                ' padded, so a four-digit year gives four characters.
                user(3) = Now.Year
                ' Prefixing "0" and keeping the last two characters pads to two digits. Month 3
                ' becomes "03", and month 11 becomes "011" and then "11".
                user(4) = Microsoft.VisualBasic.Right("0" & Now.Month, 2)
                user(5) = Microsoft.VisualBasic.Right("0" & Now.Day, 2)
                user(6) = "".PadRight(150, " ")
                user(7) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2)
                user(8) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2)
                user(9) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
                ' Joining with an empty separator gives a string of 450 spaces plus the trimmed
                ' name length plus 14 digits, the 8-digit date and the 6-digit time.
                Dim userss As String = Join(user, "")
                ' Periode is the start and end dates in yyyy-MM-dd joined by " sampai ", using the
                ' same formatting as the validation check.
                Dim myPeriod As String = Dtp1.Value.ToString("yyyy-MM-dd") + " sampai " + Dtp2.Value.ToString("yyyy-MM-dd")
                ' The data source and both parameters are set on the report before it is handed to
                ' the viewer, so the viewer gets a fully prepared report.
                cr.SetDataSource(DsLapPersediaan)
                cr.SetParameterValue("User", userss)
                cr.SetParameterValue("Periode", myPeriod)
                ' Under Visual Basic conversion, the nonzero Integer 1 becomes True, so this shows
                ' the viewer; in the same way, 0 hides the buttons below.
                CRptV.Visible = 1
                SetReportSource(CRptV, cr)
                If My.Application.Info.Version.ToString = "9.7.5.6" Then
                    CRptV.ShowPrintButton = 1
                    CRptV.ShowExportButton = 1
                Else
                    CRptV.ShowPrintButton = 0
                    CRptV.ShowExportButton = 0
                End If
            End If
            If CBoxPrice.Checked = True Then
                ' This is the priced counterpart of the RBtn1 report. Apart from the report class,
                ' the steps match the block above.
                Dim cr As New RptFrmLapPersediaanPrint2aa
                Dim user As String() = New String(9) {}
                user(0) = "".PadRight(150, " ")
                user(1) = Ps_User.ToUpper.Trim
                user(2) = "".PadRight(150, " ")
                user(3) = Now.Year
                user(4) = Microsoft.VisualBasic.Right("0" & Now.Month, 2)
                user(5) = Microsoft.VisualBasic.Right("0" & Now.Day, 2)
                user(6) = "".PadRight(150, " ")
                user(7) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2)
                user(8) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2)
                user(9) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
                Dim userss As String = Join(user, "")
                Dim myPeriod As String = Dtp1.Value.ToString("yyyy-MM-dd") + " sampai " + Dtp2.Value.ToString("yyyy-MM-dd")
                cr.SetDataSource(DsLapPersediaan)
                cr.SetParameterValue("User", userss)
                cr.SetParameterValue("Periode", myPeriod)
                CRptV.Visible = 1
                SetReportSource(CRptV, cr)
                If My.Application.Info.Version.ToString = "9.7.5.6" Then
                    CRptV.ShowPrintButton = 1
                    CRptV.ShowExportButton = 1
                Else
                    CRptV.ShowPrintButton = 0
                    CRptV.ShowExportButton = 0
                End If
            End If
        End If
        ' The RBtn2 layout uses RptFrmLapPersediaanPrint1, or RptFrmLapPersediaanPrint1a when
        ' prices are requested, with identical parameter setup.
        If RBtn2.Checked = True Then
            If CBoxPrice.Checked = False Then
                Dim cr As New RptFrmLapPersediaanPrint1
                Dim user As String() = New String(9) {}
                user(0) = "".PadRight(150, " ")
                user(1) = Ps_User.ToUpper.Trim
                user(2) = "".PadRight(150, " ")
                user(3) = Now.Year
                user(4) = Microsoft.VisualBasic.Right("0" & Now.Month, 2)
                user(5) = Microsoft.VisualBasic.Right("0" & Now.Day, 2)
                user(6) = "".PadRight(150, " ")
                user(7) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2)
                user(8) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2)
                user(9) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
                Dim userss As String = Join(user, "")
                Dim myPeriod As String = Dtp1.Value.ToString("yyyy-MM-dd") + " sampai " + Dtp2.Value.ToString("yyyy-MM-dd")
                cr.SetDataSource(DsLapPersediaan)
                cr.SetParameterValue("User", userss)
                cr.SetParameterValue("Periode", myPeriod)
                CRptV.Visible = 1
                SetReportSource(CRptV, cr)
                If My.Application.Info.Version.ToString = "9.7.5.6" Then
                    CRptV.ShowPrintButton = 1
                    CRptV.ShowExportButton = 1
                Else
                    CRptV.ShowPrintButton = 0
                    CRptV.ShowExportButton = 0
                End If
            End If
            If CBoxPrice.Checked = True Then
                Dim cr As New RptFrmLapPersediaanPrint1a
                Dim user As String() = New String(9) {}
                user(0) = "".PadRight(150, " ")
                user(1) = Ps_User.ToUpper.Trim
                user(2) = "".PadRight(150, " ")
                user(3) = Now.Year
                user(4) = Microsoft.VisualBasic.Right("0" & Now.Month, 2)
                user(5) = Microsoft.VisualBasic.Right("0" & Now.Day, 2)
                user(6) = "".PadRight(150, " ")
                user(7) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2)
                user(8) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2)
                user(9) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
                Dim userss As String = Join(user, "")
                Dim myPeriod As String = Dtp1.Value.ToString("yyyy-MM-dd") + " sampai " + Dtp2.Value.ToString("yyyy-MM-dd")
                cr.SetDataSource(DsLapPersediaan)
                cr.SetParameterValue("User", userss)
                cr.SetParameterValue("Periode", myPeriod)
                CRptV.Visible = 1
                SetReportSource(CRptV, cr)
                If My.Application.Info.Version.ToString = "9.7.5.6" Then
                    CRptV.ShowPrintButton = 1
                    CRptV.ShowExportButton = 1
                Else
                    CRptV.ShowPrintButton = 0
                    CRptV.ShowExportButton = 0
                End If
            End If
        End If
        ' The RBtn3 layout uses RptFrmLapPersediaanPrint3, or RptFrmLapPersediaanPrint3a with
        ' prices, again with identical parameters and viewer settings.
        If RBtn3.Checked = True Then
            If CBoxPrice.Checked = False Then
                Dim cr As New RptFrmLapPersediaanPrint3
                Dim user As String() = New String(9) {}
                user(0) = "".PadRight(150, " ")
                user(1) = Ps_User.ToUpper.Trim
                user(2) = "".PadRight(150, " ")
                user(3) = Now.Year
                user(4) = Microsoft.VisualBasic.Right("0" & Now.Month, 2)
                user(5) = Microsoft.VisualBasic.Right("0" & Now.Day, 2)
                user(6) = "".PadRight(150, " ")
                user(7) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2)
                user(8) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2)
                user(9) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
                Dim userss As String = Join(user, "")
                Dim myPeriod As String = Dtp1.Value.ToString("yyyy-MM-dd") + " sampai " + Dtp2.Value.ToString("yyyy-MM-dd")
                cr.SetDataSource(DsLapPersediaan)
                cr.SetParameterValue("User", userss)
                cr.SetParameterValue("Periode", myPeriod)
                CRptV.Visible = 1
                SetReportSource(CRptV, cr)
                If My.Application.Info.Version.ToString = "9.7.5.6" Then
                    CRptV.ShowPrintButton = 1
                    CRptV.ShowExportButton = 1
                Else
                    CRptV.ShowPrintButton = 0
                    CRptV.ShowExportButton = 0
                End If
            End If
            If CBoxPrice.Checked = True Then
                Dim cr As New RptFrmLapPersediaanPrint3a
                Dim user As String() = New String(9) {}
                user(0) = "".PadRight(150, " ")
                user(1) = Ps_User.ToUpper.Trim
                user(2) = "".PadRight(150, " ")
                user(3) = Now.Year
                user(4) = Microsoft.VisualBasic.Right("0" & Now.Month, 2)
                user(5) = Microsoft.VisualBasic.Right("0" & Now.Day, 2)
                user(6) = "".PadRight(150, " ")
                user(7) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2)
                user(8) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2)
                user(9) = Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
                Dim userss As String = Join(user, "")
                Dim myPeriod As String = Dtp1.Value.ToString("yyyy-MM-dd") + " sampai " + Dtp2.Value.ToString("yyyy-MM-dd")
                cr.SetDataSource(DsLapPersediaan)
                cr.SetParameterValue("User", userss)
                cr.SetParameterValue("Periode", myPeriod)
                CRptV.Visible = 1
                SetReportSource(CRptV, cr)
                If My.Application.Info.Version.ToString = "9.7.5.6" Then
                    CRptV.ShowPrintButton = 1
                    CRptV.ShowExportButton = 1
                Else
                    CRptV.ShowPrintButton = 0
                    CRptV.ShowExportButton = 0
                End If
            End If
        End If
        ' The cursor is reset after whichever report was bound. It is also reset when no radio
        ' button is checked, and in that case the viewer is left unchanged.
        Cursor = Cursors.Default
    End Sub

    ' The stock rows the six reports show, which PTampil loads for the chosen period and filters.
    Dim DsLapPersediaan As New DataSet

    ''' <summary>
    ''' The stock load behind every report is not in the sources (this form names its queries only
    ''' through hidden lookups), so DsLapPersediaan stays empty and the reports show no rows.
    ''' </summary>
    Sub PTampil()
        ' DataSet.Clear removes the rows of every table but keeps the tables and columns, so each
        ' preview starts with no rows left over from the previous run.
        DsLapPersediaan.Clear()
    End Sub
End Class
