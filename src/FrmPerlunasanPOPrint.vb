' A print form for supplier payoff transaction records. The user picks a range of IDSup codes in
' TBoxNo1 and TBoxNo2. Pressing Enter in either box runs FGetData, a count query that rejects a
' code with no matching rows. BtnPreview_Click then reads the matching rows of
' tblPerlunasanPOTransaksi into the DSBeli table of the same name and binds them to the report
' with two parameters. The caller must set the public fields strpes, strcons and intfprint before
' the preview, because the preview reads them.
Imports MySql.Data.MySqlClient

Public Class FrmPerlunasanPOPrint
    Dim fungsi As WELTEVIK = New WELTEVIK
    Dim FgCode As WELTEVIKTra = New WELTEVIKTra
    ''' <summary>
    ''' Error text shown on TBoxNo1 when the range end sorts before its start.
    ''' </summary>
    Public strpes As String
    Public strcons As String
    ''' <summary>
    ''' Only the value 1 shows the viewer's print and export buttons. Any other value, including the
    ''' default 0, hides them.
    ''' </summary>
    Public intfprint As Integer

    ' Hidden lookup: the messages are named only by key. They are read by name from the program's
    ' resources, the way My.Resources does; none of them is shipped here, so each reads as Nothing.
    Private Enum StandardMsg
        kodesalah
        synerror
    End Enum
    ''' <summary>
    ''' The enum member's name, for example "kodesalah", is the resource key. Callers join the
    ''' result with &amp;, so a missing resource adds nothing to the message.
    ''' </summary>
    Private Function Pesan(ByVal key As StandardMsg) As String
        Return My.Resources.ResourceManager.GetString(key.ToString)
    End Function


    Private Sub FrmPerlunasanPOPrint_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmPerlunasanPOPrint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The form must be shown as an MDI child of FrmMain; otherwise MainForm is Nothing and
        ' reading Width throws. A parent 900 wide gives 802x386, and a parent 700 wide gives
        ' 700x386.
        Dim MainForm As FrmMain = CType(Me.MdiParent, FrmMain)
        If MainForm.Width >= 815 Then
            Me.Size = New Size(802, 386)
        Else
            Me.Size = New Size(MainForm.Width, 386)
        End If
        TTips.SetToolTip(Me.TBoxNo1, "Document No")
        TTips.SetToolTip(Me.TBoxNo2, "Document No")
    End Sub

    Private Sub Lblmin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lblmin.Click
        ' Height 70 is the collapsed state, which this expands; any other height collapses the
        ' box. The viewer's top padding changes with it.
        If Me.UltraGroupBox1.Height = 70 Then
            Me.UltraGroupBox1.Height = 152
            Me.Lblmin.Text = "--"
            Me.CRptV.DockPadding.Top = 0
        Else
            Me.Lblmin.Text = "+"
            Me.UltraGroupBox1.Height = 70
            Me.CRptV.DockPadding.Top = 35
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then Me.TBoxNo1.Text = FrmBrowse.FBrw("IDSup", Me.TBoxNo1.Text)
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F1 Then Me.TBoxNo1.Text = FrmBrowse.FBrw("IDSup", Me.TBoxNo1.Text)

        ' When the box is blank, Enter skips validation and still moves focus on.
        If e.KeyCode = Keys.Enter Then
            If TBoxNo1.Text.Trim <> "" Then
                If FGetData(TBoxNo1.Text) = False Then
                    ErrProv.SetError(Me.TBoxNo1, Pesan(StandardMsg.kodesalah))
                    ' Exit Sub keeps the cursor in this box and leaves TBoxNo2 unchanged.
                    TBoxNo1.Text = "" : TBoxNo1.Focus() : Exit Sub
                Else
                    ErrProv.SetError(Me.TBoxNo1, "")
                    ' Copying the code makes a one-code range, start equal to end, the default.
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            Me.TBoxNo2.Focus()
        End If
    End Sub

    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then Me.TBoxNo2.Text = FrmBrowse.FBrw("IDSup", Me.TBoxNo2.Text)
    End Sub

    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F1 Then Me.TBoxNo2.Text = FrmBrowse.FBrw("IDSup", Me.TBoxNo2.Text)

        If e.KeyCode = Keys.Enter Then
            If TBoxNo2.Text.Trim <> "" Then
                If FGetData(TBoxNo2.Text) = False Then
                    ErrProv.SetError(Me.TBoxNo2, Pesan(StandardMsg.kodesalah))
                    TBoxNo2.Text = "" : TBoxNo2.Focus() : Exit Sub
                End If
                ErrProv.SetError(Me.TBoxNo2, "")
            End If
            Me.BtnPreview.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when at least one transaction row has this IDSup. A query error shows a
    ''' message and leaves the count at 0, so the result is False.
    ''' </summary>
    Private Function FGetData(ByVal Perlunasanpo As String) As Boolean
        Cursor = Cursors.WaitCursor
        Dim Conn As New MySqlConnection
        Conn = fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim Sqlstring As String
        Dim intQty As Integer = 0
        Dim blnFGetData As Boolean = False
        Dim MySql As String = "select count(*) As Jumlah from tblPerlunasanPOTransaksi where IDSup=@IDSup;"
        Try
            Conn.Open()
            Dim dr As MySqlDataReader
            Dim sqlcmd = New MySqlCommand(MySql, Conn)
            sqlcmd.Parameters.AddWithValue("@IDSup", Perlunasanpo)
            dr = sqlcmd.ExecuteReader
            While dr.Read
                ' count(*) yields exactly one row. CInt narrows the 64-bit count.
                intQty = CInt(IIf(IsDBNull(dr.Item("Jumlah")) = True, 0, (dr.Item("Jumlah"))))
            End While
            dr.Close()
        Catch myerror As Exception
            MessageBox.Show(Pesan(StandardMsg.synerror) & myerror.Message)
        End Try
        Conn.Close()
        If intQty > 0 Then blnFGetData = True
        Cursor = Cursors.Default
        Return blnFGetData
    End Function

    Private Sub BtnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPreview.Click
        ' This is a string comparison, not a numeric one. With TBoxNo1 "9" and TBoxNo2 "10", "10"
        ' sorts first and the preview is refused. A blank TBoxNo2 with a filled TBoxNo1 is refused
        ' too.
        If Me.TBoxNo2.Text.Trim < Me.TBoxNo1.Text Then
            ErrProv.SetError(Me.TBoxNo1, strpes)
            Me.TBoxNo1.Focus()
            Exit Sub
        End If

        Dim Conn As New MySqlConnection
        Cursor = Cursors.WaitCursor
        Dim sqlstr As String = ""
        Conn = fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_) 'call koneksi
        Dim Data As DSBeli = New DSBeli
        Dim FormCode As String = FgCode.F_formcode("FrmPerlunasanPO")
        Dim Rpt As RptFrmPerlunasanPOPrint
        Dim StPrint As String
        Try
            Conn.Open()

            ' A filled box on either side turns on the inclusive BETWEEN filter, so "A" to "C"
            ' keeps A, C and everything between them. With both boxes blank, every row is read and
            ' the two parameters go unused.
            If Me.TBoxNo1.Text.Trim <> "" = True Or Me.TBoxNo2.Text.Trim <> "" = True Then
                sqlstr = "Select * from tblPerlunasanPOTransaksi"
                ' The column is qualified with the database name held in SvrDB_.
                sqlstr = sqlstr & " Where " & SvrDB_ & ".tblPerlunasanPOTransaksi.IDSup Between @No1 and @No2"
            Else
                sqlstr = "Select * from tblPerlunasanPOTransaksi"
            End If
            Dim dr As MySqlDataReader
            Dim SQLcmd As MySqlCommand
            SQLcmd = New MySqlCommand(sqlstr, Conn)
            SQLcmd.Parameters.AddWithValue("@No1", Me.TBoxNo1.Text)
            SQLcmd.Parameters.AddWithValue("@No2", Me.TBoxNo2.Text)
            dr = SQLcmd.ExecuteReader
            Data.Tables("tblPerlunasanPOTransaksi").Clear()
            While dr.Read
                Dim da1 As DataRow = Data.Tables("tblPerlunasanPOTransaksi").NewRow
                ' Null text columns become "". Tanggal, the quantities, PODari and Ket are copied
                ' as read, DBNull included.
                da1("IDSup") = IIf(IsDBNull(dr.Item("IDSup")) = True, "", dr.Item("IDSup"))
                da1("Tanggal") = dr.Item("Tanggal")
                da1("IDStockFabrik") = IIf(IsDBNull(dr.Item("IDStockFabrik")) = True, "", dr.Item("IDStockFabrik"))
                da1("IDBHN") = IIf(IsDBNull(dr.Item("IDBHN")) = True, "", dr.Item("IDBHN"))
                da1("IDWRNA") = IIf(IsDBNull(dr.Item("IDWRNA")) = True, "", dr.Item("IDWRNA"))
                da1("Satuan") = IIf(IsDBNull(dr.Item("Satuan")) = True, "", dr.Item("Satuan"))
                da1("Harga") = IIf(IsDBNull(dr.Item("Harga")) = True, "", dr.Item("Harga"))
                da1("QtyKG") = dr.Item("QtyKG")
                da1("QtyRoll") = dr.Item("QtyRoll")
                da1("PODari") = dr.Item("PODari")
                da1("Ket") = dr.Item("Ket")
                ' The name is prefixed with the form code and a dot. A null NmBhn leaves only the
                ' code and the dot.
                da1("NmBhn") = FormCode & "." & IIf(IsDBNull(dr.Item("NmBhn")) = True, "", dr.Item("NmBhn"))
                Data.Tables("tblPerlunasanPOTransaksi").Rows.Add(da1)
            End While
            dr.Close()
        Catch myerror As Exception
            MessageBox.Show(Pesan(StandardMsg.synerror) & myerror.Message)
        End Try
        ' After a query error, the report is still built from whatever rows were read before the
        ' failure.
        Conn.Close()

        Rpt = New RptFrmPerlunasanPOPrint
        ' The pipe-separated fields are Caption, company ID, Filter, date as yyyyMMdd, hour,
        ' minute and second, with a trailing pipe. Only month and day are zero-padded: month 3
        ' gives "03", but hour 9 and minute 7 give "9" and "7".
        StPrint = "Caption" & "|" & Ps_comID.ToUpper.Trim & "|" & "Filter" & "|" & Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Microsoft.VisualBasic.DateAndTime.Day(Now), 2) & "|" & Microsoft.VisualBasic.DateAndTime.Hour(Now) & "|" & Microsoft.VisualBasic.DateAndTime.Minute(Now) & "|" & Microsoft.VisualBasic.DateAndTime.Second(Now) & "|"

        ' The data source and both parameters are set before the viewer receives the report.
        Rpt.SetDataSource(Data)
        Rpt.SetParameterValue("StPrint", StPrint)
        Rpt.SetParameterValue("Cons", strcons)
        Me.CRptV.Visible = True
        SetReportSource(Me.CRptV, Rpt)
        If intfprint = 1 Then
            Me.CRptV.ShowPrintButton = True
            Me.CRptV.ShowExportButton = True
        Else
            Me.CRptV.ShowPrintButton = False
            Me.CRptV.ShowExportButton = False
        End If
        Cursor = Cursors.Default
    End Sub
End Class
