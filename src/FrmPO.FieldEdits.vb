' Key and value-change handlers for a purchase-order form. Pressing Enter moves focus through the
' header fields in a fixed order: TBoxSPK, DtpDel, CBoSup, CBoAddr, then TBoxKet. Other keys
' compare the field's current content with a stored baseline field and, when they differ, enable
' the BtAktif toolbar tool under the user rule below. The baselines, GAutoBrg and GrupUser are
' only read here. The discount editors pass their own name to phitung and enable the tool without
' any comparison.
Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, the tool is enabled only for Ps_User "WELTEVIK". When False, any non-empty
    ''' Ps_User qualifies unless GrupUser is "WELTEVIK".
    ''' </summary>
    Dim GAutoBrg As Boolean
    Dim GrupUser As String
    ''' <summary>
    ''' Baselines for the change checks. VB treats a Nothing string as equal to "", so while a
    ''' baseline is unset an empty field does not count as changed.
    ''' </summary>
    Dim KodeSC As String
    Dim KodeSupplier As String
    Dim KodeAddr As String
    Dim KodeKet As String
    ''' <summary>
    ''' Compared as text, so any difference in the formatted date or time enables the tool. An unset
    ''' value is Date's default of 1/1/0001 00:00.
    ''' </summary>
    Dim TglLast As Date

    Private Sub TBoxSPK_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxSPK.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                DtpDel.Focus()
            Case Else
                ' The check runs on every key release, including arrows and Tab, but it enables
                ' the tool only when the text really differs.
                If TBoxSPK.Text <> KodeSC Then
                    ' When GAutoBrg is set, only the user named "WELTEVIK" may save; otherwise any
                    ' logged-in user may, unless their group is "WELTEVIK". These handlers only
                    ' ever enable BtnSaveWItem and never disable it, so undoing an edit leaves
                    ' saving available.
                    If GAutoBrg Then
                        If Ps_User = "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    ElseIf Ps_User <> "" Then
                        If GrupUser <> "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub DtpDel_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpDel.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoSup.Focus()
            Case Else
                ' Both values use the same ToString format. A DtpDel value on the same day but at
                ' a different time still gives a different string and counts as an edit.
                If DtpDel.Value.ToString <> TglLast.ToString Then
                    If GAutoBrg Then
                        If Ps_User = "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    ElseIf Ps_User <> "" Then
                        If GrupUser <> "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Catches supplier changes made without the keyboard, such as choosing from the list.
    ''' CBoSup_KeyUp applies the same check while the user types.
    ''' </summary>
    Private Sub CBoSup_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoSup.ValueChanged
        If CBoSup.Text <> KodeSupplier Then
            If GAutoBrg Then
                If Ps_User = "WELTEVIK" Then
                    TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                End If
            ElseIf Ps_User <> "" Then
                If GrupUser <> "WELTEVIK" Then
                    TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub CBoSup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoSup.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoAddr.Focus()
            Case Else
                If CBoSup.Text <> KodeSupplier Then
                    If GAutoBrg Then
                        If Ps_User = "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    ElseIf Ps_User <> "" Then
                        If GrupUser <> "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub CBoAddr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoAddr.ValueChanged
        ' Any exception from the check is swallowed, which leaves the tool's enabled state as it
        ' was.
        Try
            If CBoAddr.Text <> KodeAddr Then
                If GAutoBrg Then
                    If Ps_User = "WELTEVIK" Then
                        TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                    End If
                ElseIf Ps_User <> "" Then
                    If GrupUser <> "WELTEVIK" Then
                        TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                    End If
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CBoAddr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoAddr.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxKet.Focus()
            Case Else
                If CBoAddr.Text <> KodeAddr Then
                    If GAutoBrg Then
                        If Ps_User = "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    ElseIf Ps_User <> "" Then
                        If GrupUser <> "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxKet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' The first line item is seeded only when the grid is empty. With rows already
                ' present, Enter here does nothing.
                If GrdPO.Rows.Count = 0 Then
                    Dim x As DataRow
                    x = DTPO.NewRow
                    ' Starts the new DTPO row with id 0 and an empty KdItem. Any other columns
                    ' keep their DataTable defaults.
                    x.Item("id") = 0
                    x.Item("KdItem") = ""
                    DTPO.Rows.Add(x)
                    ' Refreshing before Rows(0) is read assumes GrdPO displays DTPO, so that the
                    ' added row is already grid row 0.
                    GrdPO.Refresh()
                    GrdPO.Rows(0).Activate()
                    ' Moves the active cell to the third column (index 2) so the keystroke sent
                    ' next reaches it.
                    GrdPO.ActiveRow.Cells(2).Activate()
                    ' "~" is the SendKeys code for Enter, delivered to the active grid cell as if
                    ' the user had typed it.
                    SendKeys.Send("~")
                End If

            Case Else
                If TBoxKet.Text <> KodeKet Then
                    If GAutoBrg Then
                        If Ps_User = "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    ElseIf Ps_User <> "" Then
                        If GrupUser <> "WELTEVIK" Then
                            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub CEdtTotal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CEdtTotal.ValueChanged
        ' Recalculates on every change of the total but never touches the toolbar tool.
        phitung("CEdtTotal")
    End Sub

    ''' <summary>
    ''' Enter only moves focus to CEdtDiscA. Every other key recalculates and enables the tool, even
    ''' when the value is unchanged.
    ''' </summary>
    Private Sub CEdtDisc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CEdtDisc.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CEdtDiscA.Focus()
            Case Else
                phitung("CEdtDisc")
                If GAutoBrg Then
                    If Ps_User = "WELTEVIK" Then
                        TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                    End If
                ElseIf Ps_User <> "" Then
                    If GrupUser <> "WELTEVIK" Then
                        TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' PageDown is ignored. Any other key, Enter included, recalculates and applies the enable
    ''' rule.
    ''' </summary>
    Private Sub CEdtDiscA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CEdtDiscA.KeyUp
        Select Case e.KeyCode
            Case Keys.PageDown
            Case Else
                phitung("CEdtDiscA")
                If GAutoBrg Then
                    If Ps_User = "WELTEVIK" Then
                        TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                    End If
                ElseIf Ps_User <> "" Then
                    If GrupUser <> "WELTEVIK" Then
                        TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
End Class
