' Lets the user pick a range of TT numbers, checks each entered number, then loads the matching
' tran_tt_import rows into the View_TTImport table of a DSBeli dataset and shows them in the CRptV
' viewer through RptFrmTTPOPrint. Pressing Enter in TBoxNo1 checks the number with FCek_TT, copies
' it into TBoxNo2 and moves focus there. Enter in TBoxNo2 checks that number and moves focus to
' BtnPreview, which builds the report. The public fields strpes, strcons and intfprint are not
' assigned in this form, so they must be set on the instance before preview.
Imports MySql.Data.MySqlClient
Public Class FrmTTPOPrint

    Dim cn As New WELTEVIK
    Dim cnTra As New WELTEVIKTra
    ''' <summary>
    ''' strpes is the error text shown when the range is reversed, and strcons becomes the report's
    ''' Judul parameter.
    ''' </summary>
    Public strpes, strcons As String
    ''' <summary>
    ''' Only the value 1 turns on the viewer's print and export buttons; any other value, including
    ''' the default 0, hides them.
    ''' </summary>
    Public intfprint As Integer

    Private Sub FrmTTPOPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmTTPOPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim FrmMdiM As FrmMain
        FrmMdiM = Me.MdiParent
        ' A parent at least 625 wide gets the fixed 574 width; a narrower parent gets its full
        ' width, and the height is always 493.
        If FrmMdiM.Width >= 625 Then
            Me.Size = New Size(574, 493)
        Else
            Me.Size = New Size(FrmMdiM.Width, 493)
        End If

        TTips.SetToolTip(TBoxNo1, "ENTER [ KE  AWAL  ]")
        TTips.SetToolTip(TBoxNo2, "ENTER [ KE  AWAL  ]")
    End Sub

    Private Sub Lblmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lblmin.Click
        ' Any height other than 48 counts as expanded and collapses the box. DockPadding moves the
        ' viewer down 54 while the box is expanded and back to 0 when collapsed.
        If UltraGroupBox1.Height = 48 Then
            UltraGroupBox1.Height = 104
            Lblmin.Text = "-"
            Me.CRptV.DockPadding.Top = 54
        Else
            Lblmin.Text = "+"
            UltraGroupBox1.Height = 48
            Me.CRptV.DockPadding.Top = 0
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-click and F4 both open the browse list for "TTP" with the current text, and
            ' the returned value replaces the text.
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("TTP", TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F4 Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("TTP", TBoxNo1.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            ' An empty start skips the check and only moves focus, which leaves the way open for
            ' the unfiltered listing in BtnPreview_Click.
            If Not TBoxNo1.Text.Trim = "" Then
                If FCek_TT(TBoxNo1.Text) = False Then
                    ErrProv.SetError(TBoxNo1, "Data TT Tidak Terdaftar")
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    ' Copying the start number into the end box gives a one-number range unless
                    ' the user changes the end.
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            TBoxNo2.Focus()
        End If
    End Sub

    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("TTP", TBoxNo2.Text)
        End If
    End Sub

    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F4 Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("TTP", TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If Not TBoxNo2.Text.Trim = "" Then
                If FCek_TT(TBoxNo2.Text) = False Then
                    ErrProv.SetError(TBoxNo2, "Data TT Tidak Terdaftar")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                End If
                ' Unlike the start box, a valid end number is not copied anywhere; focus simply
                ' moves on to BtnPreview.
                ErrProv.SetError(TBoxNo2, "")
            End If
            BtnPreview.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when tran_header has at least one row whose TT_PO_Import equals cekTT. Any
    ''' database error is shown in a message, and the count then stays 0, so the result is False.
    ''' </summary>
    Private Function FCek_TT(ByVal cekTT As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim scon As New MySqlConnection
        scon = cn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim sQl As String
        Dim hasil As Boolean = False
        Dim jmlData As Integer = 0
        sQl = "Select Count(*) As JmlData From " & _
              SvrDB_ & ".tran_header " & _
              "Where TT_PO_Import=@TTNo"
        Try
            scon.Open()
            Dim scmd As New MySqlCommand(sQl, scon)
            scmd.Parameters.AddWithValue("@TTNo", cekTT)
            Dim dtrd As MySqlDataReader = scmd.ExecuteReader
            Do While dtrd.Read
                ' Count(*) returns a single row, so the loop runs once; IIf evaluates both
                ' branches, which is harmless here.
                jmlData = IIf(IsDBNull(dtrd("JmlData")), 0, dtrd("JmlData"))
            Loop
            dtrd.Close()
        Catch myerror As Exception
            MessageBox.Show("Error Showing Data " + myerror.Message)
        End Try
        ' Close sits outside the Try so the connection is closed after an error as well.
        scon.Close()
        If jmlData > 0 Then
            hasil = True
        End If
        Me.Cursor = Cursors.Default
        Return hasil
    End Function


    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click


        ' This is a string comparison, and only TBoxNo2 is trimmed. "TT10" sorts before "TT9", so
        ' that pair is rejected. An empty end with a filled start is also rejected, because ""
        ' sorts before any text.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If
        Dim scon As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim sQl As String = ""
        scon = cn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim sNamaPer As String = cnTra.F_formcode("00001")
        Dim rptDs As New DSBeli
        Dim dataRow As DataRow
        Try
            scon.Open()
            ' If either box is empty, every row is listed. After the check above, that happens
            ' when both boxes are empty or only the start is empty.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                sQl = "SELECT TTP_No As No_TT,LEFT(TTP_Tanggal,10) AS Tgl_TT,Currency,kurs," & _
                      "Jumlah,Keterangan,Departemen,Jmlh_Acc_Dr,Jmlh_Acc_Cr "
                sQl = sQl & "FROM " & SvrDB_ & ".tran_tt_import " & _
                      "ORDER BY TTP_No ASC;"
            Else
                sQl = "SELECT TTP_No As No_TT,LEFT(TTP_Tanggal,10) AS Tgl_TT,Currency,kurs," & _
                      "Jumlah,Keterangan,Departemen,Jmlh_Acc_Dr,Jmlh_Acc_Cr "
                sQl = sQl & "FROM " & SvrDB_ & ".tran_tt_import " & _
                      "WHERE TTP_No>=@TTNo1 AND " & _
                      "TTP_No<=@TTNo2 " & _
                      "ORDER BY TTP_No ASC;"
            End If

            Dim scmd As New MySqlCommand(sQl, scon)
            scmd.Parameters.AddWithValue("@TTNo1", TBoxNo1.Text)
            scmd.Parameters.AddWithValue("@TTNo2", TBoxNo2.Text)
            Dim dtrd As MySqlDataReader = scmd.ExecuteReader

            ' Clearing first means the table holds only the rows from this run.
            rptDs.Tables("View_TTImport").Clear()
            Do While dtrd.Read
                dataRow = rptDs.Tables("View_TTImport").NewRow
                ' Values are assigned by position, so the order must match the column order of
                ' View_TTImport. NULLs become "" (Departemen becomes 0), but Tgl_TT and Keterangan
                ' are copied as they are.
                dataRow(0) = IIf(IsDBNull(dtrd("No_TT")), "", dtrd("No_TT"))
                dataRow(1) = dtrd("Tgl_TT")
                dataRow(2) = IIf(IsDBNull(dtrd("Currency")), "", dtrd("Currency"))
                dataRow(3) = IIf(IsDBNull(dtrd("Kurs")), "", dtrd("Kurs"))
                dataRow(4) = IIf(IsDBNull(dtrd("Jumlah")), "", dtrd("Jumlah"))
                dataRow(5) = dtrd("Keterangan")
                dataRow(6) = IIf(IsDBNull(dtrd("Departemen")), 0, dtrd("Departemen"))
                dataRow(7) = IIf(IsDBNull(dtrd("Jmlh_Acc_Dr")), "", dtrd("Jmlh_Acc_Dr"))
                dataRow(8) = IIf(IsDBNull(dtrd("Jmlh_Acc_Cr")), "", dtrd("Jmlh_Acc_Cr"))
                rptDs.Tables("View_TTImport").Rows.Add(dataRow)
            Loop
            dtrd.Close()
        Catch myerror As Exception
            MessageBox.Show("Error Showing Table..." + myerror.Message)
        End Try
        scon.Close()

        Dim rptDoc As New RptFrmTTPOPrint
        ' The date is zero-padded (month 3 becomes "03"), and so are the time parts, so 9:07:03
        ' gives "090703".
        Dim namaReport As String = "DAFTAR TRANSAKSI " & Ps_comID.ToUpper.Trim & _
                                   " tanggal. " & Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & _
                                   " tanggal. " & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & _
                                   Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & _
                                   Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
        ' The data source is set before the parameters. The "1" parameter gets the value that
        ' cnTra.F_formcode returned before the query ran.
        rptDoc.SetDataSource(rptDs)
        rptDoc.SetParameterValue("P_Tgl", namaReport)
        rptDoc.SetParameterValue("Judul", strcons)
        rptDoc.SetParameterValue("1", sNamaPer)

        CRptV.Visible = True
        ' The viewer is shown first and then given the filled report. The button settings below
        ' take effect on each preview.
        SetReportSource(CRptV, rptDoc)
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
