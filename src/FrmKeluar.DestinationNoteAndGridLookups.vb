' Handles keys, text changes and grid events on the form's destination combo, note box and item
' grid. Enter moves focus from CBoKe1 to CboKe, then TBoxKet, then the first cell of GridKeluar.
' Other keys compare each control's text with a stored string and enable toolbar tool 1 when it
' differs. With _IsLoad set, that needs RightsVar.Kedit. Otherwise it needs RightsVar.Kadd and a
' non-empty CBoJenis1.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks which right the change checks test: Kedit when set, Kadd with a non-empty CBoJenis1
    ''' when not.
    ''' </summary>
    Private _IsLoad As Boolean
    Dim DTKe1 As New DataTable
    Dim DTKe2 As New DataTable
    Dim CbSupp As New DataTable
    Dim CBPegawai As New DataTable
    ''' <summary>
    ''' The handlers compare control text against CBoJenis1, TBoxKet1, Grid1 and CBKe11; a
    ''' difference counts as an edit.
    ''' </summary>
    Dim CBoJenis1 As String
    Dim TBoxKet1 As String
    Dim Grid1 As String
    Dim CBKe11 As String

    ''' <summary>
    ''' Any key but Enter clears CboKe when CBoKe1 no longer equals Grid1, then rebinds CboKe to one
    ''' of the lookup tables.
    ''' </summary>
    Private Sub CBoKe1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CBoKe1.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CboKe.Focus()
            Case Else
                If CBoKe1.Text <> Grid1 Then
                    CboKe.Text = ""
                End If
                ' Text is trimmed and lower-cased, so case and surrounding spaces don't affect the
                ' match; text that matches no case leaves the DataSource as it was.
                Select Case CBoKe1.Text.Trim.ToLower
                    Case ""
                        CboKe.DataSource = CbSupp
                    Case ""
                        CboKe.DataSource = CBPegawai
                    Case ""
                        CboKe.DataSource = DTKe2
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Enables tool 1 only if CboKe differs from CBKe11 and the right for the current mode is held.
    ''' </summary>
    Private Sub CboKe_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CboKe.TextChanged
        If CboKe.Text <> CBKe11 Then
            If _IsLoad Then
                If RightsVar.Kedit Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            ElseIf RightsVar.Kadd And CBoJenis1 <> "" Then
                TBarMgr.Tools(1).SharedProps.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the TextChanged check on key release so typed edits also enable tool 1.
    ''' </summary>
    Private Sub CboKe_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CboKe.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxKet.Focus()
            Case Else
                If CboKe.Text <> CBKe11 Then
                    If _IsLoad Then
                        If RightsVar.Kedit Then
                            TBarMgr.Tools(1).SharedProps.Enabled = True
                        End If
                    ElseIf RightsVar.Kadd And CBoJenis1 <> "" Then
                        TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' On Enter, the CBoJenis text picks the path: focus the existing first row, or seed an empty
    ''' grid with one row.
    ''' </summary>
    Private Sub TBoxKet_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Select Case CBoJenis.Text.ToLower
                    Case "", ""
                        If GridKeluar.Rows.Count > 0 Then
                            GridKeluar.Rows(0).Activate()
                            GridKeluar.ActiveRow.Cells(0).Activate()
                            SendKeys.Send("")
                        End If
                    Case Else
                        ' A row is added only when the grid is empty, so Enter never stacks blank
                        ' rows.
                        If GridKeluar.Rows.Count = 0 Then
                            Dim row As DataRow = DTKeluar.NewRow
                            ' Columns 2 to 4 start at 0 rather than DBNull.
                            row(2) = 0
                            row(3) = 0
                            row(4) = 0
                            DTKeluar.Rows.Add(row)
                            GridKeluar.Refresh()
                            GridKeluar.Rows(0).Activate()
                            GridKeluar.ActiveRow.Cells(0).Activate()
                            SendKeys.Send("")
                        End If
                End Select
            ' Any other key runs the same change check against TBoxKet1.
            Case Else
                If TBoxKet.Text <> TBoxKet1 Then
                    If _IsLoad Then
                        If RightsVar.Kedit Then
                            TBarMgr.Tools(1).SharedProps.Enabled = True
                        End If
                    ElseIf RightsVar.Kadd And CBoJenis1 <> "" Then
                        TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets status-bar panel 0 from the active column: one text for columns 0 and 1, one for column
    ''' 2, one for the rest.
    ''' </summary>
    Private Sub GridKeluar_AfterCellActivate(ByVal sender As Object, ByVal e As EventArgs) Handles GridKeluar.AfterCellActivate
        Select Case GridKeluar.ActiveCell.Column.Index
            Case 0 To 1
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = ""
            Case 2
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = ""
            Case Else
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Only closing the list in column 0 acts; an empty choice zeroes columns 2 to 4.
    ''' </summary>
    Private Sub GridKeluar_AfterCellListCloseUp(ByVal sender As Object, ByVal e As CellEventArgs) Handles GridKeluar.AfterCellListCloseUp
        If e.Cell.Column.Index = 0 Then
            Try
                If GridKeluar.ActiveRow.Cells(0).Text.Trim = "" Then
                    GridKeluar.ActiveRow.Cells(2).Value = 0
                    GridKeluar.ActiveRow.Cells(3).Value = 0
                    GridKeluar.ActiveRow.Cells(4).Value = 0
                ElseIf DTKe1.Rows.Count > 0 Then
                    ' Single quotes are doubled so the text stays inside the quoted filter
                    ' literal: a'b becomes a''b.
                    Dim rows() As DataRow = DTKe1.Select("" & GridKeluar.ActiveRow.Cells(0).Text.Trim.Replace("'", "''") & "", "")
                    For Each row As DataRow In rows
                        GridKeluar.ActiveRow.Cells(1).Value = row(1)
                        ' Exit For keeps only the first matching row.
                        Exit For
                    Next
                End If
                ' P_total runs after either branch; any exception here is caught and discarded.
                P_total("")
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
