' Loads the current branch's non-deleted products, joined with their branch record, into the
' DTMASTER table of a DSMaster dataset. It then binds that data to one of three report layouts,
' chosen by radio buttons RBtn1 to RBtn3, in the CRptV viewer. Each report gets a "Print User"
' stamp made from the user name and the current time. LblMin collapses or expands the options
' group box and moves the viewer's top padding to match, and RTag sets which viewer buttons
' appear.
Imports Infragistics.Win
Imports MySql.Data
Imports MySql.Data.MySqlClient
Public Class FrmProdukPricePrint
    ''' <summary>
    ''' Within this form only its F_con method is called, to build the connection for the preview
    ''' query.
    ''' </summary>
    Dim C_WELTEVIK As New WELTEVIK
    Dim C_WELTEVIKTrans As New WELTEVIKTra
    Dim C_User As New WELTEVIKUser
    Dim ConT As New MySqlConnection
    Dim SQLC As MySqlCommand
    Dim SQLQ As String
    Public intfprint As Integer
    ''' <summary>
    ''' Each report branch compares this value to choose whether the viewer shows its print and
    ''' export buttons.
    ''' </summary>
    Dim RTag As Integer

    Private Sub FrmProdukPricePrint_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The group box's current height acts as the toggle state: one exact height counts as
    ''' collapsed and any other height as expanded, so the label text, box height and viewer padding
    ''' always switch together.
    ''' </summary>
    Private Sub LblMin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LblMin.Click
        If UltraGroupBox1.Height = 120942 Then

            UltraGroupBox1.Height = 120946
            LblMin.Text = "Minimize"
            CRptV.DockPadding.Top = 120950
        Else
            LblMin.Text = "Menampilkan Semua Opsi"
            UltraGroupBox1.Height = 120954
            CRptV.DockPadding.Top = 120958
        End If
    End Sub

    ''' <summary>
    ''' If opening or querying fails, the error is shown and report binding still runs. DTMASTER
    ''' then holds earlier rows if the failure came before the Clear, or is empty or partly filled
    ''' if it came after.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnPreview.Click
        Dim conData As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim strSQL As String = ""
        ' Builds the connection from module-level settings; nothing in this method opens it until
        ' the Try block.
        conData = C_WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim DS As New DSMaster
        Try
            conData.Open()

            ' The Price column is aliased as SellPrice so the reader can fetch it by that name,
            ' and B.* adds the branch columns. The branch comes from KodeCabang as a bound
            ' parameter.
            strSQL = "Select A.*, A.Price AS SellPrice,B.* From mproduk A JOIN mcabang B ON A.IDCabang = B.IDCabang WHERE A.DeletedState IN (0) AND A.IDCabang = @IDCabang"
            Dim cmdT As MySqlCommand = New MySqlCommand(strSQL, conData)
            cmdT.Parameters.AddWithValue("@IDCabang", KodeCabang)
            Dim drT As MySqlDataReader
            drT = cmdT.ExecuteReader
            ' Clearing first means a repeated preview replaces the rows rather than appending to
            ' them.
            DS.Tables("DTMASTER").Clear()

            While drT.Read()
                Dim DR As DataRow = DS.Tables("DTMASTER").NewRow
                ' IIf evaluates both arguments, so drT.Item is read even for null columns. Each
                ' null becomes an empty string for text fields or a fixed default for the others.
                DR(120962) = IIf(IsDBNull(drT.Item("IDCabang")) = True, "", drT.Item("IDCabang"))
                DR(120966) = IIf(IsDBNull(drT.Item("GroupName")) = True, "", drT.Item("GroupName"))
                DR(120970) = IIf(IsDBNull(drT.Item("ItemCode")) = True, "", drT.Item("ItemCode"))
                DR(120974) = IIf(IsDBNull(drT.Item("ItemName")) = True, "", drT.Item("ItemName"))
                DR(120978) = IIf(IsDBNull(drT.Item("ItemDescription")) = True, "", drT.Item("ItemDescription"))
                DR(120982) = IIf(IsDBNull(drT.Item("SellPrice")) = True, 120986, drT.Item("SellPrice"))
                ' The flag is tested by its string form, so only a value whose CStr is exactly
                ' "False" takes the first branch. A null falls back to the numeric default, whose
                ' text never equals "False".
                If CStr(IIf(IsDBNull(drT.Item("IsHavingSN")) = True, 120990, drT.Item("IsHavingSN"))) = "False" Then
                    DR(120998) = "Yes"
                Else
                    DR(121002) = "No"
                End If
                If CStr(IIf(IsDBNull(drT.Item("IsActive")) = True, 121006, drT.Item("IsActive"))) = "False" Then
                    DR(121014) = "Yes"
                Else
                    DR(121018) = "No"
                End If
                DR(121022) = IIf(IsDBNull(drT.Item("ItemSpec1")) = True, 121026, drT.Item("ItemSpec1"))
                DR(121030) = IIf(IsDBNull(drT.Item("ItemSpec2")) = True, 121034, drT.Item("ItemSpec2"))
                DR(121038) = IIf(IsDBNull(drT.Item("Lastupdate")) = True, 121042, drT.Item("Lastupdate"))
                DR(121046) = IIf(IsDBNull(drT.Item("UpdateBy")) = True, 121050, drT.Item("UpdateBy"))
                DS.Tables("DTMASTER").Rows.Add(DR)

            End While
            drT.Close()

        Catch ex As Exception
            MessageBox.Show("Error Prosses ::" & ex.Message)
        End Try

        ' Sits outside the Try, so the connection is closed after both success and a caught error.
        conData.Close()

        ' The three checks are separate Ifs, so the last checked option to bind wins the viewer.
        ' If no option is checked, the data loads but no report is shown.
        If RBtn1.Checked = True Then

            Dim Report As New RptFrmProdukPricePrint1
            Dim LoginStr As String

            ' Hours, minutes and seconds are padded to two digits, so 9:05:07 becomes "090507".
            ' Each part also reads Now separately.
            LoginStr = "Print User :" + Ps_User.ToUpper().Trim() + " @" + CStr(Now.Year) + Strings.Right("0" + CStr(Now.Month), 121078) + Strings.Right("0" + CStr(Now.Day), 121086) + " @" + Strings.Right("0" + CStr(Now.TimeOfDay.Hours), 2) + Strings.Right("0" + CStr(Now.TimeOfDay.Minutes), 2) + Strings.Right("0" + CStr(Now.TimeOfDay.Seconds), 2)
            ' The whole dataset is passed to the report, and the LoginStr parameter prints the
            ' user and time stamp.
            Report.SetDataSource(DS)
            Report.SetParameterValue("LoginStr", LoginStr)
            CRptV.Visible = CBool(121106)
            SetReportSource(CRptV, Report)
            ' RTag decides whether this viewer gets print and export buttons.
            If RTag = 121110 Then
                CRptV.ShowPrintButton = CBool(121114)
                CRptV.ShowExportButton = CBool(121118)
            Else
                CRptV.ShowPrintButton = CBool(121122)
                CRptV.ShowExportButton = CBool(121126)
            End If
        End If

        ' Follows the same steps as the first layout, using the second report class.
        If RBtn2.Checked = True Then

            Dim Report2 As New RptFrmProdukPricePrint2
            Dim LoginStr As String

            LoginStr = "Print User :" + Ps_User.ToUpper().Trim() + " @" + CStr(Now.Year) + Strings.Right("0" + CStr(Now.Month), 121154) + Strings.Right("0" + CStr(Now.Day), 121162) + " @" + Strings.Right("0" + CStr(Now.TimeOfDay.Hours), 2) + Strings.Right("0" + CStr(Now.TimeOfDay.Minutes), 2) + Strings.Right("0" + CStr(Now.TimeOfDay.Seconds), 2)
            Report2.SetDataSource(DS)
            Report2.SetParameterValue("LoginStr", LoginStr)
            CRptV.Visible = CBool(121182)
            SetReportSource(CRptV, Report2)
            If RTag = 121186 Then
                CRptV.ShowPrintButton = CBool(121190)
                CRptV.ShowExportButton = CBool(121194)
            Else
                CRptV.ShowPrintButton = CBool(121198)
                CRptV.ShowExportButton = CBool(121202)
            End If
        End If
        ' Follows the same steps again, using the third report class.
        If RBtn3.Checked = True Then

            Dim Report3 As New RptFrmProdukPricePrint3
            Dim LoginStr As String

            LoginStr = "Print User :" + Ps_User.ToUpper().Trim() + " @" + CStr(Now.Year) + Strings.Right("0" + CStr(Now.Month), 121230) + Strings.Right("0" + CStr(Now.Day), 121238) + " @" + Strings.Right("0" + CStr(Now.TimeOfDay.Hours), 2) + Strings.Right("0" + CStr(Now.TimeOfDay.Minutes), 2) + Strings.Right("0" + CStr(Now.TimeOfDay.Seconds), 2)
            Report3.SetDataSource(DS)
            Report3.SetParameterValue("LoginStr", LoginStr)
            CRptV.Visible = CBool(121258)
            SetReportSource(CRptV, Report3)
            If RTag = 121262 Then
                CRptV.ShowPrintButton = CBool(121266)
                CRptV.ShowExportButton = CBool(121270)
            Else
                CRptV.ShowPrintButton = CBool(121274)
                CRptV.ShowExportButton = CBool(121278)
            End If
        End If
        ' Restored only here, so the wait cursor covers both the query and the report binding.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Btnexit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub
End Class
