' Lets the user pick a date range and shows a stock-card report of SM_T rows for that range in the
' embedded report viewer. Each date box can be filled from the TGLKRM browse list with a right
' click or F9. On Enter, CekTanggal checks the typed value against TGLKRM. BtnPreview reads the
' matching SM_T rows into the DSADM table of DSproduksi1. It then binds that dataset to the
' report, together with a generated title and the strcons text. The public fields strpes, strcons
' and intfprint are read only during preview, so they must hold their values before the button is
' clicked.
Imports MySql.Data.MySqlClient
Public Class FrmSMPrint
    Dim F_Tra As New WELTEVIK
    Dim F_WELTEVIK As New WELTEVIKTra
    ''' <summary>
    ''' strpes is the error text shown when the range is reversed, and strcons is passed to the
    ''' report as its "Prs" parameter.
    ''' </summary>
    Public strpes, strcons As String
    ''' <summary>
    ''' Only the value 1 shows the print and export buttons; any other value, including the default
    ''' 0, hides them.
    ''' </summary>
    Public intfprint As Integer
    Public DSproduksi1 As New DSProduksi
    Private Sub FrmSMPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so returning to this MDI child always puts the cursor back on
        ' the start date.
        TBoxNo1.Focus()
    End Sub
    Private Sub FrmSMPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FrmUtama As FrmMain = Me.MdiParent
        ' The width is capped at 1060 but shrinks to the MDI parent when the parent is narrower;
        ' the height is always 169.
        If FrmUtama.Width >= 1060 Then
            Me.Size = New Size(1060, 169)
        Else
            Me.Size = New Size(FrmUtama.Width, 169)
        End If
        TTips.SetToolTip(TBoxNo1, "Wajib Input")
        TTips.SetToolTip(TBoxNo2, "Wajib Input")
    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Toggles the filter panel between 150 and 30 pixels high. The viewer's top padding
        ' follows it (4 or 4 + 146 = 150), so the report starts just below the panel.
        If UltraGroupBox1.Height = 150 Then
            UltraGroupBox1.Height = 30
            LblMin.Text = "+"
            CRptV.DockPadding.Top = 4
        Else
            LblMin.Text = "_"
            UltraGroupBox1.Height = 150
            CRptV.DockPadding.Top = 4 + 146
        End If
    End Sub

