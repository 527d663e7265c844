' Keyboard, mouse and grid handlers for a payment form move focus from the number box through
' date, customer and remark into the GrdAR grid. They enable the toolbar's BtnSave when a field
' differs from its stored value and the user's rights allow it. cFrm decides which right applies:
' True checks RightsVar.Kadd, False checks RightsVar.Kedit, and in most edit checks a StrStatus of
' "Posting" blocks saving. StrKdTbl, StrNmTbl and DteTgl hold the values that edits are compared
' against, and Pclear resets the form when a lookup rejects the input.
Imports MySql.Data.MySqlClient
Partial Public Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode flag read by every handler: True pairs with the add right, False with the edit right
    ''' and the status check.
    ''' </summary>
    Dim cFrm As Boolean
    ''' <summary>
    ''' Reference text for TBoxRem; any difference from it counts as an edit.
    ''' </summary>
    Dim StrNmTbl As String
    ''' <summary>
    ''' Reference customer code; choosing a row whose kode differs from it counts as a change.
    ''' </summary>
    Dim StrKdTbl As String
    ''' <summary>
    ''' The value "Posting" stops edit-mode saving, and also grid saving when x is 0.
    ''' </summary>
    Dim StrStatus As String
    ''' <summary>
    ''' Compared with the date picker through ToString, so two values that format the same count as
    ''' unchanged.
    ''' </summary>
    Dim DteTgl As DateTime

    ''' <summary>
    ''' F1 opens a browse over ARPayHdr seeded with the current text and writes the choice back into
    ''' the box. Enter validates the number, or handles a blank one, and then moves on.
    ''' </summary>
    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo.Text = FBrw("ARPayHdr", TBoxNo.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' A False result means the number was not found: the form is cleared and focus
                ' stays here, so the date picker is not reached.
                If FTampil0(TBoxNo.Text) = False Then
                    ErrProv.SetError(TBoxNo, "No tidak ada")
                    Pclear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            Else
                ' A blank number enables saving only when cFrm is True and RightsVar.Kadd is True.
                ' Focus still moves on to the date.
                If RightsVar.Kadd And cFrm = True Then
                    TbarM.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
            DTPTgl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A right-click gives the same browse as F1, so either one can fill the box.
    ''' </summary>
    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = MouseButtons.Right Then
            TBoxNo.Text = FBrw("ARPayHdr", TBoxNo.Text)
        End If
    End Sub

    Private Sub DTPTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CboCus.Focus()
            Case Else
                ' The date counts as changed only when its text differs from DteTgl's, and any key
                ' except Enter triggers this check. When cFrm is True and Kadd is False, the Kedit
                ' branch is never tried.
                If Not DTPTgl.Value.ToString = DteTgl.ToString Then
                    If cFrm = True Then
                        If RightsVar.Kadd Then
                            TbarM.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    ElseIf RightsVar.Kedit And StrStatus <> "Posting" Then
                        TbarM.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter in add mode resolves the typed name to a code through DtCus, using the first trimmed
    ''' match. If no name matches, or FTampil1 returns True, the form is cleared and focus stays
    ''' here; otherwise focus moves to the remark box.
    ''' </summary>
    Private Sub CboCus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboCus.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                If cFrm = True Then
                    Dim tst As String = ""
                    For Each r As DataRow In DtCus.Rows
                        If r("nama").ToString.Trim = CboCus.Text.Trim Then
                            tst = r("kode")
                            Exit For
                        End If
                    Next
                    If tst.Trim <> "" Then
                        If FTampil1(tst) = True Then
                            Pclear()
                            CboCus.Focus()
                            Exit Sub

                        End If
                    Else
                        Pclear()
                        CboCus.Focus()
                        Exit Sub

                    End If
                End If
                TBoxRem.Focus()
            Case Else
                ' Any other key scans the dropdown rows for a trimmed name match. The loop stops
                ' at the first match whether or not anything is done, so later rows with the same
                ' name are never checked.
                If CboCus.Rows.Count > 0 Then
                    For i As Integer = 0 To CboCus.Rows.Count - 1
                        If CboCus.Text.Trim = CboCus.Rows(i).Cells("nama").Value.ToString.Trim Then
                            If StrKdTbl <> CboCus.Rows(i).Cells("kode").Value Then
                                ' Without the right for the current mode the loop ends before
                                ' FTampil1 is called, so rights also gate the lookup.
                                If (cFrm = True And RightsVar.Kadd) Or (cFrm = False And RightsVar.Kedit And StrStatus <> "Posting") Then
                                    TbarM.Tools("BtnSave").SharedProps.Enabled = True
                                Else
                                    Exit For
                                End If
                                If cFrm = True Then
                                    If FTampil1(CboCus.Rows(i).Cells("kode").Value) = True Then
                                        Pclear()
                                        CboCus.Focus()
                                        Exit Sub
                                    Else
                                        Exit For
                                    End If
                                Else
                                    Exit For
                                End If
                            Else
                                Exit For
                            End If
                        End If
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Choosing a row runs the same name match as the non-Enter keys. Focus then moves to the
    ''' remark box unless FTampil1 returns True, which clears the form and keeps focus on the
    ''' customer box.
    ''' </summary>
    Private Sub CboCus_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CboCus.RowSelected
        If CboCus.Rows.Count > 0 Then
            For i As Integer = 0 To CboCus.Rows.Count - 1
                If CboCus.Text.Trim = CboCus.Rows(i).Cells("nama").Value.ToString.Trim Then
                    If StrKdTbl <> CboCus.Rows(i).Cells("kode").Value Then
                        If (cFrm = True And RightsVar.Kadd) Or (cFrm = False And RightsVar.Kedit And StrStatus <> "Posting") Then
                            TbarM.Tools("BtnSave").SharedProps.Enabled = True
                            If cFrm = True Then
                                If FTampil1(CboCus.Rows(i).Cells("kode").Value) = True Then
                                    Pclear()
                                    CboCus.Focus()
                                    Exit Sub
                                Else
                                    Exit For
                                End If
                            Else
                                Exit For
                            End If
                        Else
                            Exit For
                        End If
                    Else
                        Exit For
                    End If
                End If
            Next
        End If
        TBoxRem.Focus()
    End Sub

    ''' <summary>
    ''' Enter enters the grid only when DtAr has rows; with an empty table, focus stays in the
    ''' remark box.
    ''' </summary>
    Private Sub TBoxRem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxRem.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                If DtAr.Rows.Count > 0 Then
                    GrdAR.Focus()
                    ' The first row and its first cell are activated, and TAB is then sent to move
                    ' the cursor one step on from that cell.
                    GrdAR.Rows(0).Activate()
                    GrdAR.ActiveRow.Cells(0).Activate()
                    SendKeys.Send("{TAB}")
                    Exit Sub

                End If
            Case Else
                ' In add mode the Kadd right alone enables saving, while in edit mode a posted
                ' document stays unsavable.
                If Not TBoxRem.Text = StrNmTbl Then
                    If cFrm = True Then
                        If RightsVar.Kadd Then
                            TbarM.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kedit And StrStatus <> "Posting" Then
                            TbarM.Tools("BtnSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only edits that really changed a cell's value are handled, judged by DataChanged.
    ''' </summary>
    Private Sub GrdAR_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdAR.CellChange

        If e.Cell.DataChanged Then
            ' When x is 0, saving needs RightsVar.Kadd. Otherwise, with RightsVar.Kedit and the
            ' document not posted, Bayar is reset to 0.
            If GrdAR.ActiveRow.Cells("x").Value = 0 Then
                If RightsVar.Kadd And StrStatus <> "Posting" Then
                    TbarM.Tools("BtnSave").SharedProps.Enabled = True
                End If
            ElseIf RightsVar.Kedit And StrStatus <> "Posting" Then
                GrdAR.ActiveRow.Cells("Bayar").Value = 0
                TbarM.Tools("BtnSave").SharedProps.Enabled = True
            End If

            ' The column key is lowercased before the match, so a column keyed "Bayar" still
            ' reaches phitung1. Edits in other columns only affect the Save button.
            Select Case e.Cell.Column.Key.ToLower
                Case "bayar"
                    phitung1()
            End Select
        End If
    End Sub

End Class
