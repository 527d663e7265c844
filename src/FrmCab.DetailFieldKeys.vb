' Tracks edits in a form's detail fields and handles key navigation between them. Each KeyUp
' handler checks the key code against two lookup values. One moves focus to the next field in a
' fixed chain and the other moves it to the previous field. Any other key compares the control's
' current value with a snapshot held in the form's Rd fields. If they differ, a toolbar tool's
' Enabled flag is set, chosen by StatusRd and the user's HakUbah or HakTambah right. The two
' ValueChanged handlers repeat the date check for changes made without a key release.
Imports MySql.Data.MySqlClient

Partial Public Class FrmCab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the branch in every handler. When True, the HakUbah right and its tool lookup apply.
    ''' When False, the HakTambah right and a different tool lookup apply.
    ''' </summary>
    Dim StatusRd As Boolean
    ''' <summary>
    ''' One snapshot string per text box. Each handler detects a change only relative to these, so
    ''' they must hold the values shown when the record was displayed; otherwise the comparison is
    ''' against stale text.
    ''' </summary>
    Dim kacabRd, npwpRd, pkprd, alamatRd, kotaRd, posRd, teleponRd, faxRd, webRd As String
    ''' <summary>
    ''' Snapshot dates for DTPtgl and DTPpkp. The handlers compare the pickers against the .Date
    ''' part of these, so any stored time of day is ignored on this side.
    ''' </summary>
    Dim tglRd, tglPkpRd As DateTime

    ''' <summary>
    ''' Focus chain position: DTPtgl sits between TBoxNama and TBoxKacab. One lookup key moves to
    ''' TBoxKacab and the other to TBoxNama.
    ''' </summary>
    Private Sub DTPtgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPtgl.KeyUp
        ' KeyCode is cast to Integer so it can match the numeric lookups. Select Case takes the
        ' first matching branch, so a key equal to either lookup only moves focus and never
        ' reaches the change check below.
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92190)
                TBoxKacab.Focus()
            Case Umum.Konstanta.Nilai(92194)
                TBoxNama.Focus()
            Case Else
                ' The picker's full Value, including any time part, is compared with a
                ' midnight-truncated snapshot. For example, 10:30 on the stored day still counts
                ' as changed.
                If DTPtgl.Value <> tglRd.Date Then
                    ' The edit branch needs HakUbah to equal its lookup value. The add branch
                    ' needs HakTambah instead. Without the matching right, nothing is changed.
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92198) Then
                            ' The tool index and the new Enabled state both come from lookups; a
                            ' lookup value of 0 gives False and any nonzero value gives True. The
                            ' handler only assigns this state and never restores it when the value
                            ' later matches the snapshot again.
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92202)).SharedProps.Enabled = Umum.Konstanta.Nilai(92206) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92210) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92214)).SharedProps.Enabled = Umum.Konstanta.Nilai(92218) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Repeats the KeyUp date check so that changes made with the mouse or the calendar drop-down,
    ''' which raise no KeyUp, also update the tool. It has no focus handling.
    ''' </summary>
    Private Sub DTPtgl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPtgl.ValueChanged
        If DTPtgl.Value <> tglRd.Date Then
            If StatusRd Then
                If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92222) Then
                    TBarMgr.Tools(Umum.Konstanta.Nilai(92226)).SharedProps.Enabled = Umum.Konstanta.Nilai(92230) <> 0
                End If
            ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92234) Then
                TBarMgr.Tools(Umum.Konstanta.Nilai(92238)).SharedProps.Enabled = Umum.Konstanta.Nilai(92242) <> 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chain position: one lookup key moves to TBoxNpwp and the other back to DTPtgl.
    ''' </summary>
    Private Sub TBoxKacab_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKacab.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92246)
                TBoxNpwp.Focus()
            Case Umum.Konstanta.Nilai(92250)
                DTPtgl.Focus()
            Case Else
                ' The compare mode is chosen at run time from a lookup: nonzero gives
                ' CompareMethod.Text (case-insensitive) and zero gives Binary. For example,
                ' "Jakarta" against "jakarta" returns 0 under Text and nonzero under Binary, so
                ' only Binary treats it as an edit.
                If StrComp(TBoxKacab.Text, kacabRd, If(Umum.Konstanta.Nilai(92254) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92258) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92262)).SharedProps.Enabled = Umum.Konstanta.Nilai(92266) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92270) Then
                        ' The add branch reads its own tool-index lookup, which may name a
                        ' different tool from the edit branch above.
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92274)).SharedProps.Enabled = Umum.Konstanta.Nilai(92278) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chain position: TBoxNpwp moves to TBoxPKP or back to TBoxKacab. The change check against
    ''' npwpRd follows the same pattern as TBoxKacab.
    ''' </summary>
    Private Sub TBoxNpwp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNpwp.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92282)
                TBoxPKP.Focus()
            Case Umum.Konstanta.Nilai(92286)
                TBoxKacab.Focus()
            Case Else
                If StrComp(TBoxNpwp.Text, npwpRd, If(Umum.Konstanta.Nilai(92290) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92294) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92298)).SharedProps.Enabled = Umum.Konstanta.Nilai(92302) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92306) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92310)).SharedProps.Enabled = Umum.Konstanta.Nilai(92314) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chain position: TBoxPKP moves to DTPpkp or back to TBoxNpwp. Its snapshot is pkprd.
    ''' </summary>
    Private Sub TBoxPKP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPKP.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92318)
                DTPpkp.Focus()
            Case Umum.Konstanta.Nilai(92322)
                TBoxNpwp.Focus()
            Case Else
                If StrComp(TBoxPKP.Text, pkprd, If(Umum.Konstanta.Nilai(92326) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92330) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92334)).SharedProps.Enabled = Umum.Konstanta.Nilai(92338) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92342) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92346)).SharedProps.Enabled = Umum.Konstanta.Nilai(92350) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chain position: DTPpkp moves to TBoxalamat or back to TBoxPKP.
    ''' </summary>
    Private Sub DTPpkp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPpkp.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92354)
                TBoxalamat.Focus()
            Case Umum.Konstanta.Nilai(92358)
                TBoxPKP.Focus()
            Case Else
                ' Same date rule as DTPtgl: the full Value is compared with tglPkpRd.Date, so a
                ' time of day on the picker registers as a change.
                If DTPpkp.Value <> tglPkpRd.Date Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92362) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92366)).SharedProps.Enabled = Umum.Konstanta.Nilai(92370) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92374) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92378)).SharedProps.Enabled = Umum.Konstanta.Nilai(92382) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mouse and drop-down counterpart of DTPpkp_KeyUp, using the same tglPkpRd comparison and
    ''' right checks.
    ''' </summary>
    Private Sub DTPpkp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPpkp.ValueChanged
        If DTPpkp.Value <> tglPkpRd.Date Then
            If StatusRd Then
                If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92386) Then
                    TBarMgr.Tools(Umum.Konstanta.Nilai(92390)).SharedProps.Enabled = Umum.Konstanta.Nilai(92394) <> 0
                End If
            ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92398) Then
                TBarMgr.Tools(Umum.Konstanta.Nilai(92402)).SharedProps.Enabled = Umum.Konstanta.Nilai(92406) <> 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chain position: TBoxalamat moves to TBoxKota or back to DTPpkp, and compares against
    ''' alamatRd.
    ''' </summary>
    Private Sub TBoxalamat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxalamat.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92410)
                TBoxKota.Focus()
            Case Umum.Konstanta.Nilai(92414)
                DTPpkp.Focus()
            Case Else
                If StrComp(TBoxalamat.Text, alamatRd, If(Umum.Konstanta.Nilai(92418) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92422) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92426)).SharedProps.Enabled = Umum.Konstanta.Nilai(92430) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92434) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92438)).SharedProps.Enabled = Umum.Konstanta.Nilai(92442) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chain position: TBoxKota moves to TBoxPos or back to TBoxalamat, and compares against
    ''' kotaRd.
    ''' </summary>
    Private Sub TBoxKota_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKota.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92446)
                TBoxPos.Focus()
            Case Umum.Konstanta.Nilai(92450)
                TBoxalamat.Focus()
            Case Else
                If StrComp(TBoxKota.Text, kotaRd, If(Umum.Konstanta.Nilai(92454) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92458) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92462)).SharedProps.Enabled = Umum.Konstanta.Nilai(92466) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92470) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92474)).SharedProps.Enabled = Umum.Konstanta.Nilai(92478) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chain position: TBoxPos moves to TBoxTlp or back to TBoxKota, and compares against posRd.
    ''' </summary>
    Private Sub TBoxPos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPos.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92482)
                TBoxTlp.Focus()
            Case Umum.Konstanta.Nilai(92486)
                TBoxKota.Focus()
            Case Else
                If StrComp(TBoxPos.Text, posRd, If(Umum.Konstanta.Nilai(92490) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92494) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92498)).SharedProps.Enabled = Umum.Konstanta.Nilai(92502) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92506) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92510)).SharedProps.Enabled = Umum.Konstanta.Nilai(92514) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chain position: TBoxTlp moves to TBoxFax or back to TBoxPos, and compares against teleponRd.
    ''' </summary>
    Private Sub TBoxTlp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxTlp.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92518)
                TBoxFax.Focus()
            Case Umum.Konstanta.Nilai(92522)
                TBoxPos.Focus()
            Case Else
                If StrComp(TBoxTlp.Text, teleponRd, If(Umum.Konstanta.Nilai(92526) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92530) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92534)).SharedProps.Enabled = Umum.Konstanta.Nilai(92538) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92542) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92546)).SharedProps.Enabled = Umum.Konstanta.Nilai(92550) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chain position: TBoxFax moves to TBoxWeb or back to TBoxTlp, and compares against faxRd.
    ''' </summary>
    Private Sub TBoxFax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxFax.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92554)
                TBoxWeb.Focus()
            Case Umum.Konstanta.Nilai(92558)
                TBoxTlp.Focus()
            Case Else
                If StrComp(TBoxFax.Text, faxRd, If(Umum.Konstanta.Nilai(92562) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92566) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92570)).SharedProps.Enabled = Umum.Konstanta.Nilai(92574) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92578) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92582)).SharedProps.Enabled = Umum.Konstanta.Nilai(92586) <> 0
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chain position: TBoxWeb moves to TBoxEmail or back to TBoxFax.
    ''' </summary>
    Private Sub TBoxWeb_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxWeb.KeyUp
        Select Case CInt(e.KeyCode)
            Case Umum.Konstanta.Nilai(92590)
                TBoxEmail.Focus()
            Case Umum.Konstanta.Nilai(92594)
                TBoxFax.Focus()
            Case Else
                ' Compares against webRd, using the same run-time choice between Text and Binary
                ' as the other text boxes. Each box reads its own lookup, so boxes can differ in
                ' case sensitivity.
                If StrComp(TBoxWeb.Text, webRd, If(Umum.Konstanta.Nilai(92598) <> 0, CompareMethod.Text, CompareMethod.Binary)) <> 0 Then
                    If StatusRd Then
                        If Umum.Pengguna.HakUbah = Umum.Konstanta.Nilai(92602) Then
                            TBarMgr.Tools(Umum.Konstanta.Nilai(92606)).SharedProps.Enabled = Umum.Konstanta.Nilai(92610) <> 0
                        End If
                    ElseIf Umum.Pengguna.HakTambah = Umum.Konstanta.Nilai(92614) Then
                        TBarMgr.Tools(Umum.Konstanta.Nilai(92618)).SharedProps.Enabled = Umum.Konstanta.Nilai(92622) <> 0
                    End If
                End If
        End Select
    End Sub

End Class
