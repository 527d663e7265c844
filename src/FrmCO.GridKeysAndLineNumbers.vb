' Drives keyboard entry in two Infragistics grids: the schedule grid GrdJadwal, backed by
' DtJadwal, and the order grid GrdCO, backed by DTCO. Key-up handlers move the active cell and use
' SendKeys F2 on the cell they land on. They also append a new DtJadwal row when the user moves
' past the last row, and save a GrdCO line when its last column is passed. FNoUrut and FNoUrutJ
' give the next sequence number for these rows. The shared Status field decides whether a schedule
' cell edit may toggle BtnJadwal.
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data.Common
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only read here; the value 2 is the single case in which GrdJadwal_CellChange touches
    ''' BtnJadwal or column 0.
    ''' </summary>
    Dim Status As Integer

    ''' <summary>
    ''' Runs only for edits that actually changed the cell's data; the decision rests on column 6 of
    ''' the active row, not on the edited cell.
    ''' </summary>
    Private Sub GrdJadwal_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdJadwal.CellChange
        If e.Cell.DataChanged Then
            If GrdJadwal.ActiveRow.Cells(6).Value = 1 Then
                If Status = 2 Then
                    BtnJadwal.Enabled = True
                End If
            Else
                ' Any column 6 value other than 1, with Status 2, overwrites column 0 of the row
                ' and disables BtnJadwal.
                If Status = 2 Then
                    GrdJadwal.ActiveRow.Cells(0).Value = "Menggantikan"
                    BtnJadwal.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub GrdJadwal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdJadwal.KeyUp

        ' KeyData Up and Down match only with no modifier held; those, and a key release with
        ' no active cell, end at the Exit Sub below and never reach the Select Case.
        If (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Or IsNothing(GrdJadwal.ActiveCell) Then

            ' An empty grid gets a seed row (0, "Tidak Bekerja" twice, 0 in column 3), so the user
            ' always has a row to type into; its first cell is activated and F2 is queued for
            ' after the handler returns.
            If IsNothing(GrdJadwal.ActiveCell) And GrdJadwal.Rows.Count = 0 Then
                Dim dr As DataRow
                dr = DtJadwal.NewRow
                dr(0) = 0
                dr(1) = "Tidak Bekerja"
                dr(2) = "Tidak Bekerja"
                dr(3) = 0
                DtJadwal.Rows.Add(dr)
                GrdJadwal.Refresh()
                GrdJadwal.Rows(DtJadwal.Rows.Count - 1).Activate()
                GrdJadwal.ActiveRow.Cells(0).Activate()
                SendKeys.Send("{F2}")
            End If
            Exit Sub
        Else
            ' The MdiParent cast assumes the form is hosted in FrmMain; leaving columns 0 and 1
            ' clears status bar panel 1.
            If Not (GrdJadwal.ActiveCell.Column.Index = 1 Or GrdJadwal.ActiveCell.Column.Index = 0) Then
                DirectCast(Me.MdiParent, FrmMain).StBar.Panels.Item(1).Text = ""
            End If
        End If

        ' KeyCode ignores modifiers, so the Down and Up cases below are reached only when a
        ' modifier is held with the arrow, such as Shift+Down.
        Select Case (e.KeyCode)
            Case Keys.Return, Keys.Right
                ' Columns are matched by their lowercased name; an unmatched column does nothing
                ' on Return or Right.
                Select Case (GrdJadwal.ActiveCell.Column.ToString.ToLower)
                    Case "keterangan"
                        GrdJadwal.ActiveRow.Cells(1).Activate()
                        SendKeys.Send("{F2}")
                    Case "jam_masuk"
                        GrdJadwal.ActiveRow.Cells(2).Activate()
                        SendKeys.Send("{F2}")
                    Case "jam_tolerir"
                        GrdJadwal.ActiveRow.Cells(3).Activate()
                        SendKeys.Send("{F2}")
                    Case "jam_pulang"
                        Dim x As Integer = GrdJadwal.ActiveCell.Column.Index
                        ' From jam_pulang, a row that is not last moves to the next row's cell 0;
                        ' the last row instead gets a new row appended after it.
                        If GrdJadwal.ActiveRow.Index < GrdJadwal.Rows.Count - 1 Then
                            GrdJadwal.Rows(GrdJadwal.ActiveRow.Index + 1).Activate()
                            GrdJadwal.ActiveRow.Cells(0).Activate()
                            SendKeys.Send("{F2}")
                            SendKeys.Send("{F2}")
                        ElseIf GrdJadwal.ActiveRow.Index = GrdJadwal.Rows.Count - 1 Then
                            Dim dr As DataRow
                            dr = DtJadwal.NewRow
                            ' The new row's column 0 is one more than the current row's, e.g. 3
                            ' gives 4, while column 4 takes FNoUrutJ.
                            dr(0) = GrdJadwal.ActiveRow.Cells(0).Value + 1
                            dr(1) = "Tidak Bekerja"
                            dr(2) = "Tidak Bekerja"
                            dr(4) = FNoUrutJ()
                            DtJadwal.Rows.Add(dr)
                            GrdJadwal.Refresh()
                            GrdJadwal.Rows(DtJadwal.Rows.Count - 1).Activate()
                            GrdJadwal.ActiveRow.Cells(0).Activate()
                            SendKeys.Send("{F2}")
                            SendKeys.Send("{F2}")
                            SendKeys.Send("{F2}")
                        End If
                End Select
            Case (Keys.Down)
                ' The column index is kept so the new or next row is entered in the same column;
                ' on the last row a row is appended first, built the same way as after jam_pulang.
                Dim x As Integer = GrdJadwal.ActiveCell.Column.Index
                If GrdJadwal.ActiveRow.Index = GrdJadwal.Rows.Count - 1 Then
                    Dim dr As DataRow
                    dr = DtJadwal.NewRow
                    dr(0) = GrdJadwal.ActiveRow.Cells(0).Value + 1
                    dr(1) = "Tidak Bekerja"
                    dr(2) = "Tidak Bekerja"
                    dr(4) = FNoUrutJ()
                    DtJadwal.Rows.Add(dr)
                    GrdJadwal.Refresh()
                    GrdJadwal.Rows(DtJadwal.Rows.Count - 1).Activate()
                    GrdJadwal.ActiveRow.Cells(x).Activate()
                    SendKeys.Send("{F2}")
                ElseIf GrdJadwal.ActiveRow.Index < GrdJadwal.Rows.Count - 1 Then
                    GrdJadwal.Rows(GrdJadwal.ActiveRow.Index + 1).Activate()
                    GrdJadwal.ActiveRow.Cells(x).Activate()
                    SendKeys.Send("{F2}")
                End If
            Case (Keys.Up)
                Dim x As Integer = GrdJadwal.ActiveCell.Column.Index
                ' On the first row nothing happens, so Up never wraps.
                If GrdJadwal.ActiveRow.Index > 0 Then
                    GrdJadwal.Rows(GrdJadwal.ActiveRow.Index - 1).Activate()
                    GrdJadwal.ActiveRow.Cells(x).Activate()
                    SendKeys.Send("{F2}")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter and Right move along the order line, as in the schedule grid; on the line's last
    ''' cell they save the line (PSavedBaris).
    ''' </summary>
    Private Sub GrdCO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdCO.KeyUp
        If IsNothing(GrdCO.ActiveCell) Then Exit Sub
        Select Case (e.KeyCode)
            Case Keys.Return, Keys.Right
                Dim x As Integer = GrdCO.ActiveCell.Column.Index
                ' With five columns, indices 0 to 3 step right and index 4 saves; no F2 is sent
                ' here.
                If x < GrdCO.DisplayLayout.Bands(0).Columns.Count - 1 Then
                    GrdCO.ActiveRow.Cells(x + 1).Activate()
                Else
                    PSavedBaris(GrdCO.ActiveRow.Index)
                End If
        End Select
    End Sub

    Private Sub RBtn3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn3.CheckedChanged
        ' CheckedChanged fires both when the button is checked and when it is unchecked, so
        ' phitung runs on both.
        phitung("à")
    End Sub

    ''' <summary>
    ''' Sorts DTCO by no_urut descending, reads column 0 of the top row and adds 1; with no grid
    ''' rows it returns 1.
    ''' </summary>
    Function FNoUrut() As Integer
        Dim oKode As Integer = 0
        If GrdCO.Rows.Count > 0 Then
            Dim dr() As DataRow = DTCO.Select("", "no_urut DESC")
            For i As Integer = 0 To dr.Length - 1
                ' Only the first sorted row is read; e.g. column 0 values 1, 2 and 5 give 6.
                oKode = CInt(dr(i).Item(0))
                Exit For
            Next
        End If
        oKode = oKode + 1
        Return oKode
    End Function

    ''' <summary>
    ''' Same scheme as FNoUrut over DtJadwal, guarded by GrdJadwal's row count; its result fills
    ''' column 4 of appended schedule rows.
    ''' </summary>
    Function FNoUrutJ() As Integer
        Dim oKode As Integer = 0
        If GrdJadwal.Rows.Count > 0 Then
            Dim dr() As DataRow = DtJadwal.Select("", "no_urut DESC")
            For i As Integer = 0 To dr.Length - 1
                oKode = CInt(dr(i).Item(0))
                Exit For
            Next
        End If
        oKode = oKode + 1
        Return oKode
    End Function


End Class
