' Handles keyboard and mouse navigation across the form's entry header: number box, date, type
' combo and secondary number box. Enter on each control looks up its value where needed and moves
' focus to the next control (TBoxNo → DtpTgl → CBoJenis → TBoxNo1 or TBoxSj). F3 or a right click
' replaces a box's text with what FBrw returns for it. The date and type handlers enable the Save
' tool only when sub_menu is 1, the value differs from bln or wf, and cek is True or [cType] is
' "Trx". The type combo also switches grid column visibility and which header controls are shown.
Imports MySql.Data.MySqlClient
Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flag read by every handler here to choose whether lookups run and whether Save may be
    ''' enabled.
    ''' </summary>
    Dim cek As Boolean
    Dim bln As DateTime
    Dim CONS As String
    Dim wf As String

    ''' <summary>
    ''' sub_menu must equal 1 before any handler here enables Save. [cType] = "Trx" lets the date
    ''' and type handlers enable Save while cek is False.
    ''' </summary>
    Dim sub_menu As Integer, [cType] As String

    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F3 Then TBoxNo.Text = FBrw("Ws278", TBoxNo.Text)
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' When FTampil1 returns False, the handler marks the box with an error, calls
                ' PClear, returns focus to the box and exits before the date gets focus. An empty
                ' number skips the lookup entirely.
                If FTampil1(TBoxNo.Text) = False Then
                    ErrProv.SetError(TBoxNo, "Data Not Found ..!")
                    PClear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            Else
                ' With an empty number, Save is enabled only when sub_menu is 1 and cek is True.
                ' Focus moves on to the date either way.
                If sub_menu = 1 And cek = True Then TBarMgr.Tools("Save").SharedProps.Enabled = True
            End If
            DtpTgl.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then TBoxNo.Text = FBrw("Ws278", TBoxNo.Text)
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoJenis.Focus()
            Case Else
                ' Any key other than Enter runs this check. The values are compared as strings, so
                ' a change in either the date or the time part relative to bln counts as an edit.
                If DtpTgl.Value.ToString <> bln.ToString Then
                    If cek = True Then
                        If sub_menu = 1 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
                    ElseIf Not cek And [cType] = "Trx" Then
                        If sub_menu = 1 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
                    Else
                    End If
                End If
        End Select
    End Sub

    Private Sub CBoJenis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoJenis.SelectedValueChanged

        ' Same Save rule as the date picker, with wf as the baseline text.
        If CBoJenis.Text <> wf Then
            If cek = True Then
                If sub_menu = 1 Then TBarMgr.Tools("Save").SharedProps.Enabled = True

            ElseIf Not cek And [cType] = "Trx" Then
                If sub_menu = 1 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
            Else
            End If
        End If

        ' Lower-casing both sides makes "PO" and "Retur" match in any letter case, so "retur" or
        ' "PO" both take the first branch.
        Select Case CBoJenis.Text.ToLower
            Case "PO".ToLower, "Retur".ToLower
                ' Any exception from the column lookups, such as a missing band or column, is
                ' ignored, so the control toggling below still runs.
                Try
                    GridMasuk.DisplayLayout.Bands(0).Columns("NoPO").Hidden = False
                    GridMasuk.DisplayLayout.Bands(0).Columns("NoPck").Hidden = True
                    GridMasuk.DisplayLayout.Bands(0).Columns("LblBaru").Hidden = True

                Catch ex As Exception

                End Try
                CBoDari.Enabled = True
                CBoDari1.Enabled = True
                TBoxNo1.Enabled = True
                Label3.Visible = True
                TBoxCons1.Visible = True
                TBoxNo1.Visible = True
                Label16.Visible = True
                TBoxSPK.Visible = True
                TBoxNo1.Focus()
            ' Both branches enable and show the same controls. They differ only in whether the
            ' NoPO column is shown and which box receives focus.
            Case Else
                Try
                    GridMasuk.DisplayLayout.Bands(0).Columns("NoPO").Hidden = True
                    GridMasuk.DisplayLayout.Bands(0).Columns("NoPck").Hidden = True
                    GridMasuk.DisplayLayout.Bands(0).Columns("LblBaru").Hidden = True
                Catch ex As Exception

                End Try
                CBoDari.Enabled = True
                CBoDari1.Enabled = True
                Label3.Visible = True
                TBoxNo1.Enabled = True
                TBoxCons1.Visible = True
                TBoxNo1.Visible = True
                Label16.Visible = True
                TBoxSPK.Visible = True
                TBoxSj.Focus()

        End Select
    End Sub

    Private Sub CBoJenis_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoJenis.KeyUp
        ' Reapplies the same layout switch on every key release, but without the exception guard,
        ' so a failing column lookup here is not caught.
        Select Case CBoJenis.Text.ToLower
            Case "PO".ToLower, "Retur".ToLower
                CBoDari.Enabled = True
                CBoDari1.Enabled = True
                TBoxNo1.Enabled = True
                Label3.Visible = True
                TBoxCons1.Visible = True
                TBoxNo1.Visible = True
                Label16.Visible = True
                TBoxSPK.Visible = True
                GridMasuk.DisplayLayout.Bands(0).Columns("NoPO").Hidden = False
                GridMasuk.DisplayLayout.Bands(0).Columns("NoPck").Hidden = True
                GridMasuk.DisplayLayout.Bands(0).Columns("LblBaru").Hidden = True
            Case Else
                CBoDari.Enabled = True
                CBoDari1.Enabled = True
                Label3.Visible = True
                TBoxNo1.Enabled = True
                TBoxCons1.Visible = True
                TBoxNo1.Visible = True
                Label16.Visible = True
                TBoxSPK.Visible = True
                GridMasuk.DisplayLayout.Bands(0).Columns("NoPO").Hidden = True
                GridMasuk.DisplayLayout.Bands(0).Columns("NoPck").Hidden = True
                GridMasuk.DisplayLayout.Bands(0).Columns("LblBaru").Hidden = True

        End Select

        ' Enter sends PO and Retur to TBoxNo1 and any other type to TBoxSj.
        If e.KeyCode = Keys.Enter Then
            Select Case CBoJenis.Text.ToLower
                Case "PO".ToLower, "Retur".ToLower
                    TBoxNo1.Focus()
                Case Else
                    TBoxSj.Focus()
            End Select
        End If
        If CBoJenis.Text <> wf Then
            If cek = True Then
                If sub_menu = 1 Then TBarMgr.Tools("Save").SharedProps.Enabled = True

            ElseIf Not cek And [cType] = "Trx" Then
                If sub_menu = 1 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
            Else
            End If
        End If
    End Sub


    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F3 Then TBoxNo1.Text = FBrw("PO100", TBoxNo1.Text)
        If e.KeyCode = Keys.Enter Then
            ' The lookup runs only when cek is True. With text present and cek False, Enter just
            ' moves focus to TBoxSj.
            If TBoxNo1.Text.Trim <> "" And cek = True Then
                ' Unlike FTampil1 above, the error path here is taken when FTampilPO returns True.
                If FTampilPO(TBoxNo1.Text) = True Then
                    ErrProv.SetError(TBoxNo1, "Data not found")
                    PClear()
                    TBoxNo1.Focus()
                    Exit Sub
                End If
            ElseIf TBoxNo1.Text.Trim = "" And sub_menu = 1 And cek = False Then
                TBarMgr.Tools("Save").SharedProps.Enabled = True
            End If
            TBoxSj.Focus()
        End If
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then TBoxNo1.Text = FBrw("PO100", TBoxNo1.Text)
    End Sub

End Class
