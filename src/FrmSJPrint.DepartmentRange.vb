' Collects a from-to range of department codes for a report form and checks each code against the
' department table before moving focus on. Each code box can be filled through FrmBrowse.FBrw by
' F1 or right-click. Enter in the first box checks the code through cekdept, copies it into the
' second box and moves there. Enter in the second box checks that code and moves to the preview
' button. A code that fails the check is cleared and flagged through ErrProv, and focus stays in
' its box.
Imports MySql.Data.MySqlClient

Partial Public Class FrmSJPrint
    Inherits System.Windows.Forms.Form

    Private FKoneksi As New WELTEVIK
    ''' <summary>
    ''' Table name that cekdept joins into its SQL text as plain text, so it must hold a literal
    ''' table name.
    ''' </summary>
    Dim TabelDept As String = "mdept"

    ''' <summary>
    ''' Each time the form is activated, focus goes back to the first code box.
    ''' </summary>
    Private Sub FrmSJPrint_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmSJPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With CType(Me.MdiParent, FrmMain)
            ' A parent at least 1024 wide gives a fixed 986x612 size; a narrower parent gives its
            ' own width with the same 612 height.
            If .Width >= 1024 Then
                Me.Size = New System.Drawing.Size(986, 612)
            Else
                Me.Size = New System.Drawing.Size(.Width, 612)
            End If
        End With

        TTips.SetToolTip(TBoxNo1, "( F1 ) Find") 'tooltip
        TTips.SetToolTip(TBoxNo2, "( F1 ) Find") 'tooltip
    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        'minimize
        If UltraGroupBox1.Height = 300 Then
            ' Only an exact height of 300 collapses the box; any other height falls to the expand
            ' branch. The viewer's top padding moves with the box so the viewer stays below it.
            UltraGroupBox1.Height = 145
            LblMin.Text = "^"
            CRptV.DockPadding.Top = 130
        Else
            LblMin.Text = "v"
            UltraGroupBox1.Height = 300
            CRptV.DockPadding.Top = 290
        End If
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("cdept", TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F1 Then TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("cdept", TBoxNo1.Text)
        If e.KeyCode = Keys.Enter Then
            'check apakah dept asal ada
            If TBoxNo1.Text.Trim <> "" Then
                ' A blank code skips the check and only moves focus. The second box is prefilled
                ' only after a passing check, so a one-department range needs no second entry.
                If Not cekdept(TBoxNo1.Text) Then
                    ErrProv.SetError(TBoxNo1, "Nomor Departement Belum Terdaftar!!")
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

    Private Sub TBoxNo2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("cdept", TBoxNo2.Text)
        End If
    End Sub

    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F1 Then TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("cdept", TBoxNo2.Text)
        If e.KeyCode = Keys.Enter Then
            'check apakah dept asal ada
            If TBoxNo2.Text.Trim <> "" Then
                If Not cekdept(TBoxNo2.Text) Then
                    ErrProv.SetError(TBoxNo2, "Nomor Departement Belum Terdaftar!!")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo2, "")
                End If
            End If
            ' Reached for a blank or passing code; unlike the first box, nothing is copied.
            BtnPreview.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the code's row has ndept above 0. No match, a null or zero ndept, or
    ''' any error gives False, and errors are also shown in a message box. If several rows match,
    ''' the last one read decides.
    ''' </summary>
    Private Function cekdept(ByVal cKodeDept As String) As Boolean
        '----------> cek apakah nama dept ada
        Cursor = Cursors.WaitCursor
        Dim cn As New MySqlConnection
        cn = FKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim CmdString As String
        Dim mcek As Boolean = False
        Dim intNdept As Integer = 0
        ' The table name comes from TabelDept; only the code itself is passed as a parameter.
        CmdString = "SELECT * FROM " & TabelDept & " WHERE cdept = @cdept ;"
        Try
            cn.Open()
            Dim myDSdetil As MySqlDataReader
            Dim cmd As New MySqlCommand(CmdString, cn)
            cmd.Parameters.AddWithValue("@cdept", cKodeDept)
            myDSdetil = cmd.ExecuteReader
            Do While myDSdetil.Read
                ' A null ndept is mapped to 0 so CInt gets a number; a non-numeric value would
                ' throw and land in the Catch.
                intNdept = CInt(IIf(IsDBNull(myDSdetil.Item("ndept")) = True, 0, myDSdetil.Item("ndept")))
            Loop
            myDSdetil.Close()
        Catch myerror As Exception
            MessageBox.Show("Terdapat Kesalahan! " & vbCr & myerror.Message.ToString)
        End Try
        ' Closed outside the Try so the connection is closed even after an error caught above.
        cn.Close()
        If intNdept > 0 Then mcek = True
        Cursor = Cursors.Default
        Return mcek
    End Function

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        '----------> klik tbl exit
        Me.Close()
    End Sub

End Class
