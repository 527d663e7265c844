' Keyboard and mouse handlers for the term-of-payment number box and the bonded checkbox decide
' whether the toolbar's Save button is enabled. Enter moves focus along NUDTOP, then
' ChkBoxBerikat, then TBoxAlamat. Any other key, or a mouse click on the checkbox, compares the
' control's current value with a stored one (AkTOP or AkBrk). When the values differ, Save is
' enabled only when the form's mode in sts agrees with the Aktif flag. When the values match, the
' button is left in whatever state it already had.
Imports MySql.Data.MySqlClient 'pake MySql
Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    Dim IsNewRecord As Boolean
    Dim IsUpdateTabelC As Integer
    Dim IsUpdateTabelTOP As Integer
    ' The form's mode: "A" adding, "E" editing.
    Dim sts As String

    Private Sub NUDTOP_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NUDTOP.KeyUp
        ' Enter only moves focus, so pressing it never changes whether Save is enabled.
        Select Case CInt(e.KeyCode)
            Case Keys.Enter
                ChkBoxBerikat.Focus()
            Case Else
                ' Any key other than Enter triggers this check. If AkTOP is 30 and the user types
                ' 45, the values differ and the mode check below runs; if the user types 30 back,
                ' nothing here runs and Save stays as it was.
                If NUDTOP.Value <> AkTOP Then 'maksudnya datanya berubah
                    ' When Aktif is False, Save is enabled only in add mode "A". When Aktif is
                    ' True, Save is enabled only in edit mode "E". Any other mode disables it.
                    Select Case Not Aktif
                        Case True
                            If (sts = "A") Then
                                TBarM.Tools.Item("Save").SharedProps.Enabled = True
                            Else
                                TBarM.Tools.Item("Save").SharedProps.Enabled = False
                            End If
                        Case False
                            If (sts = "E") Then
                                TBarM.Tools.Item("Save").SharedProps.Enabled = True
                            Else
                                TBarM.Tools.Item("Save").SharedProps.Enabled = False
                            End If
                    End Select
                End If
        End Select
    End Sub

    Private Sub ChkBoxBerikat_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxBerikat.KeyUp
        Select Case CInt(e.KeyCode)
            Case Keys.Enter
                TBoxAlamat.Focus()
            Case Else

                ' The checkbox is encoded as 0 or 1 so it can be compared with the integer AkBrk.
                Dim setcekBerikat As Integer = 0

                If ChkBoxBerikat.Checked = True Then
                    setcekBerikat = 1
                End If

                If setcekBerikat <> AkBrk Then 'maksudnya datanya berubah
                    Select Case Not Aktif
                        Case True
                            If (sts = "A") Then
                                TBarM.Tools.Item("Save").SharedProps.Enabled = True
                            Else
                                TBarM.Tools.Item("Save").SharedProps.Enabled = False
                            End If
                        Case False
                            If (sts = "E") Then
                                TBarM.Tools.Item("Save").SharedProps.Enabled = True
                            Else
                                TBarM.Tools.Item("Save").SharedProps.Enabled = False
                            End If
                    End Select
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Repeats the key handler's check for mouse clicks, so toggling the box with the mouse updates
    ''' Save the same way a key press does.
    ''' </summary>
    Private Sub ChkBoxBerikat_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkBoxBerikat.MouseClick
        Try
            Dim setcekBerikat As Integer = 0
            If ChkBoxBerikat.Checked = True Then
                setcekBerikat = 1
            End If
            If setcekBerikat <> AkBrk Then 'maksudnya datanya berubah
                Select Case Not Aktif
                    Case True
                        If (sts = "A") Then
                            TBarM.Tools.Item("Save").SharedProps.Enabled = True
                        Else
                            TBarM.Tools.Item("Save").SharedProps.Enabled = False
                        End If
                    Case False
                        If (sts = "E") Then
                            TBarM.Tools.Item("Save").SharedProps.Enabled = True
                        Else
                            TBarM.Tools.Item("Save").SharedProps.Enabled = False
                        End If

                End Select
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
