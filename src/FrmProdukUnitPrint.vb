' Loads every row of the tbm_produk table into a report dataset and shows it in the form's report
' viewer. The preview button opens its own connection and copies each product row into the
' Ds_FrmProdukUnitPrint table, filling empty values with defaults. It then binds the dataset and a
' date-stamped title to the report, and shows the print and export buttons only for the
' Administrator group. The small label collapses or expands the options group box, and the exit
' button closes the form.
Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient.MySqlCommand
Imports MySql.Data.MySqlClient.MySqlException
Imports MySql.Data.MySqlClient.MySqlError
Public Class FrmProdukUnitPrint
    Inherits System.Windows.Forms.Form
    Private ObjWeltevik As WELTEVIK = New WELTEVIK
    Private ObjWeltevikTra As WELTEVIKTra = New WELTEVIKTra
    Private ObjWeltevikUser As WELTEVIKUser = New WELTEVIKUser
    Dim CnDb As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection
    Dim CmDb As MySql.Data.MySqlClient.MySqlCommand
    Dim StrSql As String
    Public intfprint As Integer

    Private Sub FrmProdukUnitPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Private Sub LblMin_Click(sender As Object, e As EventArgs) Handles LblMin.Click
        ' The toggle tests for a height of exactly 125, so any other height takes the Else branch
        ' and expands the box. One click at 125 shrinks it to 55 and shows "V", and the next click
        ' restores 125 and "_".
        If UltraGroupBox1.Height = 125 Then
            UltraGroupBox1.Height = 55
            LblMin.Text = "V"
            ' The viewer's top padding follows the box, 20 when collapsed and 10 when expanded.
            CRptV.DockPadding.Top = 20
        Else
            LblMin.Text = "_"
            UltraGroupBox1.Height = 125
            CRptV.DockPadding.Top = 10
        End If
    End Sub

    Private Sub BtnPreview_Click(sender As Object, e As EventArgs) Handles BtnPreview.Click
        ' These locals hide the form-level fields of the same names inside this handler.
        Dim CnDb As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection
        Dim CmDb As MySql.Data.MySqlClient.MySqlCommand
        Dim CmdReader As MySql.Data.MySqlClient.MySqlDataReader
        Me.Cursor = Cursors.WaitCursor
        Dim StrSql As String = ""
        CnDb = ObjWeltevik.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim DsReports As New DSMaster
        Dim NewRow As DataRow
        Try
            CnDb.Open()
            StrSql = "SELECT tbm_produk.vcProdukNm, tbm_produk.vnHarga1, tbm_produk.vnHarga2, tbm_produk.vnHarga3, " & _
                "tbm_produk.chVal, tbm_produk.NmUser " & _
                "FROM tbm_produk"
            CmDb = New MySql.Data.MySqlClient.MySqlCommand(StrSql, CnDb)
            CmdReader = CmDb.ExecuteReader
            ' Clearing first stops a repeated preview from adding rows on top of the previous
            ' run's rows.
            DsReports.Tables("Ds_FrmProdukUnitPrint").Clear()
            Do While CmdReader.Read
                NewRow = DsReports.Tables("Ds_FrmProdukUnitPrint").NewRow
                ' Null text and price columns become an empty string, while a null chVal becomes
                ' "Harga". IIf evaluates both of its branches on every call.
                NewRow("vcProdukNm") = IIf( _
                    IsDBNull(CmdReader("vcProdukNm")) = True, "", CmdReader("vcProdukNm"))
                NewRow("vnHarga1") = IIf( _
                    IsDBNull(CmdReader("vnHarga1")) = True, "", CmdReader("vnHarga1"))
                NewRow("vnHarga2") = IIf( _
                    IsDBNull(CmdReader("vnHarga2")) = True, "", CmdReader("vnHarga2"))
                NewRow("vnHarga3") = IIf( _
                    IsDBNull(CmdReader("vnHarga3")) = True, "", CmdReader("vnHarga3"))
                NewRow("chVal") = IIf( _
                   IsDBNull(CmdReader("chVal")) = True, "Harga", CmdReader("chVal"))
                DsReports.Tables("Ds_FrmProdukUnitPrint").Rows.Add(NewRow)
            Loop
            CmdReader.Close()
        Catch ex As Exception
            MessageBox.Show("MySQL Error " + ex.Message)
        End Try
        CnDb.Close()
        Dim Rpts As New RptFrmProdukUnitPrint1
        ' Month and day are padded to two digits, so 3 becomes "03". Hour, minute and second are
        ' padded the same way, so 9:05:07 gives "090507".
        Dim StrTitle As String = "TITLE PRINT" + CStr(Now.Year) + Microsoft.VisualBasic.Right("0" + CStr(Now.Month), 2) + Microsoft.VisualBasic.Right("0" + CStr(Now.Day), 2) + "TITLE TIME" + Microsoft.VisualBasic.Right("0" + CStr(Now.TimeOfDay.Hours), 2) + Microsoft.VisualBasic.Right("0" + CStr(Now.TimeOfDay.Minutes), 2) + Microsoft.VisualBasic.Right("0" + CStr(Now.TimeOfDay.Seconds), 2)
        Rpts.SetDataSource(DsReports)
        Rpts.SetParameterValue("TitlePrint", StrTitle)
        CRptV.Visible = True
        SetReportSource(CRptV, Rpts)
        ' The group name must match "Administrator" exactly. Every other group can view the report
        ' but cannot print or export it.
        If Ps_Group = "Administrator" Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Btnexit_Click(sender As Object, e As EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub
End Class
