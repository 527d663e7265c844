' Handles keyboard movement through the quantity and time boxes and the line-item grid, and turns
' on the "Add | Save" tool once a field moves away from its starting value. Each KeyUp handler
' moves focus to the next field on Enter. Any other key compares the field with its snapshot
' (jumlah1, jumlah2, J1Awal to JSAwal), then checks ModeUbah, langkah1, langkah2 and edtmd before
' enabling Save. Enter in TboxJS moves into GridPH, first adding a blank DTPH row if the grid is
' empty. The grid handlers set status-bar hints and, when a column-1 dropdown closes, fill column
' 2 from dt and call P_total("D").
Imports System.data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors


Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which flag controls enabling Save: when True, langkah2 alone decides; when False,
    ''' langkah1 and edtmd decide.
    ''' </summary>
    Dim ModeUbah As Boolean
    ''' <summary>
    ''' Lookup table searched by its nas column after a grid dropdown closes; its column at index 1
    ''' is copied into grid column 2, and nothing is looked up while it has no rows.
    ''' </summary>
    Dim dt As New DataTable
    Dim langkah1, langkah2 As Boolean
    ''' <summary>
    ''' J1Awal and the three snapshots on the next line hold the masked boxes' Text; each key press
    ''' compares the box against them.
    ''' </summary>
    Dim edtmd, J1Awal As String
    Dim J2Awal, JTAwal, JSAwal As String
    ''' <summary>
    ''' Decimal snapshots compared with TBoxBagus.Value and TBoxReject.Value on each key that is not
    ''' Enter.
    ''' </summary>
    Dim jumlah1, jumlah2 As Decimal

    Private Sub TBoxBagus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxBagus.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxReject.Focus()
            Case Else
                ' Save is only ever switched on here, never off, so returning the value to jumlah1
                ' leaves Save enabled if it was already on.
                If TBoxBagus.Value <> jumlah1 Then
                    ' With ModeUbah set, langkah2 alone decides. Otherwise langkah1 must be set and
                    ' edtmd must not be a single space.
                    If ModeUbah = True Then
                        If langkah2 = True Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    Else
                        If langkah1 = True And edtmd <> " " Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same enable rule as TBoxBagus but compares against jumlah2; Enter continues to
    ''' CBoLok2.
    ''' </summary>
    Private Sub TBoxReject_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxReject.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoLok2.Focus()
            Case Else
                If TBoxReject.Value <> jumlah2 Then
                    If ModeUbah = True Then
                        If langkah2 = True Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    Else
                        If langkah1 = True And edtmd <> " " Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
    Private Sub CBoLok2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoLok2.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves on to the first of the four masked time boxes, which are visited in
                ' order J1, J2, JT, JS.
                TboxJ1.Focus()
            Case Else
                ' This field has no snapshot to compare against. Any non-Enter key enables Save,
                ' but only when ModeUbah and langkah2 are both set.
                If ModeUbah = True And langkah2 = True Then
                    TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same enable rule as the quantity boxes, but compares strings rather than decimals.
    ''' </summary>
    Private Sub TboxJ1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxJ1.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TboxJ2.Focus()
            Case Else
                ' MaskedTextBox.Text follows TextMaskFormat, so J1Awal must be captured in the same
                ' format or every key will look like a change.
                If TboxJ1.Text <> J1Awal Then
                    If ModeUbah = True Then
                        If langkah2 = True Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    Else
                        If langkah1 = True And edtmd <> " " Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TboxJ2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxJ2.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TboxJT.Focus()
            Case Else
                If TboxJ2.Text <> J2Awal Then
                    If ModeUbah = True Then
                        If langkah2 = True Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    Else
                        If langkah1 = True And edtmd <> " " Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TboxJT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxJT.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TboxJS.Focus()
            Case Else
                If TboxJT.Text <> JTAwal Then
                    If ModeUbah = True Then
                        If langkah2 = True Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    Else
                        If langkah1 = True And edtmd <> " " Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The last header field: Enter moves into the grid instead of another box, while other keys
    ''' follow the usual snapshot rule against JSAwal.
    ''' </summary>
    Private Sub TboxJS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxJS.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' With an empty grid, a DTPH row is added with column 1 blank and columns 2 and 3
                ' zero. Activating Rows(0) right after Refresh depends on GridPH being bound to
                ' DTPH, so the new row is its only row.
                If GridPH.Rows.Count = 0 Then
                    Dim newrow As DataRow = DTPH.NewRow
                    newrow.Item(1) = ""
                    newrow.Item(2) = 0
                    newrow.Item(3) = 0
                    DTPH.Rows.Add(newrow)
                    GridPH.Refresh()
                    GridPH.Rows.Item(0).Activate()
                    GridPH.ActiveRow.Cells(1).Activate()
                    ' SendKeys queues an F2 keystroke for whichever control holds focus when it is
                    ' processed; F2 is the key the column-1 status hint tells users to press.
                    SendKeys.Send("{F2}")
                Else
                    ' When rows already exist, the last row is activated rather than a new one
                    ' added, so editing resumes at the end of the list.
                    GridPH.Rows.Item(GridPH.Rows.Count - 1).Activate()
                    GridPH.ActiveRow.Cells(1).Activate()
                    SendKeys.Send("{F2}")
                End If

            Case Else
                If TboxJS.Text <> JSAwal Then
                    If ModeUbah = True Then
                        If langkah2 = True Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    Else
                        If langkah1 = True And edtmd <> " " Then
                            TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The active column's index picks the hint in status panel 3 of the MDI parent, and any other
    ''' column clears it. The cast throws if the parent is not a FrmMain.
    ''' </summary>
    Private Sub GridPH_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPH.AfterCellActivate
        Select Case GridPH.ActiveCell.Column.Index
            Case 1
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = "Tekan Tombol [F2] Untuk Mencari"
            Case 2
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = "Tekan Tombol [F2] Untuk Nota Pembelian"
            Case Else
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = ""
        End Select
    End Sub

    Private Sub GridPH_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridPH.AfterCellListCloseUp
        ' Only closing a dropdown in column 1 does anything; closing one in another column is
        ' ignored.
        If e.Cell.Column.Index = 1 Then
            Try
                ' A blank choice is stored as "-" with zeros in columns 2 and 3, so the row never
                ' keeps stale figures.
                If GridPH.ActiveRow.Cells(1).Text.Trim() = "" Then
                    GridPH.ActiveRow.Cells(1).Value = "-"
                    GridPH.ActiveRow.Cells(2).Value = 0
                    GridPH.ActiveRow.Cells(3).Value = 0

                Else
                    If dt.Rows.Count > 0 Then
                        'harga
                        Dim result3 As DataRow() = dt.Select("nas='" & GridPH.ActiveRow.Cells(1).Text.Trim().Replace("'", "''") & "'", "")
                        Dim row3 As DataRow
                        For Each row3 In result3
                            GridPH.ActiveRow.Cells(2).Value = row3(1)
                            Exit For
                        Next

                    End If
                End If

                ' Runs after both branches, so any change to column 2 or 3 is followed by the
                ' recalculation in P_total.
                Call P_total("D")

            Catch ex As Exception
                ' Any error in the lookup or the total is shown in a message box captioned with
                ' the form's title instead of propagating out of the grid event.
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

End Class
