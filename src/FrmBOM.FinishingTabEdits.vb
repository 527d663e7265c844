' On this form, clicking a check box or releasing a key in TBoxOVL or TBoxPP enables the toolbar
' tool keyed by getCBBC(), provided the permission test passes. Every handler uses the same
' two-branch test, selected by UseUserLevelRight. Nothing here sets the tool back to disabled, so
' these handlers can only turn it on. The text box handlers first compare the trimmed text with
' XOVL or XPP, and some click handlers then move focus to another control.
Imports MySql.Data.MySqlClient

Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each handler reads this on every event, so a change to it applies from the next click or key
    ''' onward.
    ''' </summary>
    Private UseUserLevelRight As Boolean
    ''' <summary>
    ''' TBoxOVL enables the tool only when its trimmed text differs from this value, so adding or
    ''' removing leading or trailing spaces never counts as a change.
    ''' </summary>
    Private XOVL As String
    ''' <summary>
    ''' TBoxPP compares against this value in the same trimmed way.
    ''' </summary>
    Private XPP As String

#Region "Events"

    ''' <summary>
    ''' MouseClick is raised only by the mouse, so toggling the box with the space bar never reaches
    ''' this test. Any exception from getCBBC() or the Tools lookup is caught and dropped, and the
    ''' tool keeps its current state.
    ''' </summary>
    Private Sub ChkBoxOv1_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv1.MouseClick
        Try
            ' With UseUserLevelRight set only the user level is checked and the group is ignored;
            ' with it clear only the group must equal getFN(). The two tests never combine.
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    ' Setting Enabled to True again on a later qualifying click changes nothing,
                    ' so repeated clicks are harmless.
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This is the same test as ChkBoxOv1. Ov2 through Ov7 differ only in which box raises it,
    ''' while Ov8 and Ov9 also move focus afterwards.
    ''' </summary>
    Private Sub ChkBoxOv2_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv2.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxOv3_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv3.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxOv4_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv4.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxOv5_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv5.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxOv6_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv6.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxOv7_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv7.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxOv8_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv8.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
            ' Focus moves only after the permission step has finished without an exception;
            ' otherwise it stays on the check box.
            Me.TBoxOVL.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxOv9_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxOv9.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
            ' Focus goes back to ChkBoxOv3 rather than forward, so the next Tab press continues
            ' from that box.
            Me.ChkBoxOv3.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' KeyUp is raised for every released key, including Shift and the arrow keys, so plain
    ''' navigation also runs the change check. There is no Try here, so an exception from the tool
    ''' lookup is not caught in this handler.
    ''' </summary>
    Private Sub TBoxOVL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxOVL.KeyUp
        Select Case e.KeyValue
            Case Keys.Enter
                ' Enter only switches TabC to the tab at index 1 and skips the change check; the
                ' keystrokes that made the edit have already run that check.
                TabC.Tabs(1).Active = True

            Case Else
                ' For example, with XOVL "A12", typing a trailing space gives "A12 ", which trims
                ' to "A12", so nothing happens. Typing "3" instead gives "A123", and the
                ' permission test runs.
                If TBoxOVL.Text.Trim <> XOVL Then
                    If UseUserLevelRight Then
                        If Ps_ap11 = KEY_MANAGER Then
                            TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                        End If
                    ElseIf Ps_ID10 = getFN() Then
                        TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' The P boxes apply the same test as the Ov boxes; only P3 and PE also move focus afterwards.
    ''' </summary>
    Private Sub ChkBoxP1_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxP1.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxP2_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxP2.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxP3_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxP3.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
            ' Typing then continues in TBoxPP, whose KeyUp handler runs its own change check
            ' against XPP.
            Me.TBoxPP.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TBoxPP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPP.KeyUp
        Select Case e.KeyValue
            ' Enter is matched here only to keep it out of the change check; it does nothing else.
            Case Keys.Enter

            Case Else
                ' This field is compared with XPP, not XOVL as TBoxOVL is, so the two fields decide
                ' "changed" against different values.
                If TBoxPP.Text.Trim <> XPP Then
                    If UseUserLevelRight Then
                        If Ps_ap11 = KEY_MANAGER Then
                            TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                        End If
                    ElseIf Ps_ID10 = getFN() Then
                        TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                    End If
                End If

        End Select

    End Sub

    Private Sub ChkBoxPE_MouseClick(sender As System.Object, e As System.EventArgs) Handles ChkBoxPE.MouseClick
        Try
            If UseUserLevelRight Then
                If Ps_ap11 = KEY_MANAGER Then
                    TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
                End If
            ElseIf Ps_ID10 = getFN() Then
                TBarMgr.Tools(getCBBC()).SharedProps.Enabled = True
            End If
            ' As with ChkBoxP3, focus moves to TBoxPPE only when the permission step raised no
            ' exception.
            Me.TBoxPPE.Focus()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
