' Watches six flute check boxes and enables the "PO" toolbar tool once a box's checked state
' differs from the value stored for it. Each handler maps checked to 1 and unchecked to 0 and
' compares that with the matching MintFlute field, so a difference counts as an edit. In add state
' the tool is enabled only when Ps_ID10 equals gstrCD. Otherwise Ps_ID must equal gstrCD and
' MstrCommand must differ from mNoDataCheck. Pressing Enter moves focus along the chain of boxes
' to ChkBoxJ1, and these handlers only ever set the tool to enabled, never back to disabled.
Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which rule gates the toolbar: True uses the Ps_ID10 test alone, False uses the Ps_ID
    ''' test combined with the MstrCommand check.
    ''' </summary>
    Private MblnAddState As Boolean
    ''' <summary>
    ''' Compared with mNoDataCheck, so in the non-add branch an equal value blocks enabling the tool
    ''' even when the ID test passes.
    ''' </summary>
    Private MstrCommand As String

    ''' <summary>
    ''' Holds the stored state of each box as 0 or 1, matching the intCek encoding the handlers
    ''' build. A box counts as changed only while its checked state differs from this value.
    ''' </summary>
    Private MintFlute1 As Integer
    Private MintFlute2 As Integer
    Private MintFlute3 As Integer
    Private MintFlute4 As Integer
    Private MintFlute5 As Integer
    Private MintFlute6 As Integer
    ' The code a user or group must hold to save, and the command meaning no data loaded.
    Private gstrCD As String = "", mNoDataCheck As String = ""

    ''' <summary>
    ''' On any key other than Enter, re-checks the box for a change, so keyboard toggles are caught
    ''' as well as mouse clicks.
    ''' </summary>
    Private Sub ChkBoxFlute1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxFlute1.KeyUp
        Select Case e.KeyCode
            ' Enter only moves focus to the next box and skips the change test, so pressing Enter
            ' never enables the tool.
            Case Keys.Enter
                Call ChkBoxFlute2.Focus()
            Case Else
                ' Converts the Boolean to the same 0/1 form as MintFlute1, because the stored
                ' value is an Integer rather than a Boolean.
                Dim intCek As Integer
                intCek = 0
                If ChkBoxFlute1.Checked Then
                    intCek = 1
                End If
                ' Example: the box is checked, so intCek is 1, and MintFlute1 is 0, so the values
                ' differ and the permission test runs. If MintFlute1 were also 1, nothing would
                ' happen.
                If intCek <> MintFlute1 Then
                    If MblnAddState Then
                        ' In add state only this one equality decides the outcome, and MstrCommand
                        ' is not consulted.
                        If Ps_ID10 = gstrCD Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        Else
                            ' Leaves the tool as it was; there is no later code in the handler, so
                            ' this behaves the same as falling through.
                            Exit Sub
                        End If
                    ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                        TBarMgr.Tools("PO").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Repeats the KeyUp logic for mouse clicks, and it can run as well as KeyUp for the same
    ''' toggle. Setting Enabled to True twice has no further effect.
    ''' </summary>
    Private Sub ChkBoxFlute1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxFlute1.Click
        Dim intCek As Integer
        intCek = 0
        If ChkBoxFlute1.Checked Then
            intCek = 1
        End If
        ' Once the box is set back to its stored state, this test fails, but the tool stays
        ' enabled if an earlier event already turned it on.
        If intCek <> MintFlute1 Then
            If MblnAddState Then
                If Ps_ID10 = gstrCD Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                Else
                    Exit Sub
                End If
            ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                TBarMgr.Tools("PO").SharedProps.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has the same change test as box 1 but uses MintFlute2 as its stored value, and Enter sends
    ''' focus on to box 3.
    ''' </summary>
    Private Sub ChkBoxFlute2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxFlute2.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Call ChkBoxFlute3.Focus()
            Case Else
                Dim intCek As Integer
                intCek = 0
                If ChkBoxFlute2.Checked Then
                    intCek = 1
                End If
                If intCek <> MintFlute2 Then
                    If MblnAddState Then
                        If Ps_ID10 = gstrCD Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        Else
                            Exit Sub
                        End If
                    ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                        TBarMgr.Tools("PO").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same rule as the box 1 click handler, applied to ChkBoxFlute2 and MintFlute2.
    ''' </summary>
    Private Sub ChkBoxFlute2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxFlute2.Click
        Dim intCek As Integer
        intCek = 0
        If ChkBoxFlute2.Checked Then
            intCek = 1
        End If
        If intCek <> MintFlute2 Then
            If MblnAddState Then
                If Ps_ID10 = gstrCD Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                Else
                    Exit Sub
                End If
            ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                TBarMgr.Tools("PO").SharedProps.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Box 3 compares against MintFlute3, and Enter moves focus to box 4.
    ''' </summary>
    Private Sub ChkBoxFlute3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxFlute3.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Call ChkBoxFlute4.Focus()
            Case Else
                Dim intCek As Integer
                intCek = 0
                If ChkBoxFlute3.Checked Then
                    intCek = 1
                End If
                If intCek <> MintFlute3 Then
                    If MblnAddState Then
                        If Ps_ID10 = gstrCD Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        Else
                            Exit Sub
                        End If
                    ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                        TBarMgr.Tools("PO").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same click rule as the others, keyed to MintFlute3.
    ''' </summary>
    Private Sub ChkBoxFlute3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxFlute3.Click
        Dim intCek As Integer
        intCek = 0
        If ChkBoxFlute3.Checked Then
            intCek = 1
        End If
        If intCek <> MintFlute3 Then
            If MblnAddState Then
                If Ps_ID10 = gstrCD Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                Else
                    Exit Sub
                End If
            ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                TBarMgr.Tools("PO").SharedProps.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Box 4 compares against MintFlute4, and Enter moves focus to box 5.
    ''' </summary>
    Private Sub ChkBoxFlute4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxFlute4.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Call ChkBoxFlute5.Focus()
            Case Else
                Dim intCek As Integer
                intCek = 0
                If ChkBoxFlute4.Checked Then
                    intCek = 1
                End If
                If intCek <> MintFlute4 Then
                    If MblnAddState Then
                        If Ps_ID10 = gstrCD Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        Else
                            Exit Sub
                        End If
                    ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                        TBarMgr.Tools("PO").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same click rule as the others, keyed to MintFlute4.
    ''' </summary>
    Private Sub ChkBoxFlute4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxFlute4.Click
        Dim intCek As Integer
        intCek = 0
        If ChkBoxFlute4.Checked Then
            intCek = 1
        End If
        If intCek <> MintFlute4 Then
            If MblnAddState Then
                If Ps_ID10 = gstrCD Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                Else
                    Exit Sub
                End If
            ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                TBarMgr.Tools("PO").SharedProps.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Box 5 compares against MintFlute5, and Enter moves focus to box 6.
    ''' </summary>
    Private Sub ChkBoxFlute5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxFlute5.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Call ChkBoxFlute6.Focus()
            Case Else
                Dim intCek As Integer
                intCek = 0
                If ChkBoxFlute5.Checked Then
                    intCek = 1
                End If
                If intCek <> MintFlute5 Then
                    If MblnAddState Then
                        If Ps_ID10 = gstrCD Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        Else
                            Exit Sub
                        End If
                    ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                        TBarMgr.Tools("PO").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same click rule as the others, keyed to MintFlute5.
    ''' </summary>
    Private Sub ChkBoxFlute5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxFlute5.Click
        Dim intCek As Integer
        intCek = 0
        If ChkBoxFlute5.Checked Then
            intCek = 1
        End If
        If intCek <> MintFlute5 Then
            If MblnAddState Then
                If Ps_ID10 = gstrCD Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                Else
                    Exit Sub
                End If
            ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                TBarMgr.Tools("PO").SharedProps.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Last box in the chain, compared against MintFlute6. Only its keyboard path is handled here.
    ''' </summary>
    Private Sub ChkBoxFlute6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxFlute6.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Focus leaves the flute group and goes to ChkBoxJ1, which ends the Enter chain
                ' started at box 1.
                Call ChkBoxJ1.Focus()
            Case Else
                Dim intCek As Integer
                intCek = 0
                If ChkBoxFlute6.Checked Then
                    intCek = 1
                End If
                ' Example: MintFlute6 is 1 and the box is now unchecked, so intCek is 0. The
                ' values differ, and the tool is enabled if the permission test passes.
                If intCek <> MintFlute6 Then
                    If MblnAddState Then
                        If Ps_ID10 = gstrCD Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        Else
                            Exit Sub
                        End If
                    ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                        TBarMgr.Tools("PO").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

End Class
