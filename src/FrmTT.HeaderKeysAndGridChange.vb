' Handles keyboard and mouse navigation across the header fields and the GridFak grid, and decides
' when an edit disables the save tool. Enter moves focus along a fixed chain: TBoxNo, DtpTgl,
' CboCus, TBoxDari, then the first row of GridFak. Along the way TBoxNo and CboCus reload data
' through FTampil0 and FTampil1, and call Pclear when nothing is found. Other keystrokes compare a
' field with its stored value (Tgl0, ValCBo, Jamx0). A difference disables saving only for the
' combinations of Ps_ap11, StatComp and Eskalasi that each handler checks, and every handler only
' ever sets the save tool's Enabled to False.
Partial Public Class FrmTT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the rule set. When True, a changed combo value reloads through FTampil1 and level U3
    ''' locks saving; when False, the level U2 plus Eskalasi checks apply instead.
    ''' </summary>
    Private StatComp As Boolean
    ''' <summary>
    ''' Lookup searched on Enter in CboCus: column 0 is matched against the trimmed combo text, and
    ''' a non-blank column 1 counts as found.
    ''' </summary>
    Private Dt0 As New DataTable
    ' The browse key, FTampil0's answer for a number not found and its message, the save tool,
    ' and the levels that lock saving.
    Const CSlct As String = "tt", PMode As Boolean = False, CWrng0 As String = "No tidak ada", CTlSv As String = "BtnSimpan"
    Const U2 As Integer = 2, U3 As Integer = 3
    ''' <summary>
    ''' Held as a string but compared with U2 and U3, so those checks need it to contain a number.
    ''' </summary>
    Private Eskalasi As String
    ''' <summary>
    ''' These stored values are what the KeyUp handlers compare against; only a difference from them
    ''' can disable saving.
    ''' </summary>
    Private ValCBo As String
    Private Jamx0 As String
    Private Tgl0 As Date

    Private Sub TBoxNo_KeyUp(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' F1 and a left click both replace the text with FBrw's result for the CSlct key,
            ' starting from the current text.
            TBoxNo.Text = FBrw(CSlct, TBoxNo.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' FTampil0 returning PMode means no record: the form is cleared, the error shown,
                ' and focus stays here instead of moving to the date.
                If FTampil0(TBoxNo.Text) = PMode Then
                    Pclear()
                    ErrProv.SetError(TBoxNo, CWrng0)
                    TBoxNo.Focus()
                    Exit Sub
                End If
            ElseIf Ps_ap11 = U3 And StatComp Then
                TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
            End If
            DtpTgl.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TBoxNo.Text = FBrw(CSlct, TBoxNo.Text)
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Dim KeyCode As Keys = e.KeyCode
        If KeyCode = Keys.Enter Then
            CboCus.Focus()
            Exit Sub
        End If

        ' Compared as strings, so a change to the time part of the value also counts as a change.
        If DtpTgl.Value.ToString <> Tgl0.ToString Then
            If StatComp Then
                If Ps_ap11 = U3 Then
                    TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
                    Exit Sub
                End If
            ElseIf Ps_ap11 = U2 And Eskalasi > U3 Then
                TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
            End If
        End If
    End Sub

    Private Sub CboCus_KeyUp(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboCus.KeyUp
        Dim KeyCode As Keys = e.KeyCode
        If KeyCode = Keys.Enter Then
            If StatComp Then
                ' Cek stays empty when no Dt0 row matches, which clears the form and keeps focus
                ' on the combo.
                Dim Cek As String = ""
                For Each row As DataRow In Dt0.Rows
                    If row(0).ToString.Trim = CboCus.Text.Trim Then
                        Cek = row(1)
                        Exit For
                    End If
                Next
                If Cek.Trim <> "" Then
                    ' The reload uses column 0 of the combo's active row, not the Dt0 row.
                    If Not FTampil1(CboCus.ActiveRow.Cells(0).Value) Then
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
            ' Reached without StatComp, or after a successful reload.
            TBoxDari.Focus()
        Else
            ' A row whose column 0 equals ValCBo is treated as unchanged. The lock threshold here
            ' is Eskalasi > U2, while the date and time fields use U3.
            If CboCus.Rows.Count > 0 Then
                ' Only the first row whose column 0 matches the typed text is considered; every
                ' branch leaves the loop after it.
                For i As Integer = 0 To CboCus.Rows.Count - 1
                    If CboCus.Text.Trim = CboCus.Rows(i).Cells(0).Value.ToString.Trim Then

                        If ValCBo = CboCus.Rows(i).Cells(0).Value Then
                            Exit For
                        Else
                            ' Example: Ps_ap11 = 2, StatComp False and Eskalasi 3 give 3 > 2, so
                            ' saving locks here, while the same values leave date and time edits
                            ' open.
                            If Not ((Ps_ap11 = U3 And StatComp) Or (Ps_ap11 = U2 And StatComp = False And Eskalasi > U2)) Then
                                Exit For
                            Else
                                TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
                                If StatComp Then
                                    ' Under StatComp the form reloads for the new value; a failed
                                    ' load clears it and returns focus to the combo.
                                    If Not FTampil1(CboCus.Rows(i).Cells(0).Value) Then
                                        Pclear()
                                        CboCus.Focus()
                                        Exit Sub
                                    Else
                                        Exit For
                                    End If
                                Else
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next i
            End If
        End If
    End Sub

    Private Sub CboCus_RowSelected(ByVal sender As Object, _
      ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CboCus.RowSelected
        ' Same check as typing in the combo, so picking a row from the list locks and reloads
        ' under the same rules; focus then moves on unless the reload failed.
        If CboCus.Rows.Count > 0 Then
            For i As Integer = 0 To CboCus.Rows.Count - 1
                If CboCus.Text.Trim = CboCus.Rows(i).Cells(0).Value.ToString.Trim Then

                    If ValCBo = CboCus.Rows(i).Cells(0).Value Then
                        Exit For
                    Else
                        If Not ((Ps_ap11 = U3 And StatComp) Or (Ps_ap11 = U2 And StatComp = False And Eskalasi > U2)) Then
                            Exit For
                        Else
                            TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
                            If StatComp Then
                                If Not FTampil1(CboCus.Rows(i).Cells(0).Value) Then
                                    Pclear()
                                    CboCus.Focus()
                                    Exit Sub
                                Else
                                    Exit For
                                End If
                            Else
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next i
        End If
        TBoxDari.Focus()
    End Sub

    Private Sub TBoxDari_KeyUp(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxDari.KeyUp
        Dim KeyCode As Keys = e.KeyCode
        If KeyCode = Keys.Enter Then
            ' With no rows in DTFak, Enter leaves focus here.
            If DTFak.Rows.Count > 0 Then
                GridFak.Focus()
                GridFak.Rows(0).Activate()
                GridFak.ActiveRow.Cells(1).Activate()
                ' After cell 1 of the first row is activated, a simulated Enter goes to the grid,
                ' which now has focus.
                SendKeys.Send("{Enter}")
            End If
        Else
            ' Same locking rule as the date: StatComp with level U3, or level U2 with Eskalasi
            ' above U3.
            If TBoxDari.Text <> Jamx0 Then
                If StatComp Then
                    If Ps_ap11 = U3 Then
                        TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
                        Exit Sub
                    End If
                ElseIf Ps_ap11 = U2 And Eskalasi > U3 Then
                    TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub GridFak_CellChange(ByVal sender As Object, _
        ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridFak.CellChange
        If e.Cell.DataChanged Then
            ' Tests column 2 of the active row, whichever cell was edited.
            If GridFak.ActiveRow.Cells(2).Value = 0 Then
                If Ps_ap11 = U3 And Eskalasi > U3 Then
                    TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
                    Exit Sub
                End If
            ElseIf Ps_ap11 = U2 And Eskalasi > U3 Then
                ' When column 2 is non-zero at level U2 with Eskalasi above U3, column 3 is also
                ' reset to 0.
                GridFak.ActiveRow.Cells(3).Value = 0
                TBarMgr.Tools(CTlSv).SharedProps.Enabled = False
            End If
        End If
    End Sub

End Class
