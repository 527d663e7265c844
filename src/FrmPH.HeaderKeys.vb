' Keyboard and mouse handlers for the header fields of FrmPH decide two things: where focus goes
' when Enter is released, and when the toolbar's "Add | Save" tool becomes enabled. Enter walks a
' fixed chain from TBoxNo to DtpTgl and CBoJenis, then to TboxSPK or CboProses depending on the
' job type, then CBoLok1, CBoMesin, CBoOperator, TBoxTotal and finally TBoxBagus. Other keys
' compare a field with a baseline held in a form field (TDate, flagC, MesinAwal, OperatorAwal,
' TotalAwal) and, when it differs, apply the Save rule described on neww. These handlers only read
' the baselines, neww, ModeUbah and TUser, so those must already be set when typing starts. F1 or
' a right click on the number and SPK boxes replaces their text with the value FBrw returns.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win

Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' neww selects the Save rule: on a new record only User "SA" can enable Save, otherwise ModeUbah
    ''' must be True and TUser must not be "SA".
    ''' </summary>
    Dim neww As Boolean
    ''' <summary>
    ''' Baseline for DtpTgl; it is compared only as a dd/MM/yyyy string, so the time of day never
    ''' counts as a change.
    ''' </summary>
    Dim TDate As Date
    ''' <summary>
    ''' User name tested against "SA" in the edit branch of the Save rule, apart from the signed-in
    ''' Ps_User tested in the new-record branch.
    ''' </summary>
    Dim TUser As String
    ''' <summary>
    ''' Baseline text for CBoJenis; any job type text that differs from it counts as a change for
    ''' Save.
    ''' </summary>
    Dim flagC As String
    ''' <summary>
    ''' Baseline for CBoMesin.Text, as OperatorAwal is for CBoOperator.Text and TotalAwal for TBoxTotal.Value.
    ''' </summary>
    Dim MesinAwal As String
    Dim OperatorAwal As String
    Dim TotalAwal As Decimal

#Region "defaultdangan no"
    ''' <summary>
    ''' F1 browses for a number; Enter validates a non-blank number through FTampil1 and then moves
    ''' on to the date.
    ''' </summary>
    Private Sub TBoxNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo.Text = FBrw(Me.Text, TBoxNo.Text)
        End If

        If e.KeyCode = Keys.Enter Then

            If TBoxNo.Text.Trim <> "" Then
                ' When FTampil1 returns False the error is set on TBoxNo, PClear runs and focus
                ' returns to TBoxNo, because Exit Sub skips the move to DtpTgl.
                If FTampil1(TBoxNo.Text) = False Then
                    ErrProv.SetError(TBoxNo, "No Lsdh Ada Silahkan Masukan No Lain")
                    PClear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            Else
                ' A blank number still moves on to the date; only SA on a new record gets Save
                ' enabled here, and the 1 converts implicitly to True.
                If Ps_User = "SA" And neww = True Then
                    TBarMgr.Tools("Add | Save").SharedProps.Enabled = 1
                End If
            End If
            DtpTgl.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A right click gives the same number browse as F1 in TBoxNo_KeyUp.
    ''' </summary>
    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo.Text = FBrw(Me.Text, TBoxNo.Text)
        End If
    End Sub
#End Region

