Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DtpTo_KeyDown repeats this mapping, so any transaction code added or changed here must be
    ''' changed there too.
    ''' </summary>
    Private Sub DtpFrom_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DtpFrom.KeyDown
        ' Only Enter and Escape are acted on; any other key is left to the date picker.
        Select Case e.KeyCode
            Case Keys.Enter
                ' The refresh is chosen by the exact text of strtransaksi, and a code not listed
                ' here reloads nothing, yet the row activation below still runs on what the grid
                ' already shows.
                Select Case strtransaksi
                    Case "PrrMaya"
                        PviewPO()
                    Case "PrrOwen"
                        PviewPOR()
                    Case "PrrHis"
                        PviewPOB()
                    Case "SK"
                        PviewSK()
                    Case "Srn"
                        PviewSrn()
                    Case "Sin"
                        PviewSin()
                    Case "CO"
                        ' PviewCO reads both pickers and the salesperson box each time it runs, so
                        ' pressing Enter after changing a date re-runs the report for the new
                        ' range.
                        PviewCO()
                    Case "SJdetpr12"
                        PviewSJ()
                    Case "Fbtn"
                        PviewFak()
                    Case "Fab"
                        PviewFAB()
                    Case "Ttf"
                        PviewTtf()
                    Case "Tbp"
                        PviewTtp()
                    Case "SP"
                        PviewSP()
                    Case "SPK"
                        PviewSPK()
                    Case "Pbb"
                        PviewPBB()
                    Case "BkmPusatS"
                        PviewPH()
                End Select
                ' The count check is needed because Rows(0) fails on an empty grid. With no rows,
                ' focus stays on the date field.
                If DtGrid.Rows.Count > 0 Then
                    ' Moving focus to the grid with row 0 active means the next Enter reaches
                    ' DtGrid_KeyDown, which takes that row's values and closes the form.
                    DtGrid.Rows(0).Activated = True
                    DtGrid.Focus()
                End If
            Case Keys.Escape
                ' Escape closes without touching strno or the strLookUp fields, so the caller sees
                ' their earlier values.
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors DtpFrom_KeyDown so Enter in either date field gives the same refresh.
    ''' </summary>
    Private Sub DtpTo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DtpTo.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Which picker has focus makes no difference to the query, since each view reads
                ' both dates from the two controls rather than from the sender.
                Select Case strtransaksi
                    Case "PrrMaya"
                        PviewPO()
                    Case "PrrOwen"
                        PviewPOR()
                    Case "PrrHis"
                        PviewPOB()
                    Case "SK"
                        PviewSK()
                    Case "Srn"
                        PviewSrn()
                    Case "Sin"
                        PviewSin()
                    Case "CO"
                        PviewCO()
                    Case "SJdetpr12"
                        PviewSJ()
                    Case "Fbtn"
                        PviewFak()
                    Case "Fab"
                        ' PviewFAB and PviewTtf format each picker as yyyy-MM-dd, so only the
                        ' calendar day of either field affects their result.
                        PviewFAB()
                    Case "Ttf"
                        PviewTtf()
                    Case "Tbp"
                        PviewTtp()
                    Case "SP"
                        PviewSP()
                    Case "SPK"
                        PviewSPK()
                    Case "Pbb"
                        PviewPBB()
                    Case "BkmPusatS"
                        PviewPH()
                End Select
                ' Same empty-grid check as in DtpFrom_KeyDown.
                If DtGrid.Rows.Count > 0 Then
                    DtGrid.Rows(0).Activated = True
                    DtGrid.Focus()
                End If
            Case Keys.Escape
                ' As in the other picker, Escape leaves the returned fields unchanged.
                Me.Close()
        End Select
    End Sub
End Class
