Imports MySql.Data.MySqlClient
Partial Public Class FrmGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and runs SQL against DbSetting.RightsTable for the group in the active GridGroup row.
    ''' Every branch reads GridGroup.ActiveRow, so with no active row the exception is caught and
    ''' shown as an error.
    ''' </summary>
    Private Sub SimpanHak(ByVal proses As String)
        Me.Cursor = Cursors.WaitCursor
        ' Commits any pending GridHak cell edit before the rows below are read, so a value changed
        ' just before saving is included.
        GridHak.UpdateData()
        Dim sql As String
        Dim con As MySqlConnection = New MySqlConnection
        Dim cmd As MySqlCommand = New MySqlCommand
        con = clsKonekDB.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        sql = ""
        Dim sqlUbah, sqlTambah As String
        Try
            con.Open()
            ' When proses matches this pooled string, one statement built from the escaped group
            ' name is run and DtModul is not read at all.
            If proses = StringPool.Get(27482) Then
                sql = StringPool.Get(184593) & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells(NumberPool.Get(131126)).Text.Trim()) & StringPool.Get(2759)
                Dim hasil As Integer = New MySqlCommand(sql, con).ExecuteNonQuery()
            Else
                sqlUbah = ""
                sqlTambah = ""
                ' Each row is sorted by the value in one column: one value sends it towards the
                ' batched sqlTambah text, and another value gives it one statement in sqlUbah.
                For Each baris As Object In DtModul.Rows
                    If baris(NumberPool.Get(131138)) = NumberPool.Get(131142) Then
                        ' The row is added only when at least one of the five compared columns is
                        ' greater than its threshold. Otherwise it adds nothing.
                        If baris(NumberPool.Get(131158)) > NumberPool.Get(131162) Or baris(NumberPool.Get(131178)) > NumberPool.Get(131182) Or baris(NumberPool.Get(131198)) > NumberPool.Get(131202) Or baris(NumberPool.Get(131218)) > NumberPool.Get(131222) Or baris(NumberPool.Get(131238)) > NumberPool.Get(131242) Then
                            ' The first row starts sqlTambah with its own prefix, and later rows
                            ' are appended with a different prefix, so the batch is built up as
                            ' one string.
                            If sqlTambah = "" Then
                                sqlTambah = StringPool.Get(35897) & DbSetting.Schema & StringPool.Get(35916) & DbSetting.RightsTable & StringPool.Get(171509) & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells(NumberPool.Get(131282)).Text.Trim()) & StringPool.Get(35935) & baris(NumberPool.Get(131298)) & StringPool.Get(35935) & baris(NumberPool.Get(131310)) & StringPool.Get(35935) & baris(NumberPool.Get(131322)) & StringPool.Get(35935) & baris(NumberPool.Get(131334)) & StringPool.Get(35935) & baris(NumberPool.Get(131346)) & StringPool.Get(35935) & baris(NumberPool.Get(131358)) & StringPool.Get(52497)
                            Else
                                sqlTambah = sqlTambah & StringPool.Get(184688) & DbSetting.Schema & StringPool.Get(35916) & DbSetting.RightsTable & StringPool.Get(171509) & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells(NumberPool.Get(131394)).Text.Trim()) & StringPool.Get(35935) & baris(NumberPool.Get(131410)) & StringPool.Get(35935) & baris(NumberPool.Get(131422)) & StringPool.Get(35935) & baris(NumberPool.Get(131434)) & StringPool.Get(35935) & baris(NumberPool.Get(131446)) & StringPool.Get(35935) & baris(NumberPool.Get(131458)) & StringPool.Get(35935) & baris(NumberPool.Get(131470)) & StringPool.Get(52497)
                            End If
                        End If
                    Else
                        If baris(NumberPool.Get(131482)) = NumberPool.Get(131486) Then
                            ' Whether any of the five columns is above its threshold decides which
                            ' of two statements is built for this row. Both statements are keyed
                            ' on the group name and one row value.
                            If baris(NumberPool.Get(131502)) > NumberPool.Get(131506) Or baris(NumberPool.Get(131522)) > NumberPool.Get(131526) Or baris(NumberPool.Get(131542)) > NumberPool.Get(131546) Or baris(NumberPool.Get(131562)) > NumberPool.Get(131566) Or baris(NumberPool.Get(131582)) > NumberPool.Get(131586) Then
                                sql = StringPool.Get(36049) & DbSetting.Schema & StringPool.Get(35272) & DbSetting.RightsTable & StringPool.Get(184701) & baris(NumberPool.Get(131626)) & StringPool.Get(184746) & baris(NumberPool.Get(131638)) & StringPool.Get(184767) & baris(NumberPool.Get(131650)) & StringPool.Get(184792) & baris(NumberPool.Get(131662)) & StringPool.Get(184815) & baris(NumberPool.Get(131674)) & StringPool.Get(2759)
                                sql = StringPool.Get(184842) & sql & StringPool.Get(184909) & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells(NumberPool.Get(131698)).Text.Trim()) & StringPool.Get(184942) & baris(NumberPool.Get(131714)) & StringPool.Get(35571)
                            Else
                                sql = StringPool.Get(184975) & MySqlHelper.EscapeString(GridGroup.ActiveRow.Cells(NumberPool.Get(131718)).Text.Trim()) & StringPool.Get(184942) & baris(NumberPool.Get(131730)) & StringPool.Get(35571)
                            End If
                            ' Per-row statements are joined with the pooled separator, so they all
                            ' go to the server in the same command text.
                            If sqlUbah = "" Then
                                sqlUbah = sql
                            Else
                                sqlUbah = sqlUbah & StringPool.Get(36637) & sql
                            End If
                        End If
                    End If
                Next
                ' The prefix and suffix are added only when at least one row joined the batch.
                If sqlTambah <> "" Then
                    sqlTambah = StringPool.Get(185074) & sqlTambah & StringPool.Get(36950)
                End If
                ' Both parts are joined into one command and run with a single ExecuteNonQuery.
                ' When neither part has text, nothing runs, but the success message below is still
                ' shown.
                If sqlTambah <> "" Or sqlUbah <> "" Then
                    sqlTambah = sqlUbah & StringPool.Get(36637) & sqlTambah
                    cmdSimpan = New MySqlCommand(sqlTambah, con)
                    cmdSimpan.ExecuteNonQuery()
                End If
            End If
            mode = ""
            ' The same proses test as above picks which message is shown.
            If proses = StringPool.Get(27482) Then
                MessageBox.Show(GridGroup.ActiveRow.Cells(NumberPool.Get(131762)).Text & StringPool.Get(185344))
            Else
                MessageBox.Show(GridGroup.ActiveRow.Cells(NumberPool.Get(131766)).Text & StringPool.Get(185383))
            End If
        Catch ex As Exception
            MessageBox.Show(StringPool.Get(29149) & ex.Message.ToString())
        End Try
        ' These lines follow the Try block, so the connection is released and Pclear resets the
        ' form after a failed save as well.
        con.Close()
        con.Dispose()
        Me.Cursor = Cursors.Default
        Pclear()
    End Sub
End Class
