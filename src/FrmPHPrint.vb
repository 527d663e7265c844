' Lets the user choose a range of receipt numbers (No_Terima), checks each bound against the
' FPenerimaanLg table, then copies the matching rows into the FPenerimaanLg table of a DSProduksi
' dataset and shows them in a Crystal Reports viewer. Pressing Enter moves the user from TBoxNo1
' to TBoxNo2 to BtnPreview, and F4 or a right-click opens FrmBrowse to pick a number. FNoPro does
' the existence check for each box. The public fields strpes, strcons and intfprint are read but
' never written here: they supply the error text, a report parameter and whether print and export
' are offered.
Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient
Imports CrystalDecisions

Public Class FrmPHPrint
    Dim FLo As New WELTEVIK
    Dim NmT As New WELTEVIKTra
    Public strpes As String
    Public strcons As String
    Public intfprint As Integer
    ''' <summary>
    ''' Kept for the life of the form; each preview clears its FPenerimaanLg table first, so rows
    ''' from an earlier preview never pile up.
    ''' </summary>
    Public DSproduksi1 As New DSProduksi

    ''' <summary>
    ''' Runs every time the form becomes active, not only on first display, so focus returns to the
    ''' start box.
    ''' </summary>
    Private Sub FrmPHPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmPHPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim FrmMain As FrmMain = Me.MdiParent
        ' Width is capped at 945 and shrinks to the MDI parent's width when the parent is
        ' narrower, while the height is always 541.
        If FrmMain.Width >= 945 Then
            Me.Size = New Size(945, 541)
        Else
            Me.Size = New Size(FrmMain.Width, 541)
        End If
        TTips.SetToolTip(TBoxNo1, vbCrLf & " Input Cari / F4 " & vbCrLf)
        TTips.SetToolTip(TBoxNo2, vbCrLf & " Input Cari / F4 " & vbCrLf)
    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' A height of exactly 541 means expanded. Collapsing leaves a 28-pixel strip and pushes
        ' the viewer's top padding to 23 so the strip does not cover it.
        If UltraGroupBox1.Height = 541 Then
            UltraGroupBox1.Height = 28
            LblMin.Text = "□▼"
            CRptV.DockPadding.Top = 23
        Else
            LblMin.Text = "_"
            UltraGroupBox1.Height = 541
            CRptV.DockPadding.Top = 10
        End If
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' FBrw gets the column name and the current text, and whatever it returns replaces the
            ' box's text.
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("No_Terima", TBoxNo1.Text)
        End If
    End Sub
    ''' <summary>
    ''' When Enter is pressed on a blank box, no check is made and focus goes straight to TBoxNo2. A
    ''' failed check shows strpes, clears the box and keeps focus there.
    ''' </summary>
    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F4 Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("No_Terima", TBoxNo1.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo1.Text.Trim <> "" Then 'jika diisi
                ' The number is looked up in FPenerimaanLg.No_Terima. On success it is copied into
                ' the end box, so the default range is a single receipt.
                If FNoPro(TBoxNo1.Text) = False Then
                    ErrProv.SetError(TBoxNo1, strpes)
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            TBoxNo2.Focus()
        End If
    End Sub

    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("No_Terima", TBoxNo2.Text)
        End If
    End Sub
    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F4 Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("No_Terima", TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo2.Text.Trim <> "" Then 'jika diisi
                ' Unlike the start box, a valid end number leaves TBoxNo1 untouched.
                If FNoPro(TBoxNo2.Text) = False Then
                    ErrProv.SetError(TBoxNo2, strpes)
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
    ''' Returns True only if an FPenerimaanLg row has this No_Terima. A database error shows a
    ''' message and returns False.
    ''' </summary>
    Private Function FNoPro(ByVal PNoPro As String) As Boolean
        ' The lookup is parameterised, so the typed text is never spliced into the SQL. Rows are
        ' counted rather than just tested. If Open or the read throws, the count stays 0, and
        ' Close still runs after the Try.
        Cursor = Cursors.WaitCursor
        Dim Cn As New MySql.Data.MySqlClient.MySqlConnection
        Dim Cm As MySql.Data.MySqlClient.MySqlCommand
        Dim CmRead As MySqlDataReader
        Dim strc As String
        Dim NoProses As Integer = 0
        Dim TFNoPro As Boolean = False
        strc = "Select No_Terima from FPenerimaanLg where No_Terima = @NoPro"
        Cn = FLo.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Cn.Open()
            Cm = New MySqlCommand(strc, Cn)
            Cm.Parameters.AddWithValue("@NoPro", PNoPro)
            CmRead = Cm.ExecuteReader
            While CmRead.Read
                NoProses = NoProses + 1
            End While
            CmRead.Close()
        Catch ex As Exception
            MessageBox.Show("Periksa Kembali Database  " & ex.Message)
        End Try
        Cn.Close()
        ' Any count of one or more gives True, so a receipt number stored twice still passes.
        If NoProses > 0 Then
            TFNoPro = True
        End If
        Cursor = Cursors.Default
        Return TFNoPro
    End Function

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close() 'exit form
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' This is a string comparison, so "10" counts as less than "9". A blank end box with a
        ' filled start box is rejected, because "" sorts before any text. A blank start box passes
        ' and reaches the unfiltered query below.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
        Else
            Dim Cn As New MySql.Data.MySqlClient.MySqlConnection
            Cursor = Cursors.WaitCursor
            Dim Cm As MySql.Data.MySqlClient.MySqlCommand
            Dim CmRead As MySqlDataReader
            Dim strc As String = ""
            Dim FormCode As String
            Cn = FLo.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                Cn.Open()
                ' If either bound is blank, the whole table is loaded in No_Terima order.
                If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                    strc = "Select * from FPenerimaanLg"
                    strc = strc & " Order by No_Terima"
                Else
                    strc = "Select * from FPenerimaanLg"
                    strc = strc & " where No_Terima >= @No1 and No_Terima <= @No2"
                    strc = strc & " Order by No_Terima"
                End If
                Cm = New MySqlCommand(strc, Cn)
                ' Both parameters are always added; the unfiltered query simply never refers to
                ' them.
                Cm.Parameters.AddWithValue("@No1", TBoxNo1.Text)
                Cm.Parameters.AddWithValue("@No2", TBoxNo2.Text)
                CmRead = Cm.ExecuteReader
                DSproduksi1.Tables("FPenerimaanLg").Clear()
                ' The form code from NmT becomes the prefix of each row's Kode_Form, followed by
                ' Tgl_Terima.
                FormCode = NmT.F_formcode("FPenerimaanLg") 'WELTEVIKTra
                While CmRead.Read
                    Dim DtFR As DataRow = DSproduksi1.Tables("FPenerimaanLg").NewRow
                    ' NULL source values become empty strings, except KonversiA, which gets 1000.
                    ' NmBrg is copied without a NULL check.
                    DtFR("No_Terima") = IIf(IsDBNull(CmRead("No_Terima")), "", CmRead("No_Terima"))
                    DtFR("NmBrg") = CmRead("NmBrg")
                    DtFR("Berat") = IIf(IsDBNull(CmRead("Berat")), "", CmRead("Berat"))
                    DtFR("Kode_Form") = FormCode & IIf(IsDBNull(CmRead("Tgl_Terima")), "", CmRead("Tgl_Terima"))
                    ' KodeUP joins Kd_Dir and then Kd_Pst, so "A1" and "07" give "A107".
                    DtFR("KodeUP") = (IIf(IsDBNull(CmRead("Kd_Dir")), "", CmRead("Kd_Dir"))) & "" & IIf(IsDBNull(CmRead("Kd_Pst")), "", CmRead("Kd_Pst"))
                    ' The dataset's Kd_Pst takes the source Kd_UP, and its Kd_Dir takes the source
                    ' Kd_Str, not the source columns of the same name.
                    DtFR("Kd_Pst") = IIf(IsDBNull(CmRead("Kd_UP")), "", CmRead("Kd_UP"))
                    DtFR("Kd_Dir") = IIf(IsDBNull(CmRead("Kd_Str")), "", CmRead("Kd_Str"))
                    DtFR("NmVA") = IIf(IsDBNull(CmRead("NmVA")), "", CmRead("NmVA"))
                    DtFR("Ctt1") = IIf(IsDBNull(CmRead("Ctt1")), "", CmRead("Ctt1"))
                    DtFR("Ctt2") = IIf(IsDBNull(CmRead("Ctt2")), "", CmRead("Ctt2"))
                    DtFR("KetVA") = IIf(IsDBNull(CmRead("KetVA")), "", CmRead("KetVA"))
                    DtFR("KdMsk") = IIf(IsDBNull(CmRead("KdMsk")), "", CmRead("KdMsk"))
                    DtFR("KdAkunH") = IIf(IsDBNull(CmRead("KdAkunH")), "", CmRead("KdAkunH"))
                    DtFR("KonversiA") = IIf(IsDBNull(CmRead("KonversiA")), 1000, CmRead("KonversiA"))
                    DtFR("KdLaku") = IIf(IsDBNull(CmRead("KdLaku")), "", CmRead("KdLaku"))
                    DtFR("TypeLaku") = IIf(IsDBNull(CmRead("TypeLaku")), "", CmRead("TypeLaku"))
                    DtFR("KomType") = IIf(IsDBNull(CmRead("KomType")), "", CmRead("KomType"))
                    DtFR("KdAsal") = IIf(IsDBNull(CmRead("KdAsal")), "", CmRead("KdAsal"))
                    DtFR("UserID") = IIf(IsDBNull(CmRead("UserID")), "", CmRead("UserID"))
                    DtFR("Tgl_Proses") = IIf(IsDBNull(CmRead("Tgl_Proses")), "", CmRead("Tgl_Proses"))
                    DtFR("Ctt_Proses") = IIf(IsDBNull(CmRead("Ctt_Proses")), "", CmRead("Ctt_Proses"))
                    DSproduksi1.Tables("FPenerimaanLg").Rows.Add(DtFR)
                End While
                CmRead.Close()
            Catch ex As Exception
                MessageBox.Show("Periksa Kembali Database  " & ex.Message)
            End Try
            ' Even after a database error the report is still built, from whatever rows the table
            ' holds at that point.
            Cn.Close()
            Dim RptFrmPHPrint As New RptFrmPHPrint
            ' Hours, minutes and seconds are zero-padded, so 9:05:07 becomes "090507".
            Dim strX As String = "PERIODE TANGGAL : " & Periode_.ToUpper.Trim & " s/d " & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & " s/d " & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)
            RptFrmPHPrint.SetDataSource(DSproduksi1)
            RptFrmPHPrint.SetParameterValue("Pr1", strX)
            RptFrmPHPrint.SetParameterValue("strtotal", strcons)
            CRptV.Visible = True
            SetReportSource(CRptV, RptFrmPHPrint)
            ' Only the value 2 hides printing and exporting; every other value shows both buttons.
            If intfprint = 2 Then
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            Else
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            End If
            Cursor = Cursors.Default
        End If
    End Sub
End Class
