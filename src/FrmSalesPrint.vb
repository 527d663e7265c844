' Shows the detail lines of one invoice in a report viewer. The preview button reads every
' invoicedetail row whose InvNo equals Invno, copies each row into a DSMaster table, and binds
' that dataset to RptFrmSalesPrint along with a timestamped title. It then turns the viewer's
' print and export buttons on only when Ps_ap11 is 1. The minimise label folds the upper group box
' in and out, and it moves the viewer to match.
Imports Infragistics.Win.Misc
Public Class FrmSalesPrint
    Dim CtrlFunc As New WELTEVIK
    Dim CtrlTransaction As New WELTEVIKTra
    Dim CtrlUser As New WELTEVIKUser
    Dim FormCon As New MySql.Data.MySqlClient.MySqlConnection
    Dim FormCmd As MySql.Data.MySqlClient.MySqlCommand
    Dim FormSQL As String
    Public intfprint As Integer
    ' The invoice whose lines are printed; the opener sets it.
    Public Invno As String = ""

    Private Sub FrmSalesPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Only a height of exactly 420 counts as expanded. Any other height makes the panel expand
        ' on the next click.
        If UltraGroupBox1.Height = 420 Then
            UltraGroupBox1.Height = 25
            LblMin.Text = "+"
            ' The viewer's top padding tracks the panel height, so the report starts just below
            ' the panel and is never hidden under it.
            CRptV.DockPadding.Top = 25
        Else
            LblMin.Text = "__"
            UltraGroupBox1.Height = 420
            CRptV.DockPadding.Top = 420
        End If
    End Sub
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim xCon As New MySql.Data.MySqlClient.MySqlConnection
        Dim xSql, xTitle As String
        Me.Cursor = Cursors.WaitCursor

        xCon = CtrlFunc.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim dsReport As New DSMaster
        Try
            xCon.Open()
            xSql = "SELECT * From invoicedetail where invoicedetail.InvNo = @InvNo "

            Dim cmdReport As New MySql.Data.MySqlClient.MySqlCommand(xSql, xCon)
            cmdReport.Parameters.AddWithValue("@InvNo", Invno)
            Dim drReport As MySql.Data.MySqlClient.MySqlDataReader = cmdReport.ExecuteReader
            ' Table rows are filled by position, so DSMaster's column order must be Descript, qty,
            ' price, Discount, Total, Remarks.
            dsReport.Tables("invoicedetail").Clear()
            Do While drReport.Read
                Dim drNewRow As DataRow
                drNewRow = dsReport.Tables("invoicedetail").NewRow()
                ' A null column becomes an empty string. Total has no null check, so a null total
                ' is copied as DBNull.
                drNewRow(0) = IIf(IsDBNull(drReport("Descript")) = True, "", drReport("Descript"))
                drNewRow(1) = IIf(IsDBNull(drReport("qty")) = True, "", drReport("qty"))
                drNewRow(2) = IIf(IsDBNull(drReport("price")) = True, "", drReport("price"))
                drNewRow(3) = IIf(IsDBNull(drReport("Discount")) = True, "", drReport("Discount"))
                drNewRow(4) = drReport("Total")
                drNewRow(5) = IIf(IsDBNull(drReport("Remarks")) = True, "", drReport("Remarks"))
                dsReport.Tables("invoicedetail").Rows.Add(drNewRow)
            Loop

            drReport.Close()
        Catch ex As Exception
            MessageBox.Show("Transaction Last Record: " & ex.Message)
        End Try
        xCon.Close()


        Dim rptPrint As New RptFrmSalesPrint

        ' Month and day are zero-padded (month 3, day 7 gives 0307); hours, minutes and seconds
        ' are too (9:05:07 gives 090507).
        xTitle = "WELTEVIK - Sales Invoice - " & Ps_comID.ToUpper.Trim & " - " & _
                            Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & " - " & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)

        rptPrint.SetDataSource(dsReport)
        rptPrint.SetParameterValue("parmTitle", xTitle)

        CRptV.Visible = True
        SetReportSource(CRptV, rptPrint)
        ' Any value of Ps_ap11 other than 1 leaves the report as view-only.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub
End Class
