' Handles payment entry on the GrdAR grid. Clicking a cell button fills the amount paid now
' (Rllapini) with the smaller of Rmmataua and RMSISA. phitung1 then recomputes the active row's
' new remaining amount (Rmmatabaru) and the form totals. The KeyUp handler moves the active cell
' between the entry columns. When Ps_ID is "1" or m_keycab is "001", the checkbox sync and the
' overpayment check are both skipped.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with "001" in both the click handler and phitung1; a match skips the same branches
    ''' there as Ps_ID = "1" does.
    ''' </summary>
    Private m_keycab As String

    ''' <summary>
    ''' Runs only when DtAr has rows, and any exception here is swallowed without a message.
    ''' </summary>
    Private Sub GrdAR_ClickCellButton(ByVal sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdAR.ClickCellButton
        Try
            If DtAr.Rows.Count > 0 Then
                ' For "H" rows, the kpx toolbar tool is enabled or disabled from hamp_cb. For "D"
                ' rows, hampd_cb is copied into hamp_cb. A jenis value other than H or D matches
                ' neither case.
                Select Case True
                    Case GrdAR.ActiveRow.Cells("jenis").Value = "H"
                        If Ps_ID = "1" Or m_keycab = "001" Then
                        Else
                            If GrdAR.ActiveRow.Cells("hamp_cb").Value = True Then
                                TbarM.Tools("kpx").SharedProps.Enabled = True
                            Else
                                TbarM.Tools("kpx").SharedProps.Enabled = False
                            End If
                        End If
                    Case GrdAR.ActiveRow.Cells("jenis").Value = "D"
                        If Ps_ID = "1" Or m_keycab = "001" Then
                        Else
                            If GrdAR.ActiveRow.Cells("hampd_cb").Value = True Then
                                GrdAR.ActiveRow.Cells("hamp_cb").Value = True
                            Else
                                GrdAR.ActiveRow.Cells("hamp_cb").Value = False
                            End If
                        End If
                End Select
                ' Both branches set Rllapini to the smaller of Rmmataua and RMSISA after Val
                ' conversion, and set bslc to show which one won. Example: Rmmataua 500 and RMSISA
                ' 800 give Rllapini 500 and bslc 0. Equal values take the Else branch, giving bslc
                ' 1.
                Select Case True
                    Case GrdAR.ActiveRow.Cells("jenis").Value = "H"
                        If Val(GrdAR.ActiveRow.Cells("Rmmataua").Value) < Val(GrdAR.ActiveRow.Cells("RMSISA").Value) Then
                            GrdAR.ActiveRow.Cells("Rllapini").Value = GrdAR.ActiveRow.Cells("Rmmataua").Value
                            GrdAR.ActiveRow.Cells("bslc").Value = 0
                        Else
                            GrdAR.ActiveRow.Cells("Rllapini").Value = GrdAR.ActiveRow.Cells("RMSISA").Value
                            GrdAR.ActiveRow.Cells("bslc").Value = 1
                        End If
                    Case GrdAR.ActiveRow.Cells("jenis").Value = "D"
                        If Val(GrdAR.ActiveRow.Cells("Rmmataua").Value) < Val(GrdAR.ActiveRow.Cells("RMSISA").Value) Then
                            GrdAR.ActiveRow.Cells("Rllapini").Value = GrdAR.ActiveRow.Cells("Rmmataua").Value
                            GrdAR.ActiveRow.Cells("bslc").Value = 0
                        Else
                            GrdAR.ActiveRow.Cells("Rllapini").Value = GrdAR.ActiveRow.Cells("RMSISA").Value
                            GrdAR.ActiveRow.Cells("bslc").Value = 1
                        End If
                End Select
                ' Must follow the fill above so that Rmmatabaru and the two totals reflect the new
                ' Rllapini.
                phitung1()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GrdAR_KeyUp(ByVal sender As Object, e As KeyEventArgs) Handles GrdAR.KeyUp
        ' Returns when there is no active cell. A plain Enter also returns here, so only Enter
        ' pressed with a modifier key reaches the Enter case below.
        If e.KeyData = Keys.Enter Or e.KeyData = Keys.Tab Or IsNothing(GrdAR.ActiveCell) = True Then Exit Sub
        Dim nmcol As String
        Select Case e.KeyCode
            Case Keys.Enter
                nmcol = GrdAR.ActiveCell.Column.ToString.ToLower
                ' The nested tests continue only when the column is hamp, rlain, ket, pot or
                ' bmata; any other column returns.
                If nmcol <> "hamp" Then
                    If nmcol <> "rlain" Then
                        If nmcol <> "ket" Then
                            If nmcol <> "pot" Then
                                If nmcol <> "bmata" Then
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
                ' Puts focus on Rllapini in the current row and then sends a Down key to the grid.
                Dim coba = GrdAR.ActiveRow.Cells("Rllapini").Activate
                SendKeys.Send("{down}")
            Case Keys.Down
                ' On any row but the last, activates the next row's first cell and then sends
                ' three Right keys. On the last row nothing happens.
                Dim indexcol As Integer = GrdAR.ActiveCell.Column.Index
                If GrdAR.ActiveRow.Index < GrdAR.Rows.Count - 1 Then
                    Dim coba = GrdAR.Rows(GrdAR.ActiveRow.Index + 1).Activate
                    Dim cobain = GrdAR.ActiveRow.Cells(0).Activate
                    SendKeys.Send("{right}")
                    SendKeys.Send("{right}")
                    SendKeys.Send("{right}")
                Else : Exit Sub
                End If
            Case Keys.Right
                ' Right is left to the grid, which moves to the next cell in the same row.
                Exit Sub
                Dim indexcol As Integer = GrdAR.ActiveCell.Column.Index
                If GrdAR.ActiveRow.Index < GrdAR.Rows.Count - 1 Then
                    GrdAR.Rows(GrdAR.ActiveRow.Index + 1).Activate()
                    GrdAR.ActiveRow.Cells(indexcol).Activate()
                    SendKeys.Send("{down}")
                Else : Exit Sub
                End If
            Case Keys.Up
                ' Keeps the same column index while moving to the previous row, then sends an
                ' extra Up key. Nothing happens on the first row.
                Dim indexcol As Integer = GrdAR.ActiveCell.Column.Index
                If GrdAR.ActiveRow.Index > 0 Then
                    GrdAR.Rows(GrdAR.ActiveRow.Index - 1).Activate()
                    Dim coba = GrdAR.ActiveRow.Cells(indexcol).Activate()
                    SendKeys.Send("{up}")
                Else : Exit Sub
                End If
            ' From hamp, moves to bmata on the previous row. From rllapini, jumps back to Hamp on
            ' the same row. Left in any other column is left to the grid.
            Case Keys.Left
                nmcol = GrdAR.ActiveCell.Column.ToString.ToLower
                If nmcol = "hamp" Then
                    If GrdAR.ActiveRow.Index > 0 Then
                        Dim ng = GrdAR.Rows(GrdAR.ActiveRow.Index - 1).Activate
                        Dim ag = GrdAR.ActiveRow.Cells("bmata").Activate()
                        SendKeys.Send("{up}")
                        Exit Sub
                    Else : Exit Sub
                    End If
                ElseIf nmcol = "rllapini" Then
                Else
                    Exit Sub
                End If
                Dim saya = GrdAR.ActiveRow.Cells("Hamp").Activate
        End Select
    End Sub

    ''' <summary>
    ''' UpdateData commits any pending cell edit first, so the comparisons and sums below read what
    ''' was just typed.
    ''' </summary>
    Public Sub phitung1()
        GrdAR.UpdateData()
        Dim brs As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim ttl, ttl1 As Decimal
        Try
            Select Case True
                Case GrdAR.ActiveRow.Cells("jenis").Value = "H"
                    If Ps_ID = "1" Or m_keycab = "001" Then
                    Else
                        Select Case True
                            ' An overpayment resets the row. Example: Rmmataua 1000 and Rllapini
                            ' 1200 give Rmmatabaru 1000 and Rllapini 0. Otherwise, with Rllapini
                            ' 400, Rmmatabaru becomes 1000 - 400 = 600.
                            Case GrdAR.ActiveRow.Cells("Rllapini").Value > GrdAR.ActiveRow.Cells("Rmmataua").Value
                                GrdAR.ActiveRow.Cells("Rmmatabaru").Value = GrdAR.ActiveRow.Cells("Rmmataua").Value
                                GrdAR.ActiveRow.Cells("Rllapini").Value = 0
                                ' The message is built after the reset, so it shows Rmmatabaru and
                                ' the zeroed Rllapini joined directly onto the text.
                                Dim jawab As DialogResult = MessageBox.Show("Perlunasan Melebihi jumlah yang masih harus dibayar..! " & _
                                                                            GrdAR.ActiveRow.Cells("Rmmatabaru").Value & _
                                                                            GrdAR.ActiveRow.Cells("Rllapini").Value)
                            Case Else
                                GrdAR.ActiveRow.Cells("Rmmatabaru").Value = GrdAR.ActiveRow.Cells("Rmmataua").Value - GrdAR.ActiveRow.Cells("Rllapini").Value
                        End Select
                    End If
                Case GrdAR.ActiveRow.Cells("jenis").Value = "D"
                    If Ps_ID = "1" Or m_keycab = "001" Then
                    Else
                        Select Case True
                            Case GrdAR.ActiveRow.Cells("Rllapini").Value > GrdAR.ActiveRow.Cells("Rmmataua").Value
                                GrdAR.ActiveRow.Cells("Rmmatabaru").Value = GrdAR.ActiveRow.Cells("Rmmataua").Value
                                GrdAR.ActiveRow.Cells("Rllapini").Value = 0
                                Dim jawab As DialogResult = MessageBox.Show("Perlunasan Melebihi jumlah yang masih harus dibayar..! " & _
                                                                            GrdAR.ActiveRow.Cells("Rmmatabaru").Value & _
                                                                            GrdAR.ActiveRow.Cells("Rllapini").Value)
                            Case Else
                                GrdAR.ActiveRow.Cells("Rmmatabaru").Value = GrdAR.ActiveRow.Cells("Rmmataua").Value - GrdAR.ActiveRow.Cells("Rllapini").Value
                        End Select
                    End If
            End Select
            ' Sums every row in the grid, not only the active one. A cell value that cannot be
            ' added to a Decimal throws and ends up in the Catch below.
            For Each brs In GrdAR.Rows
                ttl = ttl + brs.Cells("Rmmataua").Value
                ttl1 = ttl1 + brs.Cells("Rllapini").Value
            Next
            ' CEdtTotal gets the sum of Rmmataua, and CEdtBayar gets the sum of Rllapini.
            CEdtTotal.Value = ttl
            CEdtBayar.Value = ttl1
        Catch ex As Exception
            ' Unlike the click handler, errors here are shown to the user.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
