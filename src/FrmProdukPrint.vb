' Loads the products of the current store from MySQL into a DSMaster dataset and shows them in one
' of three report layouts in the CRptV viewer. BtnPreview_Click does all of it: it opens a
' connection from MyWELTEVIK.F_con, fills the "Produk" table, then binds the report chosen by
' RBtn1, RBtn2 or RBtn3. The same dataset goes to each layout, with a timestamp text passed as the
' "Templating" parameter. LblMin only switches the option panel between two heights.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Public Class FrmProdukPrint
    ''' <summary>
    ''' Only this field is used in the shown code, to build the preview connection.
    ''' </summary>
    Dim MyWELTEVIK As New WELTEVIK
    Dim MyTra As New WELTEVIKTra
    Dim MyUser As New WELTEVIKUser
    Dim MyCon As New MySqlConnection
    Dim MyCmd As MySqlCommand
    Dim MyStr As String
    Public intfprint As Integer

    Private Sub FrmProdukPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Any height other than 108 counts as expanded, so a click then collapses the panel to 108 and
    ''' removes the viewer's top padding.
    ''' </summary>
    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        If UltraGroupBox1.Height = 108 Then
            UltraGroupBox1.Height = 147
            LblMin.Text = "..."
            CRptV.DockPadding.Top = 32
        Else
            LblMin.Text = "."
            UltraGroupBox1.Height = 108
            CRptV.DockPadding.Top = 0
        End If
    End Sub

    ''' <summary>
    ''' If loading fails, the error is shown and the method still binds the report, with whatever
    ''' rows were added before the failure.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim myConPrint As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor

        Dim MyStr As String = ""
        Dim mycd As MySqlCommand
        Dim myrd As MySqlDataReader

        myConPrint = MyWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim MyDS As New DSMaster
        Dim MyDt As DataRow
        Try
            myConPrint.Open()

            ' The inner join leaves out products whose planform_code has no match in
            ' planform_data, and @store_code limits rows to the current KodeCabang.
            MyStr = "select produk.*, planform_data.name as name from produk inner join planform_data on planform_data.code=produk.planform_code where produk.store_code=@store_code "

            mycd = New MySqlCommand(MyStr, myConPrint)
            mycd.Parameters.AddWithValue("@store_code", KodeCabang)
            myrd = mycd.ExecuteReader

            ' Clearing first stops a second preview from adding the same products again.
            MyDS.Tables("Produk").Clear()
            Do While myrd.Read
                MyDt = MyDS.Tables("Produk").NewRow
                ' Source columns go into DSMaster columns with unrelated names, so the report
                ' layouts must read, for example, the product code from Active_st and deleted_st
                ' from Name.
                MyDt.Item("Active_st") = IIf(IsDBNull(myrd.Item("code")), "", myrd.Item("code"))
                MyDt.Item("Catatan") = IIf(IsDBNull(myrd.Item("name")), "", myrd.Item("name"))
                MyDt.Item("Tgl_report") = IIf(IsDBNull(myrd.Item("created_date")), "", myrd.Item("created_date"))
                MyDt.Item("Tgl_posting1") = IIf(IsDBNull(myrd.Item("last_updated_date")), "", myrd.Item("last_updated_date"))
                MyDt.Item("Tgl_posting2") = IIf(IsDBNull(myrd.Item("deleted_date")), "", myrd.Item("deleted_date"))
                MyDt.Item("Name") = IIf(IsDBNull(myrd.Item("deleted_st")), 0, myrd.Item("deleted_st"))
                MyDt.Item("Note") = IIf(IsDBNull(myrd.Item("sort")), "", myrd.Item("sort"))
                ' A null active_st becomes 0, which CStr turns into "0", so a product with no
                ' status is shown as "Non Active".
                If CStr(IIf(IsDBNull(myrd.Item("active_st")), 0, myrd.Item("active_st"))) = "0" Then
                    MyDt.Item("Distributor") = "Non Active"
                Else
                    MyDt.Item("Distributor") = "Active"
                End If
                ' The same test on deleted_st gives "Confirmed" only for "0" or null, and
                ' "Unconfirmed" for any other value.
                If CStr(IIf(IsDBNull(myrd.Item("deleted_st")), 0, myrd.Item("deleted_st"))) = "0" Then
                    MyDt.Item("Confirmed") = "Confirmed"
                Else
                    MyDt.Item("Confirmed") = "Unconfirmed"
                End If
                MyDS.Tables("Produk").Rows.Add(MyDt)
            Loop
            myrd.Close()

        Catch ex As Exception
            MessageBox.Show("Error on " + ex.Message)
        End Try
        ' The connection is closed after the Try block, whether or not the load succeeded.
        myConPrint.Close()
        If RBtn1.Checked = True Then

            ' Month and day are padded to two digits but the time is not, so month 3, day 7 at
            ' 9:05:02 gives the year, then "0307JURNAL9:5:2".
            Dim myTamplating As String = DateTime.Now.Year & Microsoft.VisualBasic.Right("0" & DateTime.Now.Month, 2) & Microsoft.VisualBasic.Right("0" & DateTime.Now.Day, 2) & "JURNAL" & DateTime.Now.TimeOfDay.Hours & ":" & DateTime.Now.TimeOfDay.Minutes & ":" & DateTime.Now.TimeOfDay.Seconds
            Dim MyRpt As New RptFrmProdukPrint1
            MyRpt.SetDataSource(MyDS)
            MyRpt.SetParameterValue("Templating", myTamplating)

            CRptV.Visible = True
            SetReportSource(CRptV, MyRpt)

            ' Printing and exporting stay enabled only when the login box holds exactly
            ' "PENGGUNA1", and the test is case-sensitive.
            If FrmLogin.TxtUser.Text = "PENGGUNA1" Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If
        ' Each option is checked separately, so if more than one were set, the later block's
        ' report would replace the earlier one in the viewer.
        If RBtn2.Checked = True Then

            Dim myTamplating As String = DateTime.Now.Year & Microsoft.VisualBasic.Right("0" & DateTime.Now.Month, 2) & Microsoft.VisualBasic.Right("0" & DateTime.Now.Day, 2) & "JURNAL" & DateTime.Now.TimeOfDay.Hours & ":" & DateTime.Now.TimeOfDay.Minutes & ":" & DateTime.Now.TimeOfDay.Seconds
            Dim MyRpt As New RptFrmProdukPrint2
            MyRpt.SetDataSource(MyDS)
            MyRpt.SetParameterValue("Templating", myTamplating)

            CRptV.Visible = True
            SetReportSource(CRptV, MyRpt)
            If FrmLogin.TxtUser.Text = "PENGGUNA1" Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If
        If RBtn3.Checked = True Then

            Dim myTamplating As String = DateTime.Now.Year & Microsoft.VisualBasic.Right("0" & DateTime.Now.Month, 2) & Microsoft.VisualBasic.Right("0" & DateTime.Now.Day, 2) & "JURNAL" & DateTime.Now.TimeOfDay.Hours & ":" & DateTime.Now.TimeOfDay.Minutes & ":" & DateTime.Now.TimeOfDay.Seconds
            Dim MyRpt As New RptFrmProdukPrint3
            MyRpt.SetDataSource(MyDS)
            MyRpt.SetParameterValue("Templating", myTamplating)

            CRptV.Visible = True
            SetReportSource(CRptV, MyRpt)
            If FrmLogin.TxtUser.Text = "PENGGUNA1" Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If

        ' The cursor is reset here even when loading failed, because the error is caught above.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub
End Class
