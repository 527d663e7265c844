' Saves which branches a group from GridGroup may use, as rows of t_group_pri keyed by gp_bra and
' gp_group. P_SaveDflt first commits pending GridBra edits. With STEP_UPDATE it deletes the active
' group's rows; with any other step it turns the ticked rows of DtBranch into one multi-row
' INSERT. A ticked BRA_KT row overrides the rest, so only that row is saved. After reporting
' success or the error, the connection is closed and Pclear runs.
Imports MySql.Data.MySqlClient
Partial Public Class FrmGroup
    Inherits System.Windows.Forms.Form

    Dim LicMe As New WELTEVIK
    Dim InsertId As String
    Private Sub P_SaveDflt(ByVal step1 As String)
        Me.Cursor = Cursors.WaitCursor
        ' Pushes grid edits into DtBranch so the ticks read below match what the user sees on
        ' screen.
        GridBra.UpdateData()

        Dim con As New MySqlConnection
        Dim Cmd As New MySqlCommand
        con = LicMe.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim S = ""

        Try
            ' Opening inside the Try means a failed connection is reported by the Catch like any
            ' other error.
            con.Open()

            If step1 = STEP_UPDATE Then
                        ' The group key is bound as a parameter here. In the STEP_UPDATE path this
                        ' delete is the only statement run.
                        S = " DELETE FROM t_group_pri WHERE gp_group = @gp_group"
                        Cmd = New MySqlCommand(S, con)
                        Cmd.Parameters.AddWithValue("@gp_group", GridGroup.ActiveRow.Cells("Group").Text.Trim)
                        Cmd.ExecuteNonQuery()
                    Else
                        Dim chk As Short = CK_OFF
                        ' chk turns on when DtBranch holds a row with bra_code BRA_KT that
                        ' is ticked.
                        For Each dr As DataRow In DtBranch.Select("bra_code='" & BRA_KT & "' AND gp_check=" & CK_ON)
                            chk = CK_ON
                            Exit For
                        Next

                        Dim txt_plus = ""
                        Dim txt_shop = ""

                        For Each rr In DtBranch.Rows
                            ' With chk on, every other branch is unticked in DtBranch itself, so
                            ' the grid shows the cleared state too, and BRA_KT alone is saved.
                            If chk = CK_ON Then
                                ' Any positive gp_check on a branch other than BRA_KT is reset to
                                ' CK_OFF, not only CK_ON.
                                If rr.Item("bra_code") <> BRA_KT Then
                                    If rr.Item("gp_check") > 0 Then
                                        rr.Item("gp_check") = CK_OFF
                                    End If
                                End If
                                If rr.Item("gp_check") = CK_ON Then
                                    If rr.Item("bra_code") = BRA_KT Then
                                        If rr.Item("gp_check") > 0 Then
                                            ' The first qualifying row opens the statement, and
                                            ' later rows are appended after a comma. Example:
                                            ' ticked branches A and B for group G give " INSERT
                                            ' INTO t_group_pri  (gp_bra,gp_group )VALUES
                                            ' ('A','G'),('B','G')", and the final step adds ";".
                                            If txt_shop = "" Then
                                                Dim qrr_shop() = {
                                                        " INSERT INTO t_group_pri ",
                                                        " (gp_bra,gp_group )VALUES ",
                                                        " ('" & MySqlHelper.EscapeString(rr.Item("bra_code").ToString) & "'",
                                                        ",'" & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells("Group").Text.Trim) & "')"
                                                    }

                                                txt_shop = String.Concat(qrr_shop) & ""
                                            Else
                                                Dim qrr_shop() = {
                                                        "" & txt_shop & ",",
                                                        "('" & MySqlHelper.EscapeString(rr.Item("bra_code").ToString) & "'",
                                                        ",'" & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells("Group").Text.Trim) & "')"
                                                    }
                                                txt_shop = String.Concat(qrr_shop) & ""
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' Without a ticked BRA_KT, every row whose gp_check equals CK_ON
                                ' is added in DtBranch row order.
                                If rr.Item("gp_check") = CK_ON Then
                                    If txt_shop = "" Then
                                        Dim qrr_shop() = {
                                                " INSERT INTO t_group_pri ",
                                                " (gp_bra,gp_group )VALUES ",
                                                " ('" & MySqlHelper.EscapeString(rr.Item("bra_code").ToString) & "'",
                                                ",'" & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells("Group").Text.Trim) & "')"
                                            }
                                        txt_shop = String.Concat(qrr_shop) & ""
                                    Else
                                        Dim qrr_shop() = {
                                                "" & txt_shop & ",",
                                                "('" & MySqlHelper.EscapeString(rr.Item("bra_code").ToString) & "'",
                                                ",'" & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells("Group").Text.Trim) & "')"
                                            }
                                        txt_shop = String.Concat(qrr_shop) & ""
                                    End If
                                End If
                            End If
                        Next

                        If txt_shop <> "" Then
                            txt_shop = "" & txt_shop & ";"
                        End If
                        ' Nothing is executed when no branch qualifies, so the group gets no rows
                        ' from this call.
                        If txt_plus <> "" Or txt_shop <> "" Then
                            S = txt_shop & txt_plus

                            Cmd = New MySqlCommand(S, con)
                            Cmd.ExecuteNonQuery()
                        End If

                    End If

            ' Reached only when every statement succeeded. Any step other than STEP_ADD,
            ' STEP_UPDATE included, shows the edit message.
            InsertId = ""
            If step1 = STEP_ADD Then
                MessageBox.Show(GridGroup.ActiveRow.Cells("Nama").Text & "  " & ITEM_ADD)
            Else
                MessageBox.Show(GridGroup.ActiveRow.Cells("Nama").Text & "  " & ITEM_EDIT)
            End If

        Catch ex As Exception
            ' Any failure is only shown to the user, not rethrown, so the cleanup below still
            ' runs.
            MessageBox.Show("Error : (" & ex.Message.ToString & ")")
        End Try

        ' Runs after both the success and the failure path; Pclear then resets the form.
        con.Close()
        con.Dispose()
        Me.Cursor = Cursors.Default
        Pclear()
    End Sub

End Class
