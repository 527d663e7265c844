''' <summary>
''' Shows a supplier report in the viewer CRptV, built on demand by the Preview button. The button
''' reads sup1 joined to ptgsup from MySQL and copies each row into the "Mastertable" table of a
''' DSMaster dataset, turning null fields into empty strings. It then binds that dataset to
''' RptFrmSupplierPrint, passes a period-and-timestamp caption as ParamText, and enables print and
''' export by user group. A label click collapses or expands the top group box and shifts the
''' viewer's top padding to match.
''' </summary>
Public Class FrmSupplierPrint
    Private KLib As New WELTEVIK
    Dim Ktra As New WELTEVIKTra
    Dim KUser As New WELTEVIKUser
    Dim Kcomm As MySql.Data.MySqlClient.MySqlCommand
    Dim Kcom As New MySql.Data.MySqlClient.MySqlConnection
    Dim SQLs As String
    Public intfprint As Integer
    Private Sub FrmSupplierPrint_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LblMin_Click(sender As System.Object, e As System.EventArgs) Handles LblMin.Click
        ' A height of exactly 37 counts as collapsed and expands to 119; any other height
        ' collapses to 37. Setting the viewer padding to the same height keeps the report from
        ' sliding under the group box.
        If UltraGroupBox1.Height = 37 Then
            UltraGroupBox1.Height = 119
            LblMin.Text = "_"
            CRptV.DockPadding.Top = 119
        Else
            LblMin.Text = "Hide the tool bar"
            UltraGroupBox1.Height = 37
            CRptV.DockPadding.Top = 37
        End If
    End Sub

    Private Sub BtnPreview_Click(sender As System.Object, e As System.EventArgs) Handles BtnPreview.Click
        Dim myConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim SQL As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        SQL = ""
        ' The connection comes from the shared server, user and database settings, and is only
        ' opened inside the Try.
        myConnection = KLib.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        '=================================================================================================
        Dim DS As New DSMaster
        Try
            myConnection.Open()
            ' The WHERE join is an inner join, so a supplier whose PtgCode has no matching ptgsup
            ' Kode is left out of the report.
            SQL = "SELECT sup1.*, ptgsup.* FROM sup1, ptgsup WHERE " & vbNewLine & _
            "sup1.PtgCode = ptgsup.Kode"
            '============================================================
            Dim Mcommand As New MySql.Data.MySqlClient.MySqlCommand
            Mcommand = New MySql.Data.MySqlClient.MySqlCommand(SQL, myConnection)
            '============================================================
            Dim myReader As MySql.Data.MySqlClient.MySqlDataReader
            myReader = Mcommand.ExecuteReader
            ' Clearing first means a repeated preview replaces the earlier rows instead of adding
            ' to them.
            DS.Tables("Mastertable").Clear()
            Do While myReader.Read()
                Dim DR As DataRow
                DR = DS.Tables("Mastertable").NewRow
                ' Every null column becomes "", so the report never receives DBNull for these
                ' fields.
                DR("Uraian") = IIf(IsDBNull(myReader.Item("Uraian")) = True, "", myReader.Item("Uraian"))
                DR("Alamat") = IIf(IsDBNull(myReader.Item("Alamat")) = True, "", myReader.Item("Alamat"))
                DR("Penanggung_JWB") = IIf(IsDBNull(myReader.Item("Penanggung_JWB")) = True, "", myReader.Item("Penanggung_JWB"))
                DR("QSold") = IIf(IsDBNull(myReader.Item("QSold")) = True, "", myReader.Item("QSold"))
                DR("Qty1") = IIf(IsDBNull(myReader.Item("Qty1")) = True, "", myReader.Item("Qty1"))
                DR("Qty2") = IIf(IsDBNull(myReader.Item("Qty2")) = True, "", myReader.Item("Qty2"))
                DR("ASet") = IIf(IsDBNull(myReader.Item("ASet")) = True, "", myReader.Item("ASet"))
                DR("Sales") = IIf(IsDBNull(myReader.Item("Sales")) = True, "", myReader.Item("Sales"))
                DR("QPurch") = IIf(IsDBNull(myReader.Item("QPurch")) = True, "", myReader.Item("QPurch"))
                DR("AccCode") = IIf(IsDBNull(myReader.Item("AccCode")) = True, "", myReader.Item("AccCode"))
                DR("PtgCode") = IIf(IsDBNull(myReader.Item("PtgCode")) = True, "", myReader.Item("PtgCode"))
                ' Ptg is filled from the reader column named Uraian1, not from Uraian.
                DR("Ptg") = IIf(IsDBNull(myReader.Item("Uraian1")) = True, "", myReader.Item("Uraian1"))
                DS.Tables("Mastertable").Rows.Add(DR)
            Loop
            myReader.Close()
        Catch ex As Exception
            ' After this message the method carries on, so the report is still shown with whatever
            ' rows were loaded before the error, possibly none.
            MessageBox.Show("Proses Persiapan Laporan Gagal " & ex.Message)
        End Try
        ' This line runs after both the Try and the Catch, so the connection is closed on success
        ' and on failure.
        myConnection.Close()
        '====================================================
        Dim rptdoc As New RptFrmSupplierPrint
        Dim PName As String
        ' The caption is the first four characters of Periode_, a line break, today as year plus
        ' zero-padded month and day, then year/month/day and hours:minutes:seconds unpadded; month
        ' 7 appears as "07" in the first part and "7" in the second.
        PName = "Tahun " & Microsoft.VisualBasic.Left(Periode_, 4).ToUpper.Trim & "," & vbNewLine & Now.Year & _
                Microsoft.VisualBasic.Right("0" & Now.Month, 2) & _
                Microsoft.VisualBasic.Right("0" & Now.Day, 2) & "," & Now.Year & "/" & Now.Month & "/" & Now.Day & "," & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds
        rptdoc.SetDataSource(DS)
        rptdoc.SetParameterValue("ParamText", PName)
        '====================================================
        CRptV.Visible = True
        SetReportSource(CRptV, rptdoc)
        ' Only group id "001" (Ps_ID10) may print or export; other groups can view only. This is set
        ' again on every preview.
        If Ps_ID10 = "001" Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Btnexit_Click(sender As System.Object, e As System.EventArgs) Handles Btnexit.Click
        Close()
    End Sub
End Class
