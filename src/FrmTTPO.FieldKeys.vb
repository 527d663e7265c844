' Enables the "Simpan" toolbar tool when the user edits a purchase-order header field or a detail
' grid cell, and moves focus on Enter from TBoxNo to DtpTgl, CboSup, TBoxDari and then GridFak.
' Each handler compares the field with its stored value (_TglPO, _KodeSup, _KodeBrg) or with a
' sentinel date. When _AdtDetRec is False, _GowControl alone opens the save tool; when it is True,
' a per-field _PD_ flag must equal Xcc. When a lookup through FTampil0 or FTampil1 fails, Pclear
' is called and focus returns to the field.
Imports MySql.Data.MySqlClient
Imports WELTEVIK.MRj
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class FrmTTPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which gate the handlers use: _GowControl when False, the per-field _PD_ flags when
    ''' True.
    ''' </summary>
    Dim _AdtDetRec As Boolean
    ''' <summary>
    ''' Column 1 holds the name matched against CboSup text, and column 0 holds the code that is
    ''' read back.
    ''' </summary>
    Dim _DTSup As DataTable
    Dim _StatPO As String
    Dim _KodeBrg As String
    Dim _KodeSup As String
    ''' <summary>
    ''' Compared with DtpTgl.Value through ToString, so the date and the time must both match for
    ''' the field to count as unchanged.
    ''' </summary>
    Dim _TglPO As Date
    ' The browse key (and its message), the user levels, the edit gates and the default cell value.
    Private Class Tables
        Friend Shared PO As String = "PO"
    End Class
    Private Class UserLevel
        Friend Const Staf As Integer = 0, Admin As Integer = 1, Owner As Integer = 2
    End Class
    ''' <summary>
    ''' Each _PD_ flag is tested by equality with Xcc, so the gate opens when both are True and also
    ''' when both are False.
    ''' </summary>
    Dim _GowControl As Boolean, _PD_POTgl As Boolean, _PD_POHrga As Boolean, _PD_POKlrDt As Boolean, Xcc As Boolean
    Dim ColDef As String = ""

    ''' <summary>
    ''' A blank number does no lookup and only enables save under the plain gate. A successful load,
    ''' or a blank number, ends with focus on DtpTgl.
    ''' </summary>
    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F3 Then TBoxNo.Text = FBrw(Tables.PO, TBoxNo.Text)
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                If FTampil0(TBoxNo.Text) = False Then
                    ' The error text is the table key itself.
                    ErrProv.SetError(TBoxNo, Tables.PO)
                    Pclear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            ElseIf _GowControl = True And _AdtDetRec = False Then
                TBarMgr.Tools("Simpan").SharedProps.Enabled = True
            End If
            DtpTgl.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A left click opens the same browse that F3 does.
    ''' </summary>
    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TBoxNo.Text = FBrw(Tables.PO, TBoxNo.Text)
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CboSup.Focus()
            Case Else
                ' Every key other than Enter, including arrow keys, triggers this comparison, and
                ' the branch only ever enables the save tool.
                If DtpTgl.Value.ToString <> _TglPO.ToString Then
                    If _AdtDetRec = False Then
                        If _GowControl = True Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    ElseIf _PD_POTgl = Xcc Then
                        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub CboSup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboSup.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                If _AdtDetRec = True Then
                    Dim KodeVnd As String = ""
                    ' Trimmed names are compared and the first matching row wins.
                    For Each R As DataRow In _DTSup.Rows
                        If R(1).ToString.Trim = CboSup.Text.Trim Then
                            KodeVnd = R(0)
                            Exit For
                        End If
                    Next

                    ' An unmatched name leaves KodeVnd empty and is treated like a failed load.
                    If KodeVnd.Trim <> "" Then
                        If Not FTampil1(KodeVnd) Then
                            Pclear()
                            CboSup.Focus()
                            Exit Sub
                        End If
                    Else
                        Pclear()
                        CboSup.Focus()
                        Exit Sub
                    End If
                End If
                ' When _AdtDetRec is False, Enter moves on without any supplier lookup.
                TBoxDari.Focus()
            Case Else
                If CboSup.Rows.Count > 0 Then
                    For I As Integer = 0 To CboSup.Rows.Count - 1
                        If CboSup.Text.Trim = CboSup.Rows(I).Cells(1).Value.ToString.Trim Then
                            If _KodeSup <> CType(CboSup.Rows(I).Cells(0).Value, String) Then
                                ' And binds tighter than Or, so Admin always passes, while Staf
                                ' and Owner pass only when _AdtDetRec is False. For example, with
                                ' Ps_ap11 = 1 and _AdtDetRec True, save is enabled and FTampil1
                                ' runs.
                                If Ps_ap11 = UserLevel.Staf And _AdtDetRec = False Or Ps_ap11 = UserLevel.Admin Or Ps_ap11 = UserLevel.Owner And _AdtDetRec = False Then
                                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                                    If _AdtDetRec = True Then
                                        If FTampil1(CStr(CboSup.Rows(I).Cells(0).Value)) = False Then
                                            Pclear()
                                            CboSup.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                                ' Both branches stop at the first row whose name matches, and a
                                ' code equal to _KodeSup changes nothing.
                                Exit For
                            Else
                                Exit For
                            End If
                        End If
                    Next
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Repeats the KeyUp name-matching logic for a mouse selection, then moves to TBoxDari unless
    ''' the load fails.
    ''' </summary>
    Private Sub CboSup_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CboSup.RowSelected
        If CboSup.Rows.Count > 0 Then
            For I As Integer = 0 To CboSup.Rows.Count - 1
                If CboSup.Text.Trim = CboSup.Rows(I).Cells(1).Value.ToString.Trim Then
                    If _KodeSup <> CType(CboSup.Rows(I).Cells(0).Value, String) Then
                        If Ps_ap11 = UserLevel.Staf And _AdtDetRec = False Or Ps_ap11 = UserLevel.Admin Or Ps_ap11 = UserLevel.Owner And _AdtDetRec = False Then
                            TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                            If _AdtDetRec = True Then
                                If FTampil1(CStr(CboSup.Rows(I).Cells(0).Value)) = False Then
                                    Pclear()
                                    CboSup.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Next
        End If
        TBoxDari.Focus()
    End Sub


    Private Sub TBoxDari_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxDari.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' With no rows in DTFak, Enter leaves focus in TBoxDari.
                If DTFak.Rows.Count > 0 Then
                    GridFak.Focus()
                    GridFak.Rows(0).Activate()
                    GridFak.ActiveRow.Cells(0).Activate()
                    SendKeys.Send("{F2}")
                End If
            Case Else
                ' This field uses _PD_POHrga as its gate when _AdtDetRec is True.
                If TBoxDari.Text <> _KodeBrg Then
                    If _AdtDetRec = False Then
                        If _GowControl = True Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    ElseIf _PD_POHrga = Xcc Then
                        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    End If
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Acts only on committed changes and always inspects cell 8 of the active row, whichever cell
    ''' changed.
    ''' </summary>
    Private Sub GridFak_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridFak.CellChange
        If e.Cell.DataChanged Then
            ' Equals on the boxed values matches only a Date holding 1 January 1990. Because day
            ' and month are both 01, the literal parses to the same date under either order, and
            ' any non-Date value takes this branch.
            If Not Equals(GridFak.ActiveRow.Cells(8).Value, CDate("01-01-1990")) Then
                If _AdtDetRec = False Then
                    If _GowControl = True Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                ElseIf _PD_POKlrDt = Xcc Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            ElseIf Equals(GridFak.ActiveRow.Cells(8).Value, CDate("01-01-1990")) Then
                If _AdtDetRec = False Then
                    If _GowControl = True Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                ElseIf _PD_POKlrDt = Xcc Then
                    ' Under the per-field gate, a sentinel date in cell 8 is replaced with ColDef
                    ' before save is enabled.
                    GridFak.ActiveRow.Cells(8).Value = ColDef
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub
End Class
