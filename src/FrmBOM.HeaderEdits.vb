' Event handlers for this form's header fields decide when the Save toolbar button becomes enabled
' and move focus when Enter is pressed. Focus runs customer, then salesperson, then address, then
' the dimension box on the tab at index 2, then TboxPUPotong. Each non-empty handler enables Save
' under one rule: with FlagUpdate True it needs FrmMenu.NavType "A", otherwise FrmMenu.NavTypeEdit
' "E". KeyUp handlers act only when the text differs from the matching Old* baseline, while
' ValueChanged and checkbox handlers act on every event. Picking a customer also loads its address
' through PAddr.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports MySql.Data

Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects which FrmMenu mode enables Save. True means NavType must be "A"; False means
    ''' NavTypeEdit must be "E". Neither value is changed here.
    ''' </summary>
    Dim FlagUpdate As Boolean
    ''' <summary>
    ''' Baselines read by the KeyUp handlers. A keystroke that leaves a field's text equal to its
    ''' baseline, such as an arrow key, does not enable Save.
    ''' </summary>
    Private OldCBoSales As String
    Private OldCboCus As String
    ''' <summary>
    ''' Stored as an Integer, but compared with the address combo's text after it is parsed as a
    ''' Double.
    ''' </summary>
    Private OldCodeAddr As Integer
    Private OldTboxCP As String
    Dim dtcu As DataTable

    ''' <summary>
    ''' Enter moves on to the salesperson combo without enabling Save. Any other key that leaves the
    ''' customer text different from OldCboCus reloads the address and applies the Save rule.
    ''' </summary>
    Private Sub CboCus_KeyUp(sender As Object, e As KeyEventArgs) Handles CboCus.KeyUp
        Select Case e.KeyCode
            Case Keys.Return
                CBoSales.Focus()
            Case Else
                If CboCus.Text <> OldCboCus Then
                    ' Single quotes are doubled so a name such as O'Hara stays inside the filter's
                    ' string literal instead of ending it.
                    For Each r As DataRow In DtCus.Select("customer_name='" & CboCus.Text.Replace("'", "''") & "'", "")
                        PAddr(r("addrcode"))
                        ' Only the first matching customer row is used. When no row matches, PAddr
                        ' is not called and the current address stays.
                        Exit For
                    Next
                    ' Save is only ever turned on here, never off. When the mode test fails, the
                    ' button keeps whatever state it already had.
                    If FlagUpdate = True Then
                        If FrmMenu.NavType = "A" Then
                            TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    Else
                        If FrmMenu.NavTypeEdit = "E" Then
                            TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Unlike the KeyUp path, there is no comparison with OldCboCus. Every value change reloads the
    ''' address and applies the Save rule.
    ''' </summary>
    Private Sub CboCus_ValueChanged(sender As Object, e As EventArgs) Handles CboCus.ValueChanged
        For Each r As DataRow In DtCus.Select("customer_name='" & CboCus.Text.Replace("'", "''") & "'", "")
            PAddr(r("addrcode"))
            Exit For
        Next
        If FlagUpdate = True Then
            If FrmMenu.NavType = "A" Then
                TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
            End If
        Else
            If FrmMenu.NavTypeEdit = "E" Then
                TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub ChkBoxOv5_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBoxOv5.MouseClick

    End Sub

    Private Sub ChkBoxLF4_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBoxLF4.MouseClick

    End Sub

    Private Sub ChkBoxOv2_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBoxOv2.MouseClick

    End Sub

    Private Sub ChkBoxLS1_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBoxLS1.MouseClick

    End Sub

    Private Sub ChkBoxPB4_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBoxPB4.MouseClick

    End Sub

    ''' <summary>
    ''' Enter moves on to the address combo. Other keys apply the Save rule only if the salesperson
    ''' text no longer equals OldCBoSales.
    ''' </summary>
    Private Sub CBoSales_KeyUp(sender As Object, e As KeyEventArgs) Handles CBoSales.KeyUp
        Select Case e.KeyCode
            Case Keys.Return
                CboAddr.Focus()
            Case Else
                If CBoSales.Text <> OldCBoSales Then
                    If FlagUpdate = True Then
                        If FrmMenu.NavType = "A" Then
                            TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    Else
                        If FrmMenu.NavTypeEdit = "E" Then
                            TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Applies the Save rule on every salesperson value change, with no baseline check.
    ''' </summary>
    Private Sub CBoSales_ValueChanged(sender As Object, e As EventArgs) Handles CBoSales.ValueChanged
        If FlagUpdate = True Then
            If FrmMenu.NavType = "A" Then
                TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
            End If
        Else
            If FrmMenu.NavTypeEdit = "E" Then
                TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter activates the tab at index 2 and then focuses TboxPDimensi. The tab is activated
    ''' first, which puts the dimension box's tab in front before focus moves.
    ''' </summary>
    Private Sub CboAddr_KeyUp(sender As Object, e As KeyEventArgs) Handles CboAddr.KeyUp
        Select Case e.KeyCode
            Case Keys.Return
                TabC.Tabs(2).Active = True
                TboxPDimensi.Focus()
            Case Else
                Dim addrVal As Double
                ' Save is enabled when the text is not a number or differs from the baseline. With
                ' OldCodeAddr = 7, the text "7" or "7.0" parses to 7 and is left alone, while "8"
                ' or an empty box enables Save.
                If Not Double.TryParse(CboAddr.Text, addrVal) OrElse addrVal <> OldCodeAddr Then
                    If FlagUpdate = True Then
                        If FrmMenu.NavType = "A" Then
                            TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    Else
                        If FrmMenu.NavTypeEdit = "E" Then
                            TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Applies the Save rule on every address value change, with no baseline check.
    ''' </summary>
    Private Sub CboAddr_ValueChanged(sender As Object, e As EventArgs) Handles CboAddr.ValueChanged
        If FlagUpdate = True Then
            If FrmMenu.NavType = "A" Then
                TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
            End If
        Else
            If FrmMenu.NavTypeEdit = "E" Then
                TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any click on the checkbox applies the Save rule, even one that toggles it back. An exception
    ''' raised while looking up or enabling the toolbar tool is caught and ignored, so the click has
    ''' no further effect.
    ''' </summary>
    Private Sub ChkBox2_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBox2.MouseClick
        Try
            If FlagUpdate = True Then
                If FrmMenu.NavType = "A" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If FrmMenu.NavTypeEdit = "E" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same Save rule as ChkBox2, with exceptions likewise caught and ignored.
    ''' </summary>
    Private Sub ChkBox4_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBox4.MouseClick
        Try
            If FlagUpdate = True Then
                If FrmMenu.NavType = "A" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If FrmMenu.NavTypeEdit = "E" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same Save rule as ChkBox2, with exceptions likewise caught and ignored.
    ''' </summary>
    Private Sub ChkBox6_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBox6.MouseClick
        Try
            If FlagUpdate = True Then
                If FrmMenu.NavType = "A" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If FrmMenu.NavTypeEdit = "E" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same Save rule as ChkBox2, with exceptions likewise caught and ignored.
    ''' </summary>
    Private Sub ChkBox7_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBox7.MouseClick
        Try
            If FlagUpdate = True Then
                If FrmMenu.NavType = "A" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If FrmMenu.NavTypeEdit = "E" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same Save rule as ChkBox2, with exceptions likewise caught and ignored.
    ''' </summary>
    Private Sub ChkBox8_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBox8.MouseClick
        Try
            If FlagUpdate = True Then
                If FrmMenu.NavType = "A" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If FrmMenu.NavTypeEdit = "E" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same Save rule as ChkBox2, with exceptions likewise caught and ignored.
    ''' </summary>
    Private Sub ChkBox9_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBox9.MouseClick
        Try

            If FlagUpdate = True Then
                If FrmMenu.NavType = "A" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If FrmMenu.NavTypeEdit = "E" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same Save rule as ChkBox2, with exceptions likewise caught and ignored.
    ''' </summary>
    Private Sub ChkBox10_MouseClick(sender As Object, e As MouseEventArgs) Handles ChkBox10.MouseClick
        Try
            If FlagUpdate = True Then
                If FrmMenu.NavType = "A" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If FrmMenu.NavTypeEdit = "E" Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Tests e.KeyValue against Keys.Enter, which has the same code as Keys.Return used by the
    ''' other handlers. Enter moves focus to TboxPUPotong.
    ''' </summary>
    Private Sub TboxPDimensi_KeyUp(sender As Object, e As KeyEventArgs) Handles TboxPDimensi.KeyUp
        Select Case e.KeyValue
            Case Keys.Enter
                TboxPUPotong.Focus()
            Case Else
                ' The text is trimmed before the comparison, so with OldTboxCP = "10x20", typing a
                ' trailing space to get "10x20 " does not enable Save.
                If TboxPDimensi.Text.Trim <> OldTboxCP Then
                    If FlagUpdate = True Then
                        If FrmMenu.NavType = "A" Then TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    Else
                        If FrmMenu.NavTypeEdit = "E" Then TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
End Class
