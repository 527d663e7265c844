' Event handlers for the SPK form's edit controls: three text boxes (TBoxKFilm, TBoxKPisau,
' TBoxKet) and two grids (GrdProses, GrdBahan). Down moves focus along the chain TBoxKFilm →
' TBoxKPisau → TBoxKet → GrdProses. Other keys compare a box's text with its stored starting value
' and may enable a TBarMgr toolbar tool. The handlers only read Baru, the three *Awal fields and
' cee5045afb4c700f9c756edba263988ef, so those must be set before the user starts editing.
' GrdProses edits can enable a tool and overwrite a cell, while GrdBahan deletions are confirmed
' and, for some rows, run a MySQL statement per row before the grid removes them.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc

Imports Infragistics.Win.UltraWinEditors

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Imports MySql.Data.MySqlClient
Imports MySql.Data

Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies connections for the GrdBahan deletion handler: F_con is called with four values
    ''' from A, and its result is used as the MySqlConnection for each row's statement.
    ''' </summary>
    Private KlsKoneksi As New WELTEVIK
    ''' <summary>
    ''' Chooses which branch each text-box handler takes, so the same edit checks a different flag
    ''' and enables a different tool depending on its value.
    ''' </summary>
    Private Baru As Boolean
    ''' <summary>
    ''' In this file, TeksSql and KmdSql are set only by the GrdBahan deletion handler and are
    ''' overwritten for each row it processes.
    ''' </summary>
    Private TeksSql As String
    Private KmdSql As MySqlCommand

    ''' <summary>
    ''' Every handler compares this with the same string,
    ''' A...cbe55709bfe1130adde3c11a816f56017(27802). When they are equal, edits outside the Baru
    ''' branch never enable a tool, GrdProses changes do nothing, and every GrdBahan deletion is
    ''' cancelled.
    ''' </summary>
    Private cee5045afb4c700f9c756edba263988ef As String
    ''' <summary>
    ''' Starting texts that the KeyUp handlers compare against; a box whose text still equals its
    ''' value enables nothing.
    ''' </summary>
    Private KetAwal As String
    Private KFilmAwal As String
    Private KPisauAwal As String

    ''' <summary>
    ''' Only Down is handled as navigation; every other key release, arrows and Tab included, runs
    ''' the comparison below.
    ''' </summary>
    Private Sub TBoxKFilm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKFilm.KeyUp
        Select Case e.KeyCode
            Case Keys.Down
                TBoxKPisau.Focus()
            Case Else
                Try
                    ' The tool is enabled as soon as the text differs from
                    ' KFilmAwal. Nothing here disables it again, even if
                    ' the text is changed back.
                    If TBoxKFilm.Text <> KFilmAwal Then
                        ' Baru picks which permission flag applies.
                        ' Only the False branch also checks cee5045afb4c700f9c756edba263988ef.
                        If Baru Then
                            If A.c12ff561f890d95a9067769bec9cede66.c9d24dede82977e56c69fd6c20ec15d39 = True Then
                                ' The two branches look the tool up with different keys (250606
                                ' here, 250626 below), so the same edit enables a different
                                ' toolbar tool depending on Baru.
                                TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250606)).SharedProps.Enabled = True
                            End If
                        ElseIf A.c12ff561f890d95a9067769bec9cede66.c2758686951b2217af561c9714df43ca2 = True And cee5045afb4c700f9c756edba263988ef <> A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(27802) Then
                            TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250626)).SharedProps.Enabled = True
                        End If
                    End If
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the film box, checked against KPisauAwal. Down moves
    ''' to the notes box.
    ''' </summary>
    Private Sub TBoxKPisau_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKPisau.KeyUp
        Select Case e.KeyCode
            Case Keys.Down
                Dim focused As Boolean = TBoxKet.Focus()
            Case Else
                Try
                    ' This box uses its own pair of tool keys, 250646 and 250666, so each text box
                    ' can enable a separate tool.
                    If TBoxKPisau.Text <> KPisauAwal Then
                        If Baru Then
                            If A.c12ff561f890d95a9067769bec9cede66.c9d24dede82977e56c69fd6c20ec15d39 = True Then
                                TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250646)).SharedProps.Enabled = True
                            End If
                        ElseIf A.c12ff561f890d95a9067769bec9cede66.c2758686951b2217af561c9714df43ca2 = True And cee5045afb4c700f9c756edba263988ef <> A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(27802) Then
                            TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250666)).SharedProps.Enabled = True
                        End If
                    End If
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern, checked against KetAwal. Down moves focus into the
    ''' process grid.
    ''' </summary>
    Private Sub TBoxKet_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            Case Keys.Down
                Dim focused As Boolean = GrdProses.Focus()
            Case Else
                Try
                    ' Tool keys here are 250686 and 250706, following the same new-versus-existing
                    ' split as the other two boxes.
                    If TBoxKet.Text <> KetAwal Then
                        If Baru Then
                            If A.c12ff561f890d95a9067769bec9cede66.c9d24dede82977e56c69fd6c20ec15d39 = True Then
                                TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250686)).SharedProps.Enabled = True
                            End If
                        ElseIf A.c12ff561f890d95a9067769bec9cede66.c2758686951b2217af561c9714df43ca2 = True And cee5045afb4c700f9c756edba263988ef <> A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(27802) Then
                            TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250706)).SharedProps.Enabled = True
                        End If
                    End If
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Acts only when the edited cell's DataChanged is True. The branch is chosen by comparing the
    ''' active row's cell 250714 with the value 250718. When they match, only a tool is enabled.
    ''' When they differ, the row's cell 250758 is also overwritten with the 250762 value before a
    ''' tool is enabled.
    ''' </summary>
    Private Sub GrdProses_CellChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdProses.CellChange
        If e.Cell.DataChanged = True Then
            If GrdProses.ActiveRow.Cells.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250714)).Value = A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250718) Then
                If A.c12ff561f890d95a9067769bec9cede66.c9d24dede82977e56c69fd6c20ec15d39 = True And cee5045afb4c700f9c756edba263988ef <> A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(27802) Then
                    TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250738)).SharedProps.Enabled = True
                End If
            Else
                If A.c12ff561f890d95a9067769bec9cede66.c2758686951b2217af561c9714df43ca2 = True And cee5045afb4c700f9c756edba263988ef <> A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(27802) Then
                    GrdProses.ActiveRow.Cells.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250758)).Value = A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250762)
                    TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250766)).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub GrdProses_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdProses.KeyUp
        ' Paging keys, or any key with no active cell, leave without moving anything; this keeps
        ' the ActiveCell reads in the Else branch from running on Nothing.
        If e.KeyData = Keys.PageDown Or e.KeyData = Keys.PageUp Or IsNothing(GrdProses.ActiveCell) = True Then
            If IsNothing(GrdProses.ActiveCell) = True And GrdProses.Rows.Count = 0 Then
            Else
                Exit Sub
            End If
        Else
            Select Case e.KeyCode
                Case Keys.Right, Keys.Enter
                    ' Column names are lowercased before matching, so the comparison strings from
                    ' A must be lowercase to match.
                    Dim columnName As String = GrdProses.ActiveCell.Column.ToString.ToLower
                    Select Case columnName
                        ' These two columns jump sideways within the same row to cell 250818
                        ' instead of moving down.
                        Case A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(37634), _
                        A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(15271)
                            Dim cellActivated As Boolean = GrdProses.ActiveRow.Cells.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250818)).Activate()
                            SendKeys.Send(A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(37156))
                            Exit Sub
                        ' These four columns fall through to the move-to-next-row code below;
                        ' every other column makes Right and Enter do nothing.
                        Case A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(1671), _
                        A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(2762), _
                        A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(281750), _
                        A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(281763)
                        Case Else
                            Exit Sub
                    End Select
                    Dim columnIndex As Integer = GrdProses.ActiveCell.Column.Index
                    ' On the last row nothing moves. With 5 rows (indexes 0–4), index 4 stays put,
                    ' while index 2 moves to row 3.
                    If GrdProses.ActiveRow.Index >= GrdProses.Rows.Count - 1 Then

                    Else
                        ' Activating the row first makes ActiveRow refer to the new row, so the
                        ' cell lookup that follows lands in the next row, not the current one.
                        Dim rowActivated As Boolean = GrdProses.Rows(GrdProses.ActiveRow.Index + 1).Activate()
                        GrdProses.ActiveRow.Cells.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250830)).Activate()
                        ' The same SendKeys string (37156) is sent after every move in this
                        ' handler, and it goes to whatever control has focus once the new cell is
                        ' active.
                        SendKeys.Send(A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(37156))
                    End If
                    Exit Sub
                Case Keys.Down
                    ' The column index is captured before the row changes, so the new row is
                    ' entered at the same column position.
                    Dim columnIndex As Integer = GrdProses.ActiveCell.Column.Index
                    ' Down on the last row does nothing. Down on row 1 of 3 activates row 2 at the
                    ' captured column.
                    If GrdProses.ActiveRow.Index = GrdProses.Rows.Count - 1 OrElse GrdProses.ActiveRow.Index >= GrdProses.Rows.Count - 1 Then
                    Else
                        GrdProses.Rows(GrdProses.ActiveRow.Index + 1).Activate()
                        GrdProses.ActiveRow.Cells.Item(columnIndex).Activate()
                        SendKeys.Send(A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(37156))
                    End If
                    Exit Sub
                Case Keys.Up
                    Dim columnIndex As Integer = GrdProses.ActiveCell.Column.Index
                    ' Up on row 0 does nothing; otherwise the row above is entered at the same
                    ' column index.
                    If GrdProses.ActiveRow.Index > 0 Then
                        Dim rowActivated As Boolean = GrdProses.Rows(GrdProses.ActiveRow.Index - 1).Activate()
                        GrdProses.ActiveRow.Cells.Item(columnIndex).Activate()
                        SendKeys.Send(A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(37156))
                    End If
            End Select
        End If
    End Sub

    Private Sub GrdBahan_BeforeRowsDeleted(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdBahan.BeforeRowsDeleted
        ' The grid's own delete prompt is switched off so that only this handler's question
        ' appears.
        e.DisplayPromptMsg = False
        ' Deletion is refused outright when the c5ee3b6d197805ec0ac7f2ef8a8e0bcba flag is False,
        ' or when cee5045afb4c700f9c756edba263988ef equals the 27802 string.
        If A.c12ff561f890d95a9067769bec9cede66.c5ee3b6d197805ec0ac7f2ef8a8e0bcba = False Or cee5045afb4c700f9c756edba263988ef = A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(27802) Then
            e.Cancel = True
        Else
            ' The question names only the active row's cell 1, even when e.Rows holds several
            ' selected rows.
            Dim answer As DialogResult = _
                MessageBox.Show(A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(296698) & GrdBahan.ActiveRow.Cells.Item(1).Value & A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(296723), _
                A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(296750), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If answer = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
            ' This check runs over all rows before any statement is sent. If rows with cell 2
            ' values of 0 and 3 are selected together, the whole deletion is cancelled at the
            ' second row, and no statement runs for the first.
            For Each row As UltraGridRow In e.Rows
                If row.Cells.Item(2).Value > 0 Then
                    e.Cancel = True  'Batal Dulu ahh
                    Dim infoResult As DialogResult = _
                        MessageBox.Show(A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(53355) & row.Cells(1).Text & A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(296783), _
                        A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(53417))
                    Exit Sub
                End If
            Next
            ' Only rows whose cell 3 is 0 get a database statement; other rows are removed from
            ' the grid with no statement, as long as nothing cancels.
            For Each row As UltraGridRow In e.Rows
                If row.Cells.Item(3).Value = 0 Then
                    Dim Cek As Integer
                    Dim Jn As Integer
                    Dim Conn As New MySqlConnection
                    ' Cek comes from TBoxNo's text and Jn from the row's cell 2. Both are joined
                    ' into the statement text with strings from A and
                    ' A.cf286f5b995f2c58d7230bddaf1e0971e.
                    Cek = Int32.Parse(TBoxNo.Text)
                    Jn = row.Cells.Item(2).Value
                    ' Each qualifying row opens its own connection, which is closed before the
                    ' next row is handled.
                    Conn = KlsKoneksi.F_con(A.c12ff561f890d95a9067769bec9cede66.ca8cebc9256a0f7d5c71b8b48fae2687c, _
                               A.c12ff561f890d95a9067769bec9cede66.c6de97ebeba6045863b9a2e2da7792eec, _
                               A.c12ff561f890d95a9067769bec9cede66.c885c3a0429f884f85cecdb3f81426855, _
                               A.c12ff561f890d95a9067769bec9cede66.ca50c0767423bb379f0f5ff5d37377180)
                    Try
                        Conn.Open()
                        TeksSql = A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(296866) & A.c12ff561f890d95a9067769bec9cede66.cf286f5b995f2c58d7230bddaf1e0971e & A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(37470) & Cek & A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(37497) & Jn & A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(35460)
                        KmdSql = New MySqlCommand(TeksSql, Conn)
                        Dim dr As Integer
                        dr = KmdSql.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failure cancels the entire deletion, so no rows leave the grid.
                        ' Statements already run for earlier rows in this loop are not undone.
                        e.Cancel = True
                        Dim errorResult As DialogResult = _
                            MessageBox.Show(A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(2316) & ex.Message)
                    End Try
                    ' The connection is closed on both success and failure before the Cancel check
                    ' decides whether to stop.
                    Conn.Close()
                    If e.Cancel Then Exit Sub
                    ' This is reached only after the statement runs.
                    TBarMgr.Tools.Item(A.c2c7cb5e59cd594d7633cec20bafaec17.cd0e51ab3771e33db816f21d20ea8fceb(250962)).SharedProps.Enabled = True
                    ' One message is shown per row whose statement succeeded, so deleting three
                    ' qualifying rows shows three messages.
                    Dim doneResult As DialogResult = _
                        MessageBox.Show(A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(53355) & row.Cells(1).Text & A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(53368), _
                        A.c9450aa9672b505d8292388df13a4b576.cbe55709bfe1130adde3c11a816f56017(53417))
                End If
            Next
        End If
    End Sub

End Class
