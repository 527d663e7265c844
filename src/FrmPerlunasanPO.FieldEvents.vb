' Enables the Save toolbar tool when a header field or grid cell moves away from its stored
' baseline and the user's rights allow it, and moves focus from the number box to the date,
' supplier combo, remark box and then the grid as Enter is pressed. SaveMode chooses the rights
' test: True checks Kadd, while False checks Kedit and requires StSave not to be "0". Looking up a
' number through FTampil0 or a supplier code through FTampil1 loads data. A False result from
' either clears the form through Pclear and keeps focus where it was.
Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

    Dim SaveMode As Boolean
    ''' <summary>
    ''' Maps each Supplier display name to its Sup_CD. The supplier combo's Enter handler searches
    ''' it by trimmed text.
    ''' </summary>
    Dim DtCbo As New DataTable
    ' The browse key FBrw handles.
    Dim FBrw_PO_Lunas As String = "browse"
    ''' <summary>
    ''' A value of "0" stops header edits from enabling Save when SaveMode is False, and stops grid
    ''' edits from enabling Save in every mode.
    ''' </summary>
    Dim StSave As String
    ''' <summary>
    ''' Baseline for TBoxRem. Any key that leaves the remark text different from this value can
    ''' enable Save.
    ''' </summary>
    Dim MinRemark As String
    ''' <summary>
    ''' Baseline supplier code. Save is enabled only when the matched combo row's Sup_CD differs
    ''' from it.
    ''' </summary>
    Dim SupCdLama As String
    ''' <summary>
    ''' Baseline date. Only its day part is compared against DTPTgl.
    ''' </summary>
    Dim TanggalMin As DateTime

    Private Sub TBoxNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' Both F1 and a right-click replace the box text with FBrw's result, passing in the
            ' current text.
            TBoxNo.Text = FBrw(FBrw_PO_Lunas, TBoxNo.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' A False result from FTampil0 is the failure case: the error is shown, the form is
                ' cleared and focus stays on the number box.
                If FTampil0(TBoxNo.Text) = False Then
                    ErrProv.SetError(TBoxNo, "Nomor Invoice Tidak Ada Atau Tanggal Pelunasan PPN Terlalu Lama!")
                    Call Pclear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            ElseIf Kadd And SaveMode Then
                TbarM.Tools("Delete").SharedProps.Enabled = True
            End If
            DTPTgl.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = MouseButtons.Right Then
            TBoxNo.Text = FBrw(FBrw_PO_Lunas, TBoxNo.Text)
        End If
    End Sub

    Private Sub DTPTgl_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DTPTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CboSup.Focus()
            Case Else
                Dim d As DateTime = DTPTgl.Value
                ' Both dates are formatted to yyyy/MM/dd before comparing, so a change only in
                ' time of day does not enable Save.
                If d.ToString("yyyy/MM/dd") <> TanggalMin.ToString("yyyy/MM/dd") Then
                    If SaveMode = True Then
                        If Kadd Then
                            TbarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        ' When SaveMode is False, Save also needs Kedit, and a StSave of "0"
                        ' keeps it disabled.
                        If Kedit And StSave <> "0" Then
                            TbarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub CboSup_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CboSup.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter

                If SaveMode = True Then
                    Dim supcd As String = ""
                    ' The first row whose trimmed Supplier equals the trimmed combo text wins.
                    ' With no match, supcd stays empty and the else branch clears the form.
                    For Each row As DataRow In DtCbo.Rows
                        If row("Supplier").ToString.Trim = CboSup.Text.Trim Then
                            supcd = row("Sup_CD")
                            Exit For
                        End If
                    Next

                    ' Outside SaveMode, Enter skips the lookup and only moves focus to the remark
                    ' box.
                    If supcd.Trim <> "" Then
                        If FTampil1(supcd) = False Then
                            Pclear()
                            CboSup.Focus()
                            Exit Sub
                        End If
                    Else
                        Call Pclear()
                        CboSup.Focus()
                        Exit Sub
                    End If
                End If
                TBoxRem.Focus()
            Case Else
                ' For any other key, only the first row whose name exactly matches the typed text
                ' is considered, because Exit For runs whether or not Save was enabled.
                If CboSup.Rows.Count > 0 Then
                    For i As Integer = 0 To CboSup.Rows.Count - 1
                        If CboSup.Text.Trim = CboSup.Rows(i).Cells("Supplier").Value.ToString.Trim Then
                            If SupCdLama <> CboSup.Rows(i).Cells("Sup_CD").Value Then
                                If (Kadd And SaveMode) Or (Kedit And SaveMode = False And StSave <> "0") Then
                                    TbarM.Tools("Save").SharedProps.Enabled = True
                                    If SaveMode = True Then
                                        ' This call reads the cell's Text, whereas the RowSelected
                                        ' handler passes the cell's Value.
                                        If FTampil1(CboSup.Rows(i).Cells("Sup_CD").Text) = False Then
                                            Call Pclear()
                                            CboSup.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If
                            Exit For
                        End If
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Applies the same match, baseline and rights checks as the typed-key path. Afterwards focus
    ''' moves to the remark box, unless the FTampil1 lookup fails.
    ''' </summary>
    Private Sub CboSup_RowSelected(sender As Object, e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CboSup.RowSelected
        If CboSup.Rows.Count > 0 Then
            For i As Integer = 0 To CboSup.Rows.Count - 1
                If CboSup.Text.Trim = CboSup.Rows(i).Cells("Supplier").Value.ToString.Trim Then
                    If SupCdLama <> CboSup.Rows(i).Cells("Sup_CD").Value Then
                        If (Kadd And SaveMode) Or (Kedit And SaveMode = False And StSave <> "0") Then
                            TbarM.Tools("Save").SharedProps.Enabled = True
                            If SaveMode = True Then
                                If FTampil1(CType(CboSup.Rows(i).Cells("Sup_CD").Value, String)) = False Then
                                    Call Pclear()
                                    CboSup.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                    Exit For
                End If
            Next
        End If
        TBoxRem.Focus()
    End Sub

    Private Sub TBoxRem_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxRem.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter activates the first cell of the first grid row and sends F2 so that cell
                ' opens for editing. With no rows in DtAr, focus stays on the remark box.
                If DtAr.Rows.Count > 0 Then
                    GrdAR.Focus()
                    GrdAR.Rows(0).Activate()
                    GrdAR.ActiveRow.Cells(0).Activate()
                    SendKeys.Send("{F2}")
                End If
            Case Else
                If TBoxRem.Text <> MinRemark Then
                    If SaveMode = True Then
                        If Kadd Then
                            TbarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If Kedit And StSave <> "0" Then
                            TbarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub GrdAR_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdAR.CellChange
        ' Runs only when the cell's value actually changed, so simply entering or leaving a cell
        ' does nothing.
        If e.Cell.DataChanged = True Then

            ' A line whose Flag is already 0 needs the Kadd right to enable Save. Any other
            ' line needs Kedit and is then set to Flag 0, which marks it as edited.
            If GrdAR.ActiveRow.Cells("Flag").Value = 0 Then
                If Kadd And StSave <> "0" Then
                    TbarM.Tools("Save").SharedProps.Enabled = True
                End If
            ElseIf Kedit And StSave <> "0" Then
                GrdAR.ActiveRow.Cells("Flag").Value = 0
                TbarM.Tools("Save").SharedProps.Enabled = True
            End If

            ' The column key is lowercased, so the match is case-insensitive. Only amt_rino edits
            ' run phitung1, and they run it whether or not Save was enabled above.
            Select Case e.Cell.Column.Key.ToLower
                Case "amt_rino"
                    Call phitung1()
            End Select
        End If
    End Sub

End Class
