' Lets the user choose a range of sales invoice numbers and previews those invoices as a report.
' When Enter is pressed, FALLAMA checks the number in each box against TRNPENJUALAN, and a valid
' start number is copied into the end box as the default end of the range. The preview button then
' reads the matching invoices, joined to their MSCUSTOMER and MSTRANS rows, into the TableFPJ
' table of a DSJual dataset. It passes that dataset to RptFrmPerlunasanFakturPrint with a print
' stamp, strcons and a form code, and shows the report in CRptV. Both queries filter on KD_TK and
' open their own connection from the shared Ps_ server settings.
Imports MySql.Data.MySqlClient

Public Class FrmPerlunasanFakturPrint
    Private M_F As New WELTEVIK
    Private m_Fs As New WELTEVIKTra
    ''' <summary>
    ''' strpes is the error text shown when the end number sorts before the start number; strcons is
    ''' passed unchanged into the report's CONS parameter.
    ''' </summary>
    Public strpes, strcons As String
    ''' <summary>
    ''' Only the value 1 shows the viewer's print and export buttons; any other value, including the
    ''' default 0, hides them.
    ''' </summary>
    Public intfprint As Integer
    ' The invoice number prefix the checks and the report keep to (none: every number).
    Dim KD_TK As String = ""
    ''' <summary>
    ''' Runs on every activation, so returning to this form puts the cursor back in the start box.
    ''' </summary>
    Private Sub FrmPerlunasanFakturPrint_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        TBoxNo1.Focus()
    End Sub
    ''' <summary>
    ''' Needs an MdiParent of type FrmMain: DirectCast fails on any other type, and a missing parent
    ''' throws at FrmMn.Width.
    ''' </summary>
    Private Sub FrmPerlunasanFakturPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim formheight, formwidth As Integer
        Dim FrmMn As FrmMain
        FrmMn = DirectCast(Me.MdiParent, FrmMain)
        formheight = 480
        formwidth = 960
        ' A parent at least 1000 wide gets a fixed 960x480 form; a narrower parent, say 800 wide,
        ' gives an 800x480 form.
        If FrmMn.Width >= 1000 Then
            Me.Size = New System.Drawing.Size(formwidth, formheight)
        Else
            Me.Size = New System.Drawing.Size(FrmMn.Width, formheight)
        End If
        TTips.SetToolTip(TBoxNo1, "Change No Faktur? F1/DoubleKlik")
        TTips.SetToolTip(TBoxNo2, "Change No Faktur? F1/DoubleKlik")
    End Sub
    ''' <summary>
    ''' Toggles the criteria group between collapsed (47) and expanded (132); any height other than
    ''' 47 counts as expanded, so a click collapses it.
    ''' </summary>
    Private Sub Lblmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lblmin.Click
        If UltraGroupBox1.Height = 47 Then
            UltraGroupBox1.Height = 132
            Lblmin.Text = "5"
            ' The viewer's top padding follows the group: 5 when expanded, 0 when collapsed.
            Me.CRptV.DockPadding.Top = 5
        Else
            Lblmin.Text = "6"
            UltraGroupBox1.Height = 47
            Me.CRptV.DockPadding.Top = 0
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub
    'TBOX NO FAKTUR 1
    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Whatever FBrw returns for the fnojual browse replaces the text; it is not checked
            ' until Enter is pressed.
            TBoxNo1.Text = FrmBrowse.FBrw("fnojual", TBoxNo1.Text)
        End If
    End Sub
    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo1.Text = FrmBrowse.FBrw("fnojual", TBoxNo1.Text)
        End If
        ' Pressing Enter on an empty box skips the check and only moves focus, which leaves the
        ' range open.
        If e.KeyCode = Keys.Enter Then
            If TBoxNo1.Text.Trim <> "" Then
                If FALLAMA(TBoxNo1.Text) = False Then
                    ErrProv.SetError(TBoxNo1, "No Faktur Tidak ada, Coba Lagi!")
                    ' The box is cleared and focus stays here, so the unknown number is never
                    ' copied into the end box.
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    ' Copying the start number into the end box means that pressing Enter twice
                    ' previews a single invoice.
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            TBoxNo2.Focus()
        End If
    End Sub

    'TBOX NO FAKTUR2
    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TBoxNo2.Text = FrmBrowse.FBrw("fnojual", TBoxNo2.Text)
        End If
    End Sub
    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo2.Text = FrmBrowse.FBrw("fnojual", TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo2.Text.Trim <> "" Then
                ' Runs the same check as the start box, but leaves the start box untouched, and a
                ' valid number moves focus on to the preview button.
                If FALLAMA(TBoxNo2.Text) = False Then
                    ErrProv.SetError(TBoxNo2, "No Faktur Tidak ada, Coba Lagi!")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                End If
                ErrProv.SetError(TBoxNo2, "")
            End If
            BtnPreview.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when more than zero invoices carry exactly this number and match the KD_TK
    ''' pattern. A query error shows a message box and leaves the count at 0, so the caller treats
    ''' the number as not found.
    ''' </summary>
    Private Function FALLAMA(ByVal strfnojual As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim Servr_Name, User_Name, Password, DB_Name As String
        Dim con As New MySqlConnection
        Dim cmd As MySqlCommand
        Dim dr As MySqlDataReader
        Servr_Name = Ps_Server
        User_Name = Ps_User_A
        Password = Ps_Pass_S
        DB_Name = SvrDB_

        con = M_F.F_con(Servr_Name, User_Name, Password, DB_Name)
        Dim sqltext As String
        Dim fexist As Boolean
        Dim jmlrecord As Integer = 0
        fexist = False
        sqltext = "SELECT count(fnojual) as jmlrecord FROM TRNPENJUALAN where fnojual LIKE @kdtk and fnojual=@fnojual;"
        Try
            con.Open()
            cmd = New MySqlCommand(sqltext, con)
            cmd.Parameters.AddWithValue("@kdtk", KD_TK & "%")
            cmd.Parameters.AddWithValue("@fnojual", strfnojual)
            dr = cmd.ExecuteReader
            Do While dr.Read
                ' The count query yields a single row; IIf turns a NULL count into 0.
                jmlrecord = IIf(IsDBNull(dr("jmlrecord")), 0, dr("jmlrecord"))
            Loop
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("Error TRNPENJUALAN " & ex.Message)
        End Try
        ' Placed after the Try, so it runs on the error path as well.
        con.Close()
        If jmlrecord > 0 Then fexist = True
        Me.Cursor = Cursors.Default
        Return fexist
    End Function
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Numbers are compared as text, not numerically: start FJ010 with end FJ002 is refused. An
        ' empty end box with a filled start box also sorts first and is refused, while two empty
        ' boxes pass.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If
        Dim con As New MySqlConnection
        Dim cmd As MySqlCommand

        Me.Cursor = Cursors.WaitCursor
        Dim sqltext As String = ""
        con = M_F.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' The form code is looked up before the query and passed on unchanged as STRFORMCODE.
        Dim strformcode As String = m_Fs.F_formcode("Form Faktur Penjualan")
        Dim ds As New DSJual
        Try
            con.Open()
            ' If either box is empty, every invoice matching KD_TK is listed in number order; with
            ' both boxes filled, only the inclusive BETWEEN range is listed.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                sqltext = "SELECT " _
                          & "TRNPENJUALAN.fnojual, " _
                          & "TRNPENJUALAN.fpkp, " _
                          & "TRNPENJUALAN.nilai, " _
                          & "MSCUSTOMER.fnamac, " _
                          & "MSCUSTOMER.falamat, " _
                          & "MSCUSTOMER.fkota, " _
                          & "TRNPENJUALAN.fketjual, " _
                          & "TRNPENJUALAN.file, " _
                          & "TRNPENJUALAN.fdetjual, " _
                          & "MSTRANS.nama, " _
                          & "MSTRANS.satuan " _
                          & " FROM " _
                          & "MSTRANS " _
                          & "INNER JOIN TRNPENJUALAN ON MSTRANS.ftrans = TRNPENJUALAN.fbrgjadi " _
                          & "INNER JOIN MSCUSTOMER ON TRNPENJUALAN.fcustomer = MSCUSTOMER.fcustomer"
                sqltext = sqltext & " WHERE TRNPENJUALAN.fnojual LIKE @kdtk" & " ORDER BY TRNPENJUALAN.fnojual"
            Else
                sqltext = "SELECT " _
                & "TRNPENJUALAN.fnojual, " _
                & "TRNPENJUALAN.fpkp, " _
                & "TRNPENJUALAN.nilai, " _
                & "MSCUSTOMER.fnamac, " _
                & "MSCUSTOMER.falamat, " _
                & "MSCUSTOMER.fkota, " _
                & "TRNPENJUALAN.fketjual, " _
                & "TRNPENJUALAN.file, " _
                & "TRNPENJUALAN.fdetjual, " _
                & "MSTRANS.nama, " _
                & "MSTRANS.satuan " _
                & " FROM " _
                & "MSTRANS " _
                & "INNER JOIN TRNPENJUALAN ON MSTRANS.ftrans = TRNPENJUALAN.fbrgjadi " _
                & "INNER JOIN MSCUSTOMER ON TRNPENJUALAN.fcustomer = MSCUSTOMER.fcustomer"
                sqltext = sqltext & " WHERE TRNPENJUALAN.fnojual LIKE @kdtk" _
                & " and TRNPENJUALAN.fnojual BETWEEN @nojual1 AND @nojual2"
            End If
            Dim dtr As MySqlDataReader
            cmd = New MySqlCommand(sqltext, con)
            cmd.Parameters.AddWithValue("@kdtk", KD_TK & "%")
            cmd.Parameters.AddWithValue("@nojual1", TBoxNo1.Text)
            cmd.Parameters.AddWithValue("@nojual2", TBoxNo2.Text)
            dtr = cmd.ExecuteReader
            ' Rows are filled by column position, so the index order here must match the column
            ' order of TableFPJ.
            ds.Tables("TableFPJ").Clear()
            Do While dtr.Read
                Dim drow As DataRow = ds.Tables("TableFPJ").NewRow
                ' NULL becomes "" for the text fields and 0 for satuan; fpkp and fdetjual are
                ' copied as they come, DBNull included.
                drow(0) = IIf(IsDBNull(dtr("fnojual")), "", dtr("fnojual"))
                drow(1) = dtr("fpkp")
                drow(2) = IIf(IsDBNull(dtr("nilai")), "", dtr("nilai"))
                drow(3) = IIf(IsDBNull(dtr("fnamac")), "", dtr("fnamac"))
                drow(4) = IIf(IsDBNull(dtr("falamat")), "", dtr("falamat"))
                drow(5) = dtr("fdetjual")
                drow(6) = IIf(IsDBNull(dtr("satuan")), 0, dtr("satuan"))
                ds.Tables("TableFPJ").Rows.Add(drow)
            Loop
            dtr.Close()
        Catch ex As Exception
            ' After an error the report is still built, from whatever rows were read before the
            ' error.
            MessageBox.Show("Error Query " & ex.Message)
        End Try
        con.Close()
        Dim rptj As New RptFrmPerlunasanFakturPrint
        Dim strtglcetak As String
        ' The date comes out as yyyyMMdd with zero padding. The time parts are padded too, so
        ' 9:05:03 gives "090503".
        strtglcetak = "Tgl Cetak : " & Ps_User.ToUpper.Trim & " " & Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & " " & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
        rptj.SetDataSource(ds)
        ' Each parameter name must match a parameter defined in the report, or SetParameterValue
        ' throws.
        rptj.SetParameterValue("DTGLCETAK", strtglcetak)
        rptj.SetParameterValue("CONS", strcons)
        rptj.SetParameterValue("STRFORMCODE", strformcode)
        CRptV.Visible = True
        SetReportSource(CRptV, rptj)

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