#Region "defaultdangan tgl"
    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoJenis.Focus()
            Case Else
                Dim tgll As Date = DtpTgl.Value
                ' A picked value with the same day as TDate but a different time formats to the
                ' same string, so Save is left as it is.
                If tgll.ToString("dd/MM/yyyy") <> TDate.ToString("dd/MM/yyyy") Then
                    ' On a new record a non-SA user never enables Save here, even when the date
                    ' differs; in edit mode a TUser of "SA" does not either.
                    If neww = True Then
                        If Ps_User = "SA" Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    ElseIf ModeUbah = True And TUser <> "SA" Then
                        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "combo jenis"

    Private Sub CBoJenis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoJenis.SelectedValueChanged
        Try

            ' Choosing any job type other than flagC applies the Save rule before the dependent
            ' fields are shown or hidden.
            If CBoJenis.Text <> flagC Then
                If neww = True Then
                    If Ps_User = "SA" Then
                        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                    End If
                ElseIf ModeUbah = True And TUser <> "SA" Then
                    TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                End If
            End If

            Dim pilihjenis As String = CBoJenis.Text.ToLower
            ' Matching is case-insensitive because of ToLower, so "Jahit Utama" also shows the SPK
            ' fields; every other type hides and disables TboxSPK and sends focus to CboProses.
            Select Case pilihjenis
                Case "jahit utama"
                    CboProses.Enabled = True
                    TboxSPK.Enabled = True
                    Label3.Visible = True
                    TBoxCons1.Visible = True
                    TboxSPK.Visible = True
                    TboxSPK.Focus()
                Case Else
                    CboProses.Enabled = True
                    Label3.Visible = False
                    TBoxCons1.Visible = False
                    TboxSPK.Visible = False
                    TboxSPK.Enabled = False
                    CboProses.Focus()
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Visibility of the SPK fields is refreshed on every key release, not only Enter, so typing a
    ''' job type toggles them as the text changes.
    ''' </summary>
    Private Sub CBoJenis_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoJenis.KeyUp
        Select Case CBoJenis.Text.ToLower
            Case "jahit utama"
                TboxSPK.Enabled = True
                Label3.Visible = True
                TBoxCons1.Visible = True
                TboxSPK.Visible = True
                CboProses.Enabled = True
                If e.KeyCode = Keys.Enter Then TboxSPK.Focus()
            Case Else
                CboProses.Enabled = True
                Label3.Visible = False
                TBoxCons1.Visible = False
                TboxSPK.Visible = False
                TboxSPK.Enabled = False
                If e.KeyCode = Keys.Enter Then CboProses.Focus()
        End Select

        Select Case e.KeyCode
            Case Keys.Enter
                Select Case CBoJenis.Text.ToLower
                    Case "jahit utama"
                        TboxSPK.Focus()
                    Case Else
                        CboProses.Focus()
                End Select
            Case Else
                ' Non-Enter keys use the same flagC comparison as the selection handler, so either
                ' typing or selecting can enable Save.
                If CBoJenis.Text <> flagC Then
                    If neww = True Then
                        If Ps_User = "SA" Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    ElseIf ModeUbah = True And TUser <> "SA" Then
                        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "combospk"
    Private Sub TboxSPK_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxSPK.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The browse is keyed on the fixed text "jahit utama" rather than on the form title
            ' used for TBoxNo.
            TboxSPK.Text = FBrw("jahit utama", TboxSPK.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TboxSPK.Text.Trim <> "" Then
                ' An SPK number that FTampilSPK rejects clears the form through PClear and keeps
                ' focus on TboxSPK; a valid or blank number moves on to CBoLok1.
                If FTampilSPK(TboxSPK.Text) = False Then
                    ErrProv.SetError(TboxSPK, "No SPK Tidak Ada Silahkan Masukan No lain")
                    PClear()
                    TboxSPK.Focus()
                    Exit Sub
                End If
            Else
                If Ps_User = "SA" And neww = True Then
                    TBarMgr.Tools("Add | Save").SharedProps.Enabled = 1
                End If
            End If
            CBoLok1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A right click gives the same SPK browse as F1 in TboxSPK_KeyUp.
    ''' </summary>
    Private Sub TboxSPK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TboxSPK.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TboxSPK.Text = FBrw("jahit utama", TboxSPK.Text)
        End If
    End Sub
#End Region

#Region "comboproses"
    Private Sub CboProses_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboProses.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoLok1.Focus()
            Case Else
                ' No baseline is compared here: any non-Enter key, even an arrow key, enables Save
                ' for SA on a new record, and the edit-mode branch does not apply.
                If Ps_User = "SA" And neww = True Then
                    TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                End If
        End Select
    End Sub
#End Region


#Region "combolokasi1"
    Private Sub cbolok1_kEYup(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoLok1.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoMesin.Focus()
            Case Else
                ' As in CboProses_KeyUp, any non-Enter key enables Save for SA on a new record,
                ' with no baseline comparison and no edit-mode branch.
                If Ps_User = "SA" And neww = True Then
                    TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                End If
        End Select
    End Sub
#End Region

#Region "combomesin"
    ''' <summary>
    ''' Enter moves on to CBoOperator; other keys apply the Save rule against MesinAwal.
    ''' </summary>
    Private Sub CBoMesin_KeyUp(sender As Object, e As KeyEventArgs) Handles CBoMesin.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoOperator.Focus()
            Case Else
                ' Comparing with MesinAwal keeps Save disabled while the machine text matches the loaded
                ' value.
                If CBoMesin.Text <> MesinAwal Then
                    If neww = True Then
                        If Ps_User = "SA" Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    ElseIf ModeUbah = True And TUser <> "SA" Then
                        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                    End If

                End If
        End Select
    End Sub
#End Region


#Region "combooperator"
    Private Sub CBoOperator_KeyUp(sender As Object, e As KeyEventArgs) Handles CBoOperator.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxTotal.Focus()
            Case Else
                ' Only operator text that differs from OperatorAwal counts as a change; in edit
                ' mode a TUser of "SA" leaves Save unchanged.
                If CBoOperator.Text <> OperatorAwal Then
                    If neww = True Then
                        If Ps_User = "SA" Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    ElseIf ModeUbah = True And TUser <> "SA" Then
                        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
#End Region


#Region "textboxGOOD"
    Private Sub TBoxTotal_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxTotal.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxBagus.Focus()
            Case Else
                ' Any non-Enter key compares the amount with TotalAwal, so retyping the same amount does
                ' not enable Save.
                If (TBoxTotal.Value <> TotalAwal) Then
                    ' Example: with TotalAwal 40, typing 40 leaves Save as it is, while typing 45
                    ' enables it for SA on a new record or for a non-SA TUser in edit mode.
                    If neww = True Then
                        If Ps_User = "SA" Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    ElseIf ModeUbah = True And TUser <> "SA" Then
                        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

#End Region

End Class
