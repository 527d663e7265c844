''' <summary>
''' Shows a report of the repair orders whose estimate date is today. The preview button opens its
''' own MySQL connection through F_con and reads the matching tr_order_repair rows into a DSMaster
''' dataset, turning nulls into empty strings. It then binds that dataset and a built title to an
''' RptFrmCustPrint report shown in CRptV. A toggle label collapses or expands the filter group box.
''' Print and export buttons are offered only when the server setting is "localhost".
''' </summary>
Public Class FrmCustPrint
    Dim myfc As New WELTEVIK
    Dim MyTraF As New WELTEVIKTra
    Dim MyUserF As New WELTEVIKUser
    Dim MyCon As New MySql.Data.MySqlClient.MySqlConnection
    Dim MyCmd As MySql.Data.MySqlClient.MySqlCommand
    Dim MySql As String
    Public intfprint As Integer
    Private Sub FrmCustPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' A height of 14 means the box is collapsed and 113 means it is expanded. The viewer's top
        ' padding is set to the same value so the report is never hidden under the box.
        If UltraGroupBox1.Height = 14 Then
            UltraGroupBox1.Height = 113
            LblMin.Text = "^"
            CRptV.DockPadding.Top = 113
        Else : LblMin.Text = "V"
            UltraGroupBox1.Height = 14
            CRptV.DockPadding.Top = 14
        End If
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim MyFCon As New MySql.Data.MySqlClient.MySqlConnection
        Dim MyDtr As MySql.Data.MySqlClient.MySqlDataReader
        Dim cStrSql As String

        Me.Cursor = Cursors.WaitCursor
        cStrSql = ""

        'CEK KONEKSI MYSQL 
        MyFCon = myfc.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim DSMaster As New DSMaster
        Try
            MyFCon.Open()
            ' Format gives today as yyyy-MM-dd, and the trailing % in LIKE matches any time part
            ' after that date prefix.
            cStrSql = "select noso,nopo,kdsup,nmsup,nmitem,cabang,kdc,ncabang, " & _
                       "pkb, berikutnya, ktp, kk, pajak,phone,bpb_order,qty_beli from tr_order_repair where tgl_estimate like '" & Format(Now().Date, "yyyy-MM-dd") & "%' "

            MyDtr = New MySql.Data.MySqlClient.MySqlCommand(cStrSql, MyFCon).ExecuteReader
            DSMaster.Tables("frmSched_DataGrid1").Clear()
            Do While MyDtr.Read = True
                Dim DR As DataRow = DSMaster.Tables("tr_order_repair").NewRow()
                ' IIf evaluates both branches, so the column is always read. Only the chosen value
                ' is stored, with "" replacing a database null.
                DR("noso") = IIf(IsDBNull(MyDtr!noso) = True, "", MyDtr!noso)
                DR("nopo") = IIf(IsDBNull(MyDtr!nopo) = True, "", MyDtr!nopo)
                DR("kdsup") = MyDtr!kdsup
                DR("nmsup") = IIf(IsDBNull(MyDtr!nmsup) = True, "", MyDtr!nmsup)
                DR("nmitem") = IIf(IsDBNull(MyDtr!nmitem) = True, "", MyDtr!nmitem)
                DR("cabang") = IIf(IsDBNull(MyDtr!cabang) = True, "", MyDtr!cabang)
                DR("kdc") = IIf(IsDBNull(MyDtr!kdc) = True, "", MyDtr!kdc)
                DR("ncabang") = IIf(IsDBNull(MyDtr!ncabang) = True, "", MyDtr!ncabang)
                DR("pkb") = IIf(IsDBNull(MyDtr!pkb) = True, "", MyDtr!pkb)
                DR("berikutnya") = IIf(IsDBNull(MyDtr!berikutnya) = True, "", MyDtr!berikutnya)
                DR("ktp") = IIf(IsDBNull(MyDtr!ktp) = True, "", MyDtr!ktp)
                DR("kk") = IIf(IsDBNull(MyDtr!kk) = True, "", MyDtr!kk)
                DR("pajak") = IIf(IsDBNull(MyDtr!pajak) = True, "", MyDtr!pajak)
                DR("phone") = IIf(IsDBNull(MyDtr!phone) = True, "", MyDtr!phone)
                DR("bpb_order") = IIf(IsDBNull(MyDtr!bpb_order) = True, "", MyDtr!bpb_order)
                DR("qty_beli") = IIf(IsDBNull(MyDtr!qty_beli) = True, "", MyDtr!qty_beli)
                DSMaster.Tables("tr_order_repair").Rows.Add(DR)
            Loop
            MyDtr.Close()
        Catch ex As Exception
            MessageBox.Show("Error :" & ex.Message)
        End Try
        MyFCon.Close()


        ' The report is built even if the query failed, using whatever rows were added before the
        ' error.
        Dim RptSO As RptFrmCustPrint = New RptFrmCustPrint
        Dim Title As String

        ' The title has three lines: the upper-cased company id, the date as yyyyMMdd, and the
        ' time. Right("0" & n, 2) pads the date parts, so month 3 becomes "03". The time parts are
        ' not padded, so 9 hours, 5 minutes and 7 seconds show as 9:5:7.
        Title = "" & Ps_comID.ToUpper.Trim & vbNewLine & _
           "" & Microsoft.VisualBasic.Now.Year & "" & Strings.Right("0" & Microsoft.VisualBasic.Now.Month, 2) & Strings.Right("0" & Microsoft.VisualBasic.Now.Day, 2) & vbNewLine & _
           "" & Microsoft.VisualBasic.Now.TimeOfDay.Hours & ":" & Microsoft.VisualBasic.Now.TimeOfDay.Minutes & ":" & Microsoft.VisualBasic.Now.TimeOfDay.Seconds

        Call RptSO.SetDataSource(DSMaster)
        Call RptSO.SetParameterValue("Title", Title)
        CRptV.Visible = True
        SetReportSource(CRptV, RptSO)

        ' Print and export are enabled only for a "localhost" server. For any other server both
        ' buttons are hidden.
        If Ps_Server = "localhost" Then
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
