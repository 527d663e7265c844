' Handles keys, mouse and grid edits on this form's number box, date picker, note box and grid,
' moving focus and enabling toolbar tools. Enter walks focus from TBoxNo to DtpTgl to CboCus, and
' from TBoxKet into the grid. Each "changed" check reads Frm, Tgl, KD and TEMPSEARCH, which these
' handlers never assign, and picks its rights test from Frm. Date changes push a new Tgl into
' every DTFak row.
Partial Public Class FrmFaktur
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' True means only Kadd counts and edited rows get "SO"; False means Kadmin, or Kview with KD
    ''' equal to Ps_User, and edited rows get "*".
    ''' </summary>
    Private Frm As Boolean
    ''' <summary>
    ''' Compared as a string with the picker value, so any difference in text counts as a change.
    ''' </summary>
    Private Tgl As Date
    Private KD As String
    Private TEMPSEARCH As String
    ' The browse key of this form's invoices, the not-found message and the clear and print tools.
    Private Class FORM_ID
        Public Const frm_FakturPenjualan As String = "nolink"
    End Class
    Const MSG_CONT_DLU As String = "Nomor tidak ada", TOOL_CLEAR As String = "CmdSimpan", TOOL_PRINT As String = "CmdPrint"

    ''' <summary>
    ''' F2 and Enter are tested separately. A blank number skips FTampil1 and still moves on to the
    ''' date.
    ''' </summary>
    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F2 Then
            TBoxNo.Text = FBrw(FORM_ID.frm_FakturPenjualan, TBoxNo.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' On a failed lookup the error is flagged, PClear runs and focus stays in the box.
                If (FTampil1(TBoxNo.Text) = False) Then
                    Me.ErrProv.SetError(Me.TBoxNo, MSG_CONT_DLU)
                    PClear()
                    Me.TBoxNo.Focus()
                    Exit Sub
                End If
            Else
                ' Uses And rather than AndAlso, so both operands are always evaluated.
                If Frm And RightsVar.Kadd Then
                    TBarMgr.Tools(TOOL_CLEAR).SharedProps.Enabled = True
                End If
            End If
            Me.DtpTgl.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo.Text = FBrw(FORM_ID.frm_FakturPenjualan, TBoxNo.Text)
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            ' Enter leaves before the change check, so Enter alone never enables print.
            Case Keys.Enter : CboCus.Focus() : Exit Sub
        End Select

        ' Print is enabled only when the date's text differs from Tgl. With Frm set, the Add right
        ' decides; otherwise Kadmin does, or Kview when KD equals Ps_User.
        If DtpTgl.Value.ToString <> Tgl.ToString Then
            If Frm Then
                If RightsVar.Kadd Then TBarMgr.Tools(TOOL_PRINT).SharedProps.Enabled = True
            Else
                If RightsVar.Kadmin Or (RightsVar.Kview And KD = Ps_User) Then
                    TBarMgr.Tools(TOOL_PRINT).SharedProps.Enabled = True
                End If
            End If
            Try
                If DTFak.Rows.Count > 0 Then
                    ' Each row with Val above zero gets the picker date plus Cbd days (picker on
                    ' the 10th with Cbd 30 gives 30 days later); other rows get the picker date.
                    ' Any exception here is ignored.
                    For Each r In DTFak.Rows
                        If r("Val") > 0 Then
                            r("Tgl") = DtpTgl.Value.AddDays(r("Cbd"))
                        Else
                            r("Tgl") = DtpTgl.Value
                        End If
                    Next
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DtpTgl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpTgl.ValueChanged
        Try
            ' phitung1 runs once after the loop, and only when DTFak has rows; errors appear in a
            ' message box.
            If DTFak.Rows.Count > 0 Then
                For Each r In DTFak.Rows
                    If r("Val") > 0 Then
                        r("Tgl") = DtpTgl.Value.AddDays(r("Cbd"))
                    Else
                        r("Tgl") = DtpTgl.Value
                    End If
                Next
                phitung1()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub

    Private Sub TBoxKet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' With an empty grid, Enter falls through to the TEMPSEARCH check below.
                If GridFak.Rows.Count > 0 Then
                    GridFak.Refresh()
                    GridFak.Rows(0).Activate()
                    GridFak.ActiveRow.Cells(1).Activate()
                    ' Row 0 and cell 1 are activated first, so the TAB moves on from cell 1.
                    System.Windows.Forms.SendKeys.Send("{TAB}")
                    Exit Sub
                End If
        End Select

        If TBoxKet.Text <> TEMPSEARCH Then
            If Frm Then
                If RightsVar.Kadd Then TBarMgr.Tools(TOOL_PRINT).SharedProps.Enabled = True
            Else
                If RightsVar.Kadmin Or (RightsVar.Kview And KD = Ps_User) Then
                    TBarMgr.Tools(TOOL_PRINT).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub GridFak_CellChange(ByVal sender As Object, ByVal e As Global.Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridFak.CellChange
        ' Only cells whose data actually changed are handled. The row mark depends on rights, but
        ' the recalculation below does not.
        If e.Cell.DataChanged Then
            If Frm Then
                If RightsVar.Kadd Then
                    GridFak.ActiveRow.Cells(0).Value = "SO"
                    TBarMgr.Tools(TOOL_PRINT).SharedProps.Enabled = True
                End If
            Else
                If RightsVar.Kadmin Or (RightsVar.Kview And KD = Ps_User) Then
                    GridFak.ActiveRow.Cells(0).Value = "*"
                    TBarMgr.Tools(TOOL_PRINT).SharedProps.Enabled = True
                End If
            End If
            ' Keys are lowered before matching; only "keterangan" skips phitung1.
            Select Case e.Cell.Column.Key.ToLower
                Case "idbrg" : phitung1()
                Case "keterangan" : Exit Sub
                Case Else : phitung1()
            End Select
        End If
    End Sub
End Class
