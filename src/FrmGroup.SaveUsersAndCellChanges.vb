' Saves a group's user access choices to MySQL, and enables the Save toolbar button when
' checkboxes change in three grids. The cell-change handlers use the first column's value and the
' StrCon permission flags to decide whether Save becomes available. PSave reads the group code
' from GridGroup's active row. It then either deletes that group's mgroup_aks rows or runs one
' batched statement built from DtUser. GridBra's handler also refuses to set column 5 on a row
' while another row already has it set.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Partial Public Class FrmGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies, through F_con, the MySqlConnection that PSave opens.
    ''' </summary>
    Dim Fl As New WELTEVIK
    ''' <summary>
    ''' Form-level holder for the batched statement that PSave runs in its non-add branch.
    ''' </summary>
    Dim cmdDB2 As MySqlCommand
    ''' <summary>
    ''' A Status equal to StrMsg.STTambah runs the delete, and any other value runs the batched
    ''' write. Errors are shown in a message box, and afterwards the connection is closed and Pclear
    ''' runs either way.
    ''' </summary>
    Private Sub PSave(ByVal Status As String)
        Me.Cursor = Cursors.WaitCursor
        ' Commits any edit still pending in GridUser, so DtUser holds the latest check states
        ' before the loop reads it.
        Me.GridUser.UpdateData()
        Dim CmdTmp As String
        Dim mKonek As New MySqlConnection
        Dim Rd As MySqlDataReader
        Dim Cmd As New MySqlCommand
        mKonek = Fl.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        CmdTmp = ""
        Dim SQLCmd As String
        Try
            mKonek.Open()
            If Status = StrMsg.STTambah Then
                CmdTmp = Kode.SQLDel & "mgroup_aks" & Kode.SQLWhere & "v_grp=@grp"
                Cmd = New MySqlCommand(CmdTmp, mKonek)
                ' The group code is the trimmed first cell of GridGroup's active row. With no
                ' active row this throws, and the error ends in the catch.
                Cmd.Parameters.AddWithValue("@grp", Me.GridGroup.ActiveRow.Cells(0).Text.Trim)
                Dim Jum As Integer = Cmd.ExecuteNonQuery
            Else
                SQLCmd = ""
                ' In each DtUser row, column 0 is the check state and column 2 chooses the
                ' condition. Column 1 is appended straight into the fragment. Checked rows whose
                ' column 2 is not above zero add nothing.
                For Each R As Object In Me.DtUser.Rows
                    If R(0) = True Then
                        If R(2) > 0 Then
                            CmdTmp = Kode.SQLSelect & StrCon.DBUser & "." & StrCon.TblUser & Kode.SQLWhere & "v_grp=@grp"
                            Dim SQLIns As String = Kode.SQLInsAks & CmdTmp & Kode.SQLInsAksUser
                            CmdTmp = SQLIns & R(1) & Kode.SQLTutup
                            ' Fragments are joined with commas, so three qualifying rows give
                            ' A,B,C in a single statement.
                            If SQLCmd = "" Then
                                SQLCmd = CmdTmp
                            Else
                                SQLCmd = SQLCmd & "," & CmdTmp
                            End If
                        End If
                    Else
                        If R(0) = False Then
                            If R(2) > 0 Then
                                CmdTmp = Kode.SQLSelect & StrCon.DBUser & "." & StrCon.TblUser & Kode.SQLWhere & "v_grp=@grp"
                                Dim SQLIns As String = Kode.SQLInsAks & CmdTmp & Kode.SQLInsAksUser
                                CmdTmp = SQLIns & R(1) & Kode.SQLTutup
                            Else
                                ' Unchecked rows whose column 2 is zero or less use the SQLNoGrp
                                ' condition instead of matching @grp.
                                CmdTmp = Kode.SQLSelect & StrCon.DBUser & "." & StrCon.TblUser & Kode.SQLNoGrp
                                Dim SQLIns As String = Kode.SQLInsAks & CmdTmp & Kode.SQLInsAksUser
                                CmdTmp = SQLIns & R(1) & Kode.SQLTutup
                            End If
                            If SQLCmd = "" Then
                                SQLCmd = CmdTmp
                            Else
                                SQLCmd = SQLCmd & "," & CmdTmp
                            End If
                        End If
                    End If
                Next
                ' Nothing runs when no row qualified, and one @grp value serves every fragment.
                If SQLCmd <> "" Then
                    cmdDB2 = New MySqlCommand(SQLCmd, mKonek)
                    cmdDB2.Parameters.AddWithValue("@grp", Me.GridGroup.ActiveRow.Cells(0).Text.Trim)
                    Dim Jum As Integer = cmdDB2.ExecuteNonQuery
                End If
            End If

            sSQL = ""
            If Status = StrMsg.STTambah Then
                MessageBox.Show(Me.GridGroup.ActiveRow.Cells(1).Text & Kode.MsgSaveSuccess)
            Else
                Dim Hasil As DialogResult = MessageBox.Show(Me.GridGroup.ActiveRow.Cells(1).Text & Kode.MsgEditSuccess)
            End If
        Catch ex As Exception
            Dim Res As DialogResult = MessageBox.Show(Kode.ErrMsg & ex.Message.ToString)
        End Try
        ' Reached after both success and a caught error, so the connection is released in either
        ' case.
        mKonek.Close()
        mKonek.Dispose()
        Me.Cursor = Cursors.Default
        Pclear()
    End Sub
    Private Sub GridHak_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridHak.CellChange
        If e.Cell.DataChanged = True Then
            ' A checked row enables Save only when CekTambah equals MsTambah. An unchecked row
            ' needs CekEdit to equal MStrue, and its cell is written back as False before Save is
            ' enabled.
            If Me.GridHak.ActiveRow.Cells(0).Value = True Then
                If StrCon.CekTambah = MN.MsTambah Then
                    Me.TBarMgr.Tools(Kode.TbrSave).SharedProps.Enabled = True
                End If
            Else
                If StrCon.CekEdit = MN.MStrue Then
                    Me.GridHak.ActiveRow.Cells(0).Value = False
                    Me.TBarMgr.Tools(Kode.TbrSave).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub
    Private Sub GridBra_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridBra.CellChange
        If e.Cell.DataChanged = True Then
            ' The check state is read from the row that owns the changed cell, not from ActiveRow.
            If Me.GridBra.Rows(e.Cell.Row.Index).Cells(0).Value = True Then
                If StrCon.CekTambah = MN.MsTambah Then
                    Me.TBarMgr.Tools(Kode.TbrSave).SharedProps.Enabled = True
                End If
            Else
                If StrCon.CekEdit = MN.MStrue Then
                    Me.GridBra.ActiveRow.Cells(0).Value = False
                    Me.TBarMgr.Tools(Kode.TbrSave).SharedProps.Enabled = True
                End If
            End If
            ' Column 5 is single-choice. Setting it to FlagYes on one row is undone if any other
            ' row's column 5 is not False. For example, if row 2 is already set and the user sets
            ' row 4, the scan finds row 2 and row 4 goes back to False.
            If e.Cell.Column.Index = 5 And e.Cell.Text = Kode.FlagYes Then
                Dim Siji As Boolean = True
                For Each N As UltraGridRow In Me.GridBra.Rows
                    If N.Index <> e.Cell.Row.Index AndAlso N.Cells(5).Value <> False Then
                        Siji = False
                        Exit For
                    End If
                Next
                If Siji = False Then
                    Me.GridBra.Rows(e.Cell.Row.Index).Cells(5).Value = False
                End If
            End If
        End If
    End Sub
    Private Sub GridUser_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridUser.CellChange
        If e.Cell.DataChanged = True Then
            ' Applies the same rule as GridHak to GridUser's active row.
            If Me.GridUser.ActiveRow.Cells(0).Value = True Then
                If StrCon.CekTambah = MN.MsTambah Then
                    Me.TBarMgr.Tools(Kode.TbrSave).SharedProps.Enabled = True
                End If
            Else
                If StrCon.CekEdit = MN.MStrue Then
                    Me.GridUser.ActiveRow.Cells(0).Value = False
                    Me.TBarMgr.Tools(Kode.TbrSave).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub
End Class
