' Handles the keyboard, mouse and focus events for a document entry form's header fields: number,
' date, type, account, location and memo. Enter moves focus along a fixed chain: number, date,
' type, then account or location, then memo, and finally the grid. F3 or a right click fills the
' number or account box from FBrw. Whenever a header value differs from its stored counterpart
' (TglX, CJnsBrg, CLok, CMemo), toolbar tool 1 is disabled. That happens when FStatusEdit is set
' and Ps_ap11 is 2, or, when it is not set, when Ps_ID10 is "2" and FCrBKB is not "System".
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which rule the change checks use: Ps_ap11 when True, the Ps_ID10 and FCrBKB pair
    ''' when False.
    ''' </summary>
    Dim FStatusEdit As Boolean
    ''' <summary>
    ''' Stored date that DtpTgl is compared against, by calendar day only.
    ''' </summary>
    Dim TglX As Date
    ''' <summary>
    ''' When this equals "System", changes made outside edit mode never disable tool 1.
    ''' </summary>
    Dim FCrBKB As String
    ''' <summary>
    ''' Stored type text that CBoJenis.Text is compared against, case-sensitively.
    ''' </summary>
    Dim CJnsBrg As String
    Dim CMemo As String
    Dim CLok As String

    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F3 Then
            ' F3 and Enter are separate tests, but one key event carries one key code, so browsing
            ' never also submits the number.
            TBoxNo.Text = FBrw("SM", TBoxNo.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' On a failed lookup the error icon is set, PClear resets the form and focus stays
                ' here instead of moving to the date.
                If FTampil1(TBoxNo.Text) = False Then
                    ErrProv.SetError(TBoxNo, "Nomor tidak valid")
                    PClear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            Else
                ' An empty number skips the lookup and disables tool 1 only in edit mode with
                ' Ps_ap11 = 2. Focus still moves on to the date.
                If Ps_ap11 = 2 And FStatusEdit Then
                    TBarMgr.Tools(1).SharedProps.Enabled = False
                End If
            End If
            DtpTgl.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo.Text = FBrw("SM", TBoxNo.Text)
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoJenis.Focus()
            Case Else
                ' Both dates are formatted as day, month and year, so a difference only in time of
                ' day does not count as a change.
                If DtpTgl.Value.ToString("dd/MM/yyyy") <> TglX.ToString("dd/MM/yyyy") Then
                    If FStatusEdit = True Then
                        If Ps_ap11 = 2 Then
                            TBarMgr.Tools(1).SharedProps.Enabled = False
                            Exit Sub
                        End If
                    Else
                        If Ps_ID10 = "2" And FCrBKB <> "System" Then
                            TBarMgr.Tools(1).SharedProps.Enabled = False
                            Exit Sub
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs the change check first, then swaps between the account and location inputs. Any
    ''' exception from either step is caught and discarded.
    ''' </summary>
    Private Sub CBoJenis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoJenis.SelectedValueChanged
        Try
            If CBoJenis.Text <> CJnsBrg Then
                If FStatusEdit = True Then
                    If Ps_ap11 = 2 Then
                        TBarMgr.Tools(1).SharedProps.Enabled = False
                    End If
                Else
                    If Ps_ID10 = "2" And FCrBKB <> "System" Then
                        TBarMgr.Tools(1).SharedProps.Enabled = False
                    End If
                End If
            End If
            ' ToLower makes the "akun" match case-insensitive, so "AKUN" also shows the account
            ' box and moves focus to it.
            Select Case CBoJenis.Text.ToLower
                Case "akun"
                    TBoxSPK.Enabled = True
                    Label3.Visible = True
                    TBoxCons1.Visible = True
                    TBoxSPK.Visible = True
                    TBoxSPK.Focus()
                Case Else
                    Label3.Visible = False
                    TBoxCons1.Visible = False
                    TBoxSPK.Visible = False
                    CboLokasi.Enabled = True
                    CboLokasi.Focus()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CBoJenis_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoJenis.KeyUp
        ' The visibility switch is repeated on every key release, so typing a type name updates
        ' the account controls before any selection event fires.
        Select Case CBoJenis.Text.ToLower
            Case "akun"
                TBoxSPK.Enabled = True
                Label3.Visible = True
                TBoxCons1.Visible = True
                TBoxSPK.Visible = True
            Case Else
                Label3.Visible = False
                TBoxCons1.Visible = False
                TBoxSPK.Visible = False
                CboLokasi.Enabled = True
        End Select
        If e.KeyCode = Keys.Enter Then
            Select Case CBoJenis.Text.ToLower
                Case "akun"
                    TBoxSPK.Focus()
                Case Else
                    CboLokasi.Focus()
            End Select
            ' Enter only moves focus and returns, so the change check below never runs for Enter.
            Exit Sub
        End If
        If CBoJenis.Text <> CJnsBrg Then
            If FStatusEdit = True Then
                If Ps_ap11 = 2 Then
                    TBarMgr.Tools(1).SharedProps.Enabled = False
                    Exit Sub
                End If
            Else
                If Ps_ID10 = "2" And FCrBKB <> "System" Then
                    TBarMgr.Tools(1).SharedProps.Enabled = False
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub TBoxSPK_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxSPK.KeyUp
        If e.KeyCode = Keys.F3 Then
            TBoxSPK.Text = FBrw("akun", TBoxSPK.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxSPK.Text.Trim <> "" Then
                If FTampilSPK(TBoxSPK.Text) = False Then
                    ErrProv.SetError(TBoxSPK, "Akun tidak ditemukan")
                    PClear()
                    TBoxSPK.Focus()
                    Exit Sub
                End If
            Else
                ' Unlike the other checks, an empty account re-enables tool 1, and only in edit
                ' mode with Ps_ap11 = 1.
                If Ps_ap11 = 1 And FStatusEdit Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            End If
            CboLokasi.Focus()
        End If
    End Sub

    Private Sub TBoxSPK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxSPK.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxSPK.Text = FBrw("akun", TBoxSPK.Text)
        End If
    End Sub

    ''' <summary>
    ''' Leave is raised when focus moves away from the location box, by the Tab key or
    ''' otherwise.
    ''' </summary>
    Private Sub CboLokasi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboLokasi.Leave
        ' Repeats the key-up change check so that a location changed by mouse and left without a
        ' further key release is still caught.
        If CboLokasi.Text <> CLok Then
            If FStatusEdit = True Then
                If Ps_ap11 = 2 Then
                    TBarMgr.Tools(1).SharedProps.Enabled = False
                    Exit Sub
                End If
            Else
                If Ps_ID10 = "2" And FCrBKB <> "System" Then
                    TBarMgr.Tools(1).SharedProps.Enabled = False
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub CboLokasi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboLokasi.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter skips the change check and moves to the memo box.
                TBoxKet.Focus()
            Case Else
                If CboLokasi.Text <> CLok Then
                    If FStatusEdit = True Then
                        If Ps_ap11 = 2 Then
                            TBarMgr.Tools(1).SharedProps.Enabled = False
                            Exit Sub
                        End If
                    Else
                        If Ps_ID10 = "2" And FCrBKB <> "System" Then
                            TBarMgr.Tools(1).SharedProps.Enabled = False
                            Exit Sub
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxKet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on the memo seeds the first grid row only while the grid is empty. Columns
                ' 0, 1 and 2 become 1, 0 and 0, cell 0 is activated, and F2 is sent to open it for
                ' editing. When rows already exist, Enter does nothing here.
                If GridSM.Rows.Count = 0 Then
                    Dim DR As DataRow = DTSM.NewRow
                    DR(0) = 1
                    DR(1) = 0
                    DR(2) = 0
                    DTSM.Rows.Add(DR)
                    GridSM.Refresh()
                    GridSM.Rows(0).Activate()
                    GridSM.ActiveRow.Cells(0).Activate()
                    SendKeys.Send("{F2}")
                End If
            Case Else
                If TBoxKet.Text <> CMemo Then
                    If FStatusEdit = True Then
                        If Ps_ap11 = 2 Then
                            TBarMgr.Tools(1).SharedProps.Enabled = False
                            Exit Sub
                        End If
                    Else
                        If Ps_ID10 = "2" And FCrBKB <> "System" Then
                            TBarMgr.Tools(1).SharedProps.Enabled = False
                            Exit Sub
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub GridSM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSM.GotFocus
        ' Location is tested before type, so when both are blank focus lands on location first.
        If CboLokasi.Text = "" Then
            CboLokasi.Focus()
            Exit Sub
        End If
        If CBoJenis.Text = "" Then
            CBoJenis.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub GridSM_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSM.AfterCellActivate
        Dim CC As Integer
        ' Every column index, including 0 and any above 3, leads to the same result: panel 0 of
        ' the parent FrmMain status bar is cleared.
        CC = GridSM.ActiveCell.Column.Index
        Select Case CC
            Case 1, 2, 3
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = ""
            Case 0
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = ""
            Case Else
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = ""
        End Select
    End Sub
End Class
