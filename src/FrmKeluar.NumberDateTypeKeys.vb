' Handles key, mouse and selection events on the form's entry controls: browse lookups by F3 or
' right-click, F4 checks that move focus onward, and turning on the toolbar's "save" tool when a
' value differs from a stored baseline. The handlers read the fields Upd, Ps_ap11, XIUser, XDate,
' AValue and Old_Ke but never set them, so those must be filled elsewhere before the handlers are
' useful. Focus runs TBoxNo, DtpTgl, CBoJenis, then TBoxNo1 or CboKe depending on the type text,
' and from TBoxNo1 to TBoxKet. The type text ("paket" or "kiriman" against anything else) decides
' whether the second number box, its label and grid columns 2 and 3 are shown. The CBoKe1
' selection chooses which of three DataTables feeds CboKe.
Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read but not assigned here; it selects which condition the save-enabling branches apply.
    ''' </summary>
    Dim Upd As Boolean
    ''' <summary>
    ''' As New applies to each name, so all three tables exist from construction;
    ''' CBoKe1_SelectedValueChanged swaps them into CboKe.
    ''' </summary>
    Dim T_PTLR, T_LKeL, T_LKe As New DataTable
    Dim XDate As DateTime
    ''' <summary>
    ''' AValue is the baseline for the type text, Old_Ke for the CBoKe1 text, and XIUser must be
    ''' non-empty for the non-update save rule.
    ''' </summary>
    Dim XIUser, AValue, Old_Ke As String

    ''' <summary>Hidden lookup: the message texts by number, read by name from the program's resources.</summary>
    Private Function PubMsg(ByVal intno As Integer) As String
        ' The key is built by concatenation, so 3 looks up "PubMsg3"; ResourceManager returns
        ' Nothing when no such entry exists.
        Return My.Resources.ResourceManager.GetString("PubMsg" & intno)
    End Function

    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        ' F3 and a right-click (TBoxNo_MouseDown) open the same browse seeded with the current
        ' text and overwrite the box with its result.
        If e.KeyCode = Keys.F3 Then
            TBoxNo.Text = FBrw("ClsKaryawan", TBoxNo.Text)
        End If
        If e.KeyCode = Keys.F4 Then
            If Not TBoxNo.Text.Trim = "" Then
                ' A True result is the rejection case: the error is shown, PClear runs and focus
                ' stays here instead of moving to DtpTgl.
                If FTampil1(TBoxNo.Text) = True Then
                    ErrProv.SetError(TBoxNo, PubMsg(3))
                    PClear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            ElseIf Ps_ap11 = 0 And Upd Then
                TBarMgr.Tools("save").SharedProps.Enabled = True
            End If
            DtpTgl.Focus()
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            ' Enter only moves focus; any other key release compares the date against the
            ' baseline.
            Case Keys.Enter
                CBoJenis.Focus()
            Case Else
                ' Comparing "dd/MM/yyyy" strings ignores the time, so 05/03 10:00 against 05/03
                ' 08:00 counts as unchanged and save stays as it was.
                If DtpTgl.Value.ToString("dd/MM/yyyy") <> XDate.ToString("dd/MM/yyyy") Then
                    If Upd Then
                        If Ps_ap11 = 0 Then
                            TBarMgr.Tools("save").SharedProps.Enabled = True
                        End If
                    ElseIf Ps_ap11 = 1 And Not XIUser = "" Then
                        TBarMgr.Tools("save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub CBoJenis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoJenis.SelectedValueChanged
        Try
            ' Save is enabled only when the type differs from AValue. In update mode this also
            ' needs Ps_ap11 = 0, otherwise it needs Ps_ap11 = 1 and a non-empty XIUser.
            If CBoJenis.Text <> AValue Then
                If Upd Then
                    If Ps_ap11 = 0 Then
                        TBarMgr.Tools("save").SharedProps.Enabled = True
                    End If
                ElseIf Ps_ap11 = 1 And Not XIUser = "" Then
                    TBarMgr.Tools("save").SharedProps.Enabled = True
                End If
            End If
            ' ToLower lets "Paket" or "KIRIMAN" match as well.
            Select Case CBoJenis.Text.ToLower
                Case "paket", "kiriman"
                    ' This inner Try lets a grid lacking columns 2 or 3 be skipped while the
                    ' control changes below still run.
                    Try
                        GridKeluar.DisplayLayout.Bands(0).Columns(2).Hidden = False
                        GridKeluar.DisplayLayout.Bands(0).Columns(3).Hidden = False
                    Catch ex As Exception
                    End Try
                    ' Both branches enable the same three controls; only visibility and the
                    ' focused control differ.
                    CboKe.Enabled = True
                    CBoKe1.Enabled = True
                    TBoxNo1.Enabled = True
                    Label3.Visible = True
                    TBoxCons1.Visible = True
                    TBoxNo1.Visible = True
                    TBoxNo1.Focus()
                Case Else
                    Try
                        GridKeluar.DisplayLayout.Bands(0).Columns(2).Hidden = True
                        GridKeluar.DisplayLayout.Bands(0).Columns(3).Hidden = True
                    Catch ex As Exception
                    End Try
                    Label3.Visible = False
                    TBoxCons1.Visible = False
                    TBoxNo1.Visible = False
                    CboKe.Enabled = True
                    CBoKe1.Enabled = True
                    TBoxNo1.Enabled = True
                    CboKe.Focus()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBoJenis_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoJenis.KeyUp
        ' The same visibility switch runs on every key release, but without an inner Try, so a
        ' grid column error here leaves the handler.
        Select Case CBoJenis.Text.ToLower
            Case "paket", "kiriman"
                CboKe.Enabled = True
                CBoKe1.Enabled = True
                TBoxNo1.Enabled = True
                Label3.Visible = True
                TBoxCons1.Visible = True
                TBoxNo1.Visible = True
                GridKeluar.DisplayLayout.Bands(0).Columns(2).Hidden = False
                GridKeluar.DisplayLayout.Bands(0).Columns(3).Hidden = False
            Case Else
                Label3.Visible = False
                TBoxCons1.Visible = False
                TBoxNo1.Visible = False
                CboKe.Enabled = True
                CBoKe1.Enabled = True
                TBoxNo1.Enabled = True
                GridKeluar.DisplayLayout.Bands(0).Columns(2).Hidden = True
                GridKeluar.DisplayLayout.Bands(0).Columns(3).Hidden = True
        End Select
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case CBoJenis.Text.ToLower
                    Case "paket", "kiriman"
                        TBoxNo1.Focus()
                    Case Else
                        CboKe.Focus()
                End Select
            Case Else
                If CBoJenis.Text <> AValue Then
                    If Upd Then
                        If Ps_ap11 = 0 Then
                            TBarMgr.Tools("save").SharedProps.Enabled = True
                        End If
                    ElseIf Ps_ap11 = 1 And Not XIUser = "" Then
                        TBarMgr.Tools("save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F3 Then
            TBoxNo1.Text = FBrw("ClsPesanan Order PK", TBoxNo1.Text)
        End If
        If e.KeyCode = Keys.F4 Then
            ' The order lookup runs only for a non-empty number in update mode. An empty number in
            ' update mode with Ps_ap11 = 0 enables Save instead.
            If Not TBoxNo1.Text.Trim = "" Then
                ' A False result rejects here, the opposite of FTampil1 in TBoxNo_KeyUp.
                If FTampilPO(TBoxNo1.Text) = False Then
                    ErrProv.SetError(TBoxNo1, PubMsg(6))
                    PClear()
                    TBoxNo1.Focus()
                    Exit Sub
                End If
            ElseIf Ps_ap11 = 0 And Upd Then
                TBarMgr.Tools("save").SharedProps.Enabled = True
            End If
            TBoxKet.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = MouseButtons.Right Then
            TBoxNo.Text = FBrw("ClsKaryawan", TBoxNo.Text)
        End If
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = MouseButtons.Right Then
            TBoxNo1.Text = FBrw("ClsPesanan Order PK", TBoxNo1.Text)
        End If
    End Sub

    Private Sub CBoKe1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoKe1.SelectedValueChanged
        Try
            ' Text matching none of the three cases leaves CboKe's current data source in place.
            Select Case CBoKe1.Text.Trim.ToLower
                Case "sby"
                    CboKe.DataSource() = T_LKeL
                Case "lmp"
                    CboKe.DataSource() = T_LKe
                Case "jkt"
                    CboKe.DataSource() = T_PTLR
            End Select
            ' CboKe's text is cleared only when CBoKe1 differs from Old_Ke, so selecting the
            ' baseline value again keeps the entry.
            If Not CBoKe1.Text = Old_Ke Then
                CboKe.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
