' Loads the product set rows for the current company from MySQL into the typed dataset table
' "Rpt_GetAllRpTData" and binds that dataset to a report shown in the form's viewer. Preview
' builds a timestamped "FileOuts" name, passes it to the report as a parameter, and shows or hides
' the print and export buttons based on a global flag. A clickable label expands or collapses the
' top group box and shifts the viewer's top padding to match.
Imports MySql.Data.MySqlClient

Public Class FrmProdukSetPrint

    Dim CLSCmn As New WELTEVIK
    Dim CLSTra As New WELTEVIKTra
    Dim CLSUsr As New WELTEVIKUser
    Dim CnMySql As New MySqlConnection
    Dim cMdMySql As MySqlCommand
    Dim StrSQL As String
    Public intfprint As Integer


    Private Sub FrmProdukSetPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Only a height of exactly 50 counts as collapsed, so that case expands the box to 250.
        ' Any other height collapses it back to 50.
        If Me.UltraGroupBox1.Height = 50 Then
            Me.UltraGroupBox1.Height = 250
            Me.LblMin.Text = "-"
            Me.CRptV.DockPadding.Top = 60
        Else
            Me.LblMin.Text = "ˆ"
            Me.UltraGroupBox1.Height = 50
            Me.CRptV.DockPadding.Top = 10
        End If
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPreview.Click
        Dim cnLocal As New MySqlConnection
        Cursor = Cursors.WaitCursor

        Dim StrSQL As String = ""
        ' The connection is built from shared global server, user, password and database values.
        cnLocal = CLSCmn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim ds As New DSMaster


        Try

            cnLocal.Open()
            ' Only rows whose comp_cd equals Ps_comID are read, sorted by set_no.
            StrSQL = "SELECT   set_no, div_nm, prod_cd, prod_nm, set_desc, qty, satuan FROM ms_mstr WHERE comp_cd = @comp_cd order by set_no"
            Dim dr As MySqlDataReader
            Dim cmd As MySqlCommand
            cmd = New MySqlCommand(StrSQL, cnLocal)
            cmd.Parameters.AddWithValue("@comp_cd", Ps_comID)
            dr = cmd.ExecuteReader
            ds.Tables("Rpt_GetAllRpTData").Clear()
            Do While dr.Read
                Dim DtR As DataRow
                DtR = ds.Tables("Rpt_GetAllRpTData").NewRow()
                ' Column positions follow the SELECT order. Null text values become "" and a null
                ' qty becomes 0, so the report never receives DBNull.
                DtR.Item(0) = IIf(IsDBNull(dr.Item("set_no")), "", dr.Item("set_no"))
                DtR.Item(1) = IIf(IsDBNull(dr.Item("div_nm")), "", dr.Item("div_nm"))
                DtR.Item(2) = IIf(IsDBNull(dr.Item("prod_cd")), "", dr.Item("prod_cd"))
                DtR.Item(3) = IIf(IsDBNull(dr.Item("prod_nm")), "", dr.Item("prod_nm"))
                DtR.Item(4) = IIf(IsDBNull(dr.Item("set_desc")), "", dr.Item("set_desc"))
                DtR.Item(5) = IIf(IsDBNull(dr.Item("qty")), 0, dr.Item("qty"))
                DtR.Item(6) = IIf(IsDBNull(dr.Item("satuan")), "", dr.Item("satuan"))
                ds.Tables("Rpt_GetAllRpTData").Rows.Add(DtR)
            Loop
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("Error Message : " & ex.Message)
        End Try
        cnLocal.Close()

        Dim rpt As New RptFrmProdukSetPrint1

        Dim FileOuts As String
        ' Month, day, hours, minutes and seconds are zero-padded to two digits, so 9:05:03 gives
        ' "090503".
        FileOuts = "Produk_SET_" & Ps_comID.ToUpper().Trim() & "_" & Now.Year & Microsoft.VisualBasic.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & "_" & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Seconds, 2)

        rpt.SetDataSource(ds)
        rpt.SetParameterValue("FileOuts", FileOuts)
        CRptV.Visible = True
        SetReportSource(CRptV, rpt)
        ' Print and export are offered only when Ps_ap11 is 1. Any other value hides both buttons.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub
End Class
