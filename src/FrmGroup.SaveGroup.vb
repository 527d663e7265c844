' Save_rec checks that the group name and description boxes are filled, then writes to the groups
' and col_groups tables over one MySQL connection taken from KFun.F_con. The mode string m and
' BtnGNew_Status choose among three batches: approving the pending group, inserting a new group,
' or updating only the pending fields that changed. After the database work it shows a message,
' closes the connection and calls Pclear, even when the database work raised an error.
Partial Public Class FrmGroup
    Inherits System.Windows.Forms.Form

    Dim KFun As New WELTEVIK
    Dim modeEditGroup As Boolean
    Dim MessageFromGroupform As String  'makerchecker
    Dim gnm As String                   'makerchecker
    Dim gacc As Integer                 'makerchecker

    Private Sub Save_rec(ByVal m As String)
        Dim status As Boolean
        Cursor = Cursors.WaitCursor
        status = False
        ' Both boxes are checked before exiting, so both error markers can show at once.
        If Me.TBoxGGroup.Text.Trim = "" Then
            Me.ErrProv.SetError(Me.TBoxGGroup, "Pls Enter Group Name")
            status = True
        End If
        If Me.TBoxGnm.Text.Trim = "" Then
            Me.ErrProv.SetError(Me.TBoxGnm, "Pls Enter Group Description")
            status = True
        End If
        ' The early exit also covers an "Approve" request while BtnGNew_Status is False. The
        ' cursor is reset here because the exit skips the reset at the end.
        If status = True Or ((Not BtnGNew_Status) And (m = "Approve")) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim Q As String
        Dim ga As Integer
        ga = 0
        Dim g As New MySql.Data.MySqlClient.MySqlConnection
        Dim K As New MySql.Data.MySqlClient.MySqlCommand
        g = KFun.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Q = ""
        ' ga is 1 when the access box is checked and 0 otherwise. It goes into the SQL text as a
        ' literal, not as a parameter.
        If ChkBoxGAccess.Checked Then
            ga = 1
        End If
        Try
            g.Open()
            ' The three statements run in one ExecuteNonQuery, and each matches @grp against the
            ' pending name. For group SALES, rows with gname_notapprove='SALES' get gname='SALES',
            ' the approving user id, the time and the server hostname.
            If m = "Approve" Then
                Q = "Update groups Set gname_approvedflag='1' WHERE gname_notapprove=@grp"
                Q = Q + "; Update `col_groups` SET `c_groupid`=@grp "
                Q = Q + " WHERE c_groupid_notapprove =@grp"
                Q = Q + ";Update groups set gname=@grp, gname_approve='1' "
                Q = Q + ",us_id_approved =@uid "
                Q = Q & ",gname_approved_datetime =CURRENT_TIMESTAMP() "
                Q = Q & ",gname_approved_computerid=@@hostname "
                Q = Q + " WHERE gname_notapprove =@grp"
                Dim df As New MySql.Data.MySqlClient.MySqlCommand(Q, g)
                df.Parameters.AddWithValue("@grp", TBoxGGroup.Text)
                df.Parameters.AddWithValue("@uid", Ps_ID)
                df.ExecuteNonQuery()
            Else
                ' A new row gets identical pending and approved values plus flag '1'. Then
                ' col_groups rows pending under this name receive it as c_groupid.
                If Not BtnGNew_Status Then
                    Q = "INSERT INTO groups(gname_notapprove,gnm_notapprove,gaccess_notapprove,gname,gnm,gaccess,gname_approvedflag) VALUES("
                    Q = Q + "@grp,@gnm," + ga.ToString + ",@grp,@gnm," + ga.ToString + ",'1'" + ")"
                    Q = Q + "; Update `col_groups` SET `c_groupid`=@grp "
                    Q = Q + "where c_groupid_notapprove=@grp "
                Else
                    ' Only fields that differ from the loaded GGroup and GAccrights are written. If
                    ' none differ, no command runs but the success message still shows.
                    If TBoxGnm.Text <> GGroup Then
                        ' Q starts empty, so the first changed field opens the UPDATE and later
                        ' ones append after a comma. For example, a changed description plus the
                        ' access box going from 0 to 1 gives "...SET
                        ' gnm_notapprove=@gnm,gaccess_notapprove=1 WHERE gname_notapprove=@grp".
                        If Q.Trim = "" Then
                            Q = "Update groups SET gnm_notapprove=@gnm"
                        Else
                            Q = Q + ",gnm_notapprove=@gnm"
                        End If

                    End If
                    If ga <> GAccrights Then
                        If Q.Trim = "" Then
                            Q = "Update `groups` SET gaccess_notapprove=" & ga.ToString
                        Else
                            Q = Q & ",gaccess_notapprove=" & ga.ToString
                        End If
                    End If
                    If Q.Trim <> "" Then
                        Q = Q & " WHERE gname_notapprove=@grp"
                    End If
                End If
                If Q.Trim <> "" Then
                    Dim K2 As New MySql.Data.MySqlClient.MySqlCommand(Q, g)
                    ' Both parameters are added even when the built query uses only @grp.
                    K2.Parameters.AddWithValue("@grp", TBoxGGroup.Text)
                    K2.Parameters.AddWithValue("@gnm", TBoxGnm.Text)
                    K2.ExecuteNonQuery()
                End If
            End If
            MessageFromGroupform = ""
            If m = "Approve" Then
                Dim dm = MessageBox.Show(Me.TBoxGnm.Text + " Group Created Successfully")
            Else
                Dim dr = MessageBox.Show(Me.TBoxGnm.Text + " Group Saved Successfully")
            End If
        Catch ex As Exception
            MessageBox.Show("Error!" + ex.Message.ToString)
        End Try
        ' This is reached after success or after a caught error, so the form is cleared either
        ' way.
        g.Close()
        g.Dispose()
        Cursor = Cursors.Default
        Pclear()
    End Sub
End Class