#Region "Browzer"

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("TGLKRM", TBoxNo1.Text)
        End If
    End Sub
    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F9 Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("TGLKRM", TBoxNo1.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            ' An empty start date is allowed and just moves on. A date found in TGLKRM is also
            ' copied into the end box as a one-day default range. An unknown date is cleared and
            ' focus stays here.
            If TBoxNo1.Text.Trim <> "" Then
                If Not CekTanggal(TBoxNo1.Text) Then
                    ErrProv.SetError(TBoxNo1, "* Wajib diisi / Dengan Nilai Yang ada di Database")
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Return
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            TBoxNo2.Focus()
        End If

    End Sub
    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("TGLKRM", TBoxNo2.Text)
        End If
    End Sub
    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F9 Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("TGLKRM", TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo2.Text.Trim <> "" Then
                If Not CekTanggal(TBoxNo2.Text) Then
                    ErrProv.SetError(TBoxNo2, "* Wajib diisi / Dengan Nilai Yang ada di Database")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Return
                End If
                ErrProv.SetError(TBoxNo2, "")
            End If
            BtnPreview.Focus()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns True only if a TGLKRM row with this TGL exists and its TGL value, converted with
    ''' CInt, is above zero. A null TGL counts as 0, and if rows repeat, the last one read decides.
    ''' If the query fails, a message is shown and the result stays False.
    ''' </summary>
    Private Function CekTanggal(ByVal XTgl As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim MyCon = New MySqlConnection
        MyCon = F_Tra.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim sSql As String : Dim Jm As Integer = 0
        CekTanggal = False
        sSql = "SELECT * FROM " & SvrDB_ & ".TGLKRM Where TGL=@Tgl ; "
        Try
            MyCon.Open()
            Dim MyReader As MySqlDataReader
            Dim MyCmd As New MySqlCommand(sSql, MyCon)
            MyCmd.Parameters.AddWithValue("@Tgl", XTgl)
            MyReader = MyCmd.ExecuteReader
            While MyReader.Read
                Jm = CInt(IIf(IsDBNull(MyReader("TGL")), 0, MyReader("TGL")))
            End While
            MyReader.Close()
        Catch ex As Exception
            MessageBox.Show("Gagal !! Melihat Data Tanggal." & ex.Message)
        End Try
        ' Closed outside the Try, so the connection is released on both the success and the error
        ' path.
        MyCon.Close()
        If Jm > 0 Then CekTanggal = True
        Me.Cursor = Cursors.Default
    End Function
    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' This is a plain string comparison. If the start box is filled and the end box is blank,
        ' "" sorts first and this branch fires. So the unfiltered query below only runs when the
        ' start box is blank.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Return
        End If
        Dim MyCon = New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim Sql As String = ""
        Dim st As String
        MyCon = F_Tra.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            MyCon.Open()
            ' When either box is blank, every SM_T row is read and the two parameters added below
            ' are not used by the SQL.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                Sql = "SELECT * "
                Sql = Sql & "FROM " & SvrDB_ & ".SM_T ORDER BY TGL;"
            Else
                Sql = "SELECT * "
                Sql = Sql & "FROM " & SvrDB_ & ".SM_T WHERE TGL BETWEEN @Tgl1 AND @Tgl2 ORDER BY TGL;"
            End If
            Dim MyReader As MySqlDataReader
            Dim MyCmd As New MySqlCommand(Sql, MyCon)
            MyCmd.Parameters.AddWithValue("@Tgl1", TBoxNo1.Text)
            MyCmd.Parameters.AddWithValue("@Tgl2", TBoxNo2.Text)
            MyReader = MyCmd.ExecuteReader
            ' Cleared first, so clicking Preview again replaces the rows instead of appending to
            ' them.
            DSproduksi1.Tables("DSADM").Clear()
            ' The code is fetched once and prefixed to every BPB value, so a BPB of "12" becomes
            ' st & "_12".
            st = F_WELTEVIK.F_formcode("QDO")
            While MyReader.Read
                Dim MyRow As DataRow
                MyRow = DSproduksi1.Tables("DSADM").NewRow
                ' Null columns become "" for text fields and 0 for UNIT and ZAT2. FR1 is copied
                ' as-is, without a null check.
                MyRow("TGL") = IIf(IsDBNull(MyReader("TGLKRM")), "", MyReader("TGLKRM"))
                MyRow("FR1") = MyReader("FR1")
                MyRow("FR2") = IIf(IsDBNull(MyReader("FR2")), "", MyReader("FR2"))
                MyRow("BPB") = st & "_" & IIf(IsDBNull(MyReader("BPB")), "", MyReader("BPB"))
                ' Both parts are joined with " / ", so a null NMPO still leaves the separator, for
                ' example "A1 / ".
                MyRow("NOPO") = IIf(IsDBNull(MyReader("NOPO")), "", MyReader("NOPO")) & " / " & IIf(IsDBNull(MyReader("NMPO")), "", MyReader("NMPO"))
                MyRow("KODESUPP") = IIf(IsDBNull(MyReader("KODESUPP")), "", MyReader("KODESUPP"))
                MyRow("KODEBRG") = IIf(IsDBNull(MyReader("KODEBRG")), "", MyReader("KODEBRG"))
                MyRow("NAMABRG") = IIf(IsDBNull(MyReader("NAMABRG")), "", MyReader("NAMABRG"))
                MyRow("UNIT") = IIf(IsDBNull(MyReader("UNIT")), 0, MyReader("UNIT"))

                MyRow("SATUAN") = IIf(IsDBNull(MyReader("SATUAN")), "", MyReader("SATUAN"))
                MyRow("ZAT2") = IIf(IsDBNull(MyReader("ZAT2")), 0, MyReader("ZAT2"))
                MyRow("NOBRG") = IIf(IsDBNull(MyReader("NOBRG")), "", MyReader("NOBRG"))
                MyRow("KET") = IIf(IsDBNull(MyReader("KET")), "", MyReader("KET"))
                MyRow("TGLIN") = IIf(IsDBNull(MyReader("TGLIN")), "", MyReader("TGLIN"))

                DSproduksi1.Tables("DSADM").Rows.Add(MyRow)
            End While
            MyReader.Close()
        Catch Ex As Exception
            MessageBox.Show("Gagal !! Membuat Data SM_T." & Ex.Message)
        End Try
        MyCon.Close()
        ' The report is built even when the query failed, and then it shows whatever rows DSADM
        ' holds.
        Dim RptFrmSMTPrint As New RptFrmSMPrint
        ' The date and time parts are padded, so 9:05:03 gives "090503", and
        ' month 3 and day 5 give "0305".
        Dim Jdl As String = "KARTU PERSEDIAAN - " & Ps_comID.ToUpper.Trim & ", " & Now.Year _
                       & Microsoft.VisualBasic.Right("00" & Now.Month, 2) _
                       & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & ", " _
                       & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Seconds, 2)
        ' The whole dataset is bound, and the report reads its DSADM table.
        RptFrmSMTPrint.SetDataSource(DSproduksi1)
        RptFrmSMTPrint.SetParameterValue("Jdl", Jdl)
        RptFrmSMTPrint.SetParameterValue("Prs", strcons)
        CRptV.Visible = True
        SetReportSource(CRptV, RptFrmSMTPrint)
        If intfprint = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

End Class
