' Key and mouse handlers that drive entry of the form's header fields. F1 or a right click
' replaces a box's text with what FBrw returns. Enter validates through FTampil1 or FTampilCO and
' moves focus from No to the date, then CO, plate, address, Ket and finally the grid. Any other
' key compares the date, plate, address or Ket against Nows, PlatLama, AddrLama or KetLama. When a
' value differs, the NEW tool is disabled if Ubah is True and Ps_ap11 equals Cons.constYes, or if
' Ubah is False, Ps_ID10 is 1 and KodeStat is not "ADM". Nothing in this file enables NEW again.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks which disabling rule applies: the Ps_ap11 rule when True, the Ps_ID10 and KodeStat
    ''' rule when False.
    ''' </summary>
    Dim Ubah As Boolean
    ''' <summary>
    ''' Compared only through its yyyy-MM-dd text, so a different time on the same day counts as
    ''' unchanged.
    ''' </summary>
    Dim Nows As DateTime
    ''' <summary>
    ''' Only the exact value "ADM" exempts the user from the Ps_ID10 rule.
    ''' </summary>
    Dim KodeStat As String
    Dim KetLama As String
    Dim AddrLama As String
    Dim PlatLama As String

    ''' <summary>
    ''' F1 and Enter are tested in separate Ifs, but one key press has one KeyCode, so at most one
    ''' branch runs.
    ''' </summary>
    Private Sub KeyUp_No(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo.Text = FBrw("SJ", TBoxNo.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' On a failed lookup, Exit Sub keeps focus on TBoxNo instead of letting it reach
                ' DtpTgl.
                If FTampil1(TBoxNo.Text) = False Then
                    ErrProv.SetError(TBoxNo, "Kode Outlet Are Not Registered !")
                    PClear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            ElseIf Ps_ap11 = Cons.constYes And Ubah = True Then
                TBarMgr.Tools("NEW").SharedProps.Enabled = False
            End If
            DtpTgl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A right click browses exactly as F1 does, passing the current text to FBrw.
    ''' </summary>
    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = MouseButtons.Right Then
            TBoxNo.Text = FBrw("SJ", TBoxNo.Text)
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                TBoxCO.Focus()
            Case Else
                ' Runs on every non-Enter key, arrows included, so the check repeats until the
                ' date matches Nows again.
                If DtpTgl.Value.ToString("yyyy-MM-dd") <> Nows.ToString("yyyy-MM-dd") Then
                    If Ubah = True Then
                        If Ps_ap11 = Cons.constYes Then
                            TBarMgr.Tools("NEW").SharedProps.Enabled = False
                        End If
                    Else
                        If Ps_ID10 = 1 And KodeStat <> "ADM" Then
                            TBarMgr.Tools("NEW").SharedProps.Enabled = False
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Unlike KeyUp_No, the lookup runs only when Ubah is True. With text and Ubah False, the
    ''' ElseIf also fails, so focus simply moves to the plate.
    ''' </summary>
    Private Sub KeyUp_CO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxCO.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxCO.Text = FBrw("CO", TBoxCO.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxCO.Text.Trim <> "" And Ubah = True Then
                If FTampilCO(TBoxCO.Text) = False Then
                    ErrProv.SetError(TBoxCO, "Kode CO Are Not Registered !")
                    PClear()
                    TBoxCO.Focus()
                    Exit Sub
                End If
            ElseIf Ps_ap11 = Cons.constYes And Ubah = True Then
                TBarMgr.Tools("NEW").SharedProps.Enabled = False
            End If
            TBoxPlat.Focus()
        End If
    End Sub

    Private Sub TBoxCO_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxCO.MouseDown
        If e.Button = MouseButtons.Right Then
            TBoxCO.Text = FBrw("CO", TBoxCO.Text)
        End If
    End Sub

    ''' <summary>
    ''' Any non-Enter key, arrows included, re-runs the plate comparison.
    ''' </summary>
    Private Sub TBoxPlat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPlat.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                CboAddr.Focus()
            Case Else
                ' PlatLama is the plate value that edits are measured against.
                If Not (TBoxPlat.Text = PlatLama) Then
                    If Ubah = True Then
                        If Ps_ap11 = Cons.constYes Then
                            TBarMgr.Tools("NEW").SharedProps.Enabled = False
                        End If
                    Else
                        If Ps_ID10 = 1 And KodeStat <> "ADM" Then
                            TBarMgr.Tools("NEW").SharedProps.Enabled = False
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub CboAddr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboAddr.ValueChanged
        ' Any exception raised by the check is discarded, so ValueChanged never fails back into
        ' the combo.
        Try
            ' The same check is in CboAddr_KeyUp, so picking from the list and typing both count
            ' as a change from AddrLama.
            If CboAddr.Text <> AddrLama Then
                If Ubah = True Then
                    If Ps_ap11 = Cons.constYes Then
                        TBarMgr.Tools("NEW").SharedProps.Enabled = False
                    End If
                Else
                    If Ps_ID10 = 1 And KodeStat <> "ADM" Then
                        TBarMgr.Tools("NEW").SharedProps.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter only moves focus. Every other key repeats the AddrLama check done in
    ''' CboAddr_ValueChanged.
    ''' </summary>
    Private Sub CboAddr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboAddr.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                TBoxKet.Focus()
            Case Else
                If CboAddr.Text <> AddrLama Then
                    If Ubah = True Then
                        If Ps_ap11 = Cons.constYes Then
                            TBarMgr.Tools("NEW").SharedProps.Enabled = False
                        End If
                    Else
                        If Ps_ID10 = 1 And KodeStat <> "ADM" Then
                            TBarMgr.Tools("NEW").SharedProps.Enabled = False
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub KeyUp_Ket(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                ' Enter acts only while the grid is empty; with rows already present it does
                ' nothing.
                If GridSJ.Rows.Count = 0 Then
                    ' The row goes into DTSJ first and the grid is refreshed, so Rows(0) exists
                    ' before it is activated. It starts with column 0 set to 1 and column 1 set to
                    ' 0.
                    Dim newdata As DataRow = DTSJ.NewRow()
                    newdata(0) = 1
                    newdata(1) = 0
                    DTSJ.Rows.Add(newdata)
                    GridSJ.Refresh()
                    GridSJ.Rows(0).Activate()
                    GridSJ.ActiveRow.Cells(1).Activate()
                    ' F2 puts the activated cell 1 into edit mode so typing can start at once.
                    SendKeys.Send("{F2}")
                End If
            Case Else
                ' The same change check as the other fields, measured against KetLama.
                If TBoxKet.Text <> KetLama Then
                    If Ubah = True Then
                        If Ps_ap11 = Cons.constYes Then
                            TBarMgr.Tools("NEW").SharedProps.Enabled = False
                        End If
                    Else
                        If Ps_ID10 = 1 And KodeStat <> "ADM" Then
                            TBarMgr.Tools("NEW").SharedProps.Enabled = False
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Focus entering the grid is sent back to the address box while its text is empty, so lines
    ''' cannot be reached without an address.
    ''' </summary>
    Private Sub GridSJ_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSJ.GotFocus
        If CboAddr.Text = "" Then
            CboAddr.Focus()
        End If
    End Sub

End Class
