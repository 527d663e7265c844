Imports MySql.Data.MySqlClient

Public Class FrmUser
    Dim ComNow As New WELTEVIK
    Dim Upriv As New WELTEVIKUser
    Dim IsNew As Boolean
    Dim Conn As New MySqlConnection
    Dim SQLPar, SQLAdd, AdmUserid, AdmUname As String
    Dim MyCommand As MySqlCommand
    Dim Uuserid As String
    Dim Upass As String, Uname As String
    Dim SelectU As Boolean


    ''' <summary>
    ''' Each time the form regains focus, the rights call runs again and tool 1 (save) is
    ''' re-enabled, whichever row is selected.
    ''' </summary>
    Private Sub FrmUser_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        Upriv.F_frmrights(Ps_ID10, Me.Name)
        TBarMgr.Tools(1).SharedProps.Enabled = True
    End Sub

    ''' <summary>
    ''' Tool 4 closes the form and tool 3 has no action in ToolClick, so tool 3 is hidden here. The
    ''' new-user button is enabled only when Ps_ap11 equals 1.
    ''' </summary>
    Private Sub FrmUser_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Upriv.F_frmrights(Ps_ID10, Me.Name)
        TBarMgr.Tools(4).SharedProps.Enabled = True
        TBarMgr.Tools(3).SharedProps.Visible = False
        If Ps_ap11 = 1 Then BtnUNew.Enabled = True
        IsNew = False
        ErrProv.Clear()
        p_user()
    End Sub
    ''' <summary>
    ''' Tools are handled by index: 0 clears, 1 saves, 2 asks for confirmation and then deletes, 4
    ''' closes, and 3 does nothing. Save and delete both reload the list afterwards.
    ''' </summary>
    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        Select Case e.Tool.Index
            Case 0 : Pclear()
            ' Psave ends by calling Pclear, which also reloads the list through p_user.
            Case 1 : Psave("")
                p_user()
            Case 2
                Select Case MessageBox.Show("Yakin data tersebut mau dihapus ?", "Deleting ... ", MessageBoxButtons.OKCancel)
                    Case DialogResult.OK
                        Psave("DEL")
                        p_user()
                    Case Else
                End Select
            Case 4 : Me.Close()
            Case 3
        End Select
    End Sub
    ''' <summary>
    ''' Clears the id and name boxes and their baseline fields, then reloads the list. Tools 1 and 2
    ''' are enabled here, but p_user disables them again, so both end up disabled. IsNew keeps its
    ''' current value.
    ''' </summary>
    Sub Pclear()
        TBarMgr.Tools(1).SharedProps.Enabled = True
        TBarMgr.Tools(2).SharedProps.Enabled = True
        ErrProv.Clear()
        Uuserid = ""
        TBoxUserid.Text = ""
        TBoxName.Text = ""
        Uname = ""
        p_user()
        TBoxUserid.Focus()
    End Sub
    ''' <summary>
    ''' Refills DTUser with every row of the user table ordered by id, numbering them from 1. It
    ''' then reads the row whose id equals Ps_ID into AdmUserid and AdmUname. Save and delete stay
    ''' disabled until a grid row or the new button enables them.
    ''' </summary>
    Sub p_user()
        TBarMgr.Tools(1).SharedProps.Enabled = False
        TBarMgr.Tools(2).SharedProps.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Conn = ComNow.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        SQLPar = "SELECT usrid,usrname,indate,passw,idst,stname,lvl from `user` order by usrid"
        Dim banyak As Integer = 0, dr As MySqlDataReader
        ' The table is cleared before the connection opens, so a failed query leaves the grid
        ' empty.
        DTUser.Rows.Clear()
        Try
            Conn.Open()
            MyCommand = New MySqlCommand(SQLPar, Conn)
            dr = MyCommand.ExecuteReader
            Do While dr.Read
                banyak = banyak + 1
                Dim r As DataRow = DTUser.NewRow
                ' Column 0 is a running counter, so the third row read gets 3.
                r(0) = banyak
                ' Null values become "" for the id and name and 0 for passw, lvl and stname. The
                ' id is upper-cased for display, so it can differ in case from the stored value.
                r(1) = IIf(IsDBNull(dr("usrid")), "", dr("usrid")).ToString.ToUpper
                r(2) = IIf(IsDBNull(dr("usrname")), "", dr("usrname"))
                r(3) = IIf(IsDBNull(dr("passw")), 0, dr("passw"))
                r(4) = IIf(IsDBNull(dr("lvl")), 0, dr("lvl"))
                r(5) = IIf(IsDBNull(dr("stname")), 0, dr("stname"))
                ' A non-blank stored password is decrypted before it goes into column 3. Row
                ' activation later copies that column into the password box and into Upass.
                If r(3).ToString.Trim <> "" Then r(3) = ComNow.DecryptText(r(3).ToString.Trim)
                DTUser.Rows.Add(r)
            Loop
            dr.Close()
            SQLPar = "SELECT usrid,usrname,indate,passw,idst,stname,lvl from `user` where usrid = @adm"
            MyCommand = New MySqlCommand(SQLPar, Conn)
            MyCommand.Parameters.AddWithValue("@adm", Ps_ID)
            dr = MyCommand.ExecuteReader
            ' If no row matches Ps_ID, AdmUserid and AdmUname keep their earlier values. If
            ' several rows match, the last one read wins.
            Do While dr.Read
                AdmUserid = CStr(IIf(IsDBNull(dr("usrid")), "", dr("usrid")))
                AdmUname = CStr(IIf(IsDBNull(dr("usrname")), "", dr("usrname")))
            Loop
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("sql err = " & ex.Message)
        End Try
        ' Close and Dispose come after the Try block, so they also run when a query has failed.
        Conn.Close()
        Conn.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the active grid row into the edit boxes and into the baseline fields that later edits
    ''' are compared against. Uuserid is assigned before the id box, so TextChanged, with IsNew
    ''' False, sees equal values and does not revert or flag anything.
    ''' </summary>
    Private Sub GridUser_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridUser.AfterRowActivate
        TBarMgr.Tools(1).SharedProps.Enabled = False
        TBarMgr.Tools(2).SharedProps.Enabled = True
        IsNew = False
        ErrProv.Clear()
        Uuserid = GridUser.ActiveRow.Cells(1).Text
        TBoxUserid.Text = GridUser.ActiveRow.Cells(1).Text
        TBoxName.Text = GridUser.ActiveRow.Cells(2).Text
        Uname = GridUser.ActiveRow.Cells(2).Text
        TBoxPass.Text = GridUser.ActiveRow.Cells(3).Text
        Upass = GridUser.ActiveRow.Cells(3).Text
        Conn = ComNow.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        SQLPar = "SELECT shutdown FROM `user` WHERE usrid = @usrid"
        Try
            Conn.Open()
            MyCommand = New MySqlCommand(SQLPar, Conn)
            MyCommand.Parameters.AddWithValue("@usrid", TBoxUserid.Text)
            Dim dr As MySqlDataReader = MyCommand.ExecuteReader
            Do While dr.Read
                ' A null shutdown value is shown as 5. The control is hidden just below either
                ' way.
                NUDShutdown.Value = CDec(IIf(IsDBNull(dr("shutdown")), 5, dr("shutdown")))
            Loop
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("sql err = " & ex.Message)
        End Try
        Conn.Close()
        Conn.Dispose()
        NUDShutdown.Visible = False
        Label2.Visible = False
        ' After a row is activated, save stays disabled unless Ps_ap11 equals 1.
        If Ps_ap11 = 1 Then TBarMgr.Tools(1).SharedProps.Enabled = True
    End Sub

    ''' <summary>
    ''' Prepares a blank entry. Setting IsNew to True lets the id box be edited freely and makes
    ''' Psave insert instead of update.
    ''' </summary>
    Private Sub BtnUNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUNew.Click
        TBoxUserid.Text = ""
        TBoxName.Text = ""
        TBoxPass.Text = ""
        Uuserid = ""
        Uname = ""
        Upass = ""
        NUDShutdown.Visible = False
        Label2.Visible = False
        TBoxUserid.Text = ""
        ErrProv.Clear()
        IsNew = True
        TBarMgr.Tools(1).SharedProps.Enabled = True
        TBarMgr.Tools(2).SharedProps.Enabled = True
        TBoxUserid.Focus()
    End Sub
    Private Sub TBoxUserid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxUserid.KeyUp
        If e.KeyCode = Keys.Enter Then
            TBoxName.Focus()
        End If
    End Sub
    Private Sub TBoxUserid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBoxUserid.TextChanged
        ' For an existing user the id cannot be changed: any edit is flagged and reverted to
        ' Uuserid. The revert raises TextChanged again, but the values then match, so it stops
        ' there.
        If Not IsNew And TBoxUserid.Text <> Uuserid Then
            ErrProv.SetError(TBoxUserid, "Sudah ada yang lain")
            TBoxUserid.Text = Uuserid
            TBoxUserid.Focus()
        End If
    End Sub
    Private Sub TBoxName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxName.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxPass.Focus()
            Case Keys.Up
                TBoxUserid.Focus()
            Case Else
                ' Any other key enables save only when the name now differs from Uname and Ps_ap11
                ' is 1, whatever IsNew is.
                If TBoxName.Text <> Uname Then
                    If IsNew = True Then
                        If Ps_ap11 = 1 Then TBarMgr.Tools(1).SharedProps.Enabled = True
                    ElseIf Ps_ap11 = 1 Then
                        TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub TBoxPass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPass.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxUserid.Focus()
            Case Keys.Up
                TBoxName.Focus()
            Case Else
                ' Any other key in the password box enables save when Ps_ap11 is 1, even if the
                ' password text has not changed.
                If IsNew Then
                    If Ps_ap11 = 1 Then TBarMgr.Tools(1).SharedProps.Enabled = True
                ElseIf Ps_ap11 = 1 Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Pass "DEL" to delete the user named in the id box; any other value inserts or updates. The
    ''' id and name must both be non-blank after trimming.
    ''' </summary>
    Private Sub Psave(ByVal p_save As String)
        Me.Cursor = Cursors.WaitCursor
        Dim ErrorP As Boolean = False
        If TBoxUserid.Text.Trim = "" Then
            ErrProv.SetError(TBoxUserid, "Tidak  boleh kosong")
            ErrorP = True
        End If
        If TBoxName.Text.Trim = "" Then
            ErrProv.SetError(TBoxName, "Tidak boleh kosong")
            ErrorP = True
        End If
        ' And binds tighter than Or, so this exits on a validation error, or when deleting an
        ' entry that was never saved. For example, with IsNew True, p_save "" and both boxes
        ' filled, it goes on to insert.
        If ErrorP = True Or IsNew = True And p_save = "DEL" Then Me.Cursor = Cursors.Default : Exit Sub
        Dim SqlStr As String, MyCommand As New MySqlCommand
        Dim Conn As New MySqlConnection
        Conn = ComNow.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        SQLstr = ""
        Try
            Conn.Open()
            If p_save = "DEL" Then
                SQLstr = "DELETE FROM `user` WHERE usrid = @usrid"
                MyCommand = New MySqlCommand(SQLstr, Conn)
                MyCommand.Parameters.AddWithValue("@usrid", TBoxUserid.Text)
                MyCommand.ExecuteNonQuery()
            Else
                If IsNew Then
                    ' The server's NOW() fills tgldibuat. The password is encrypted before it is
                    ' bound as a parameter.
                    SQLstr = "INSERT INTO `user`(idst,usrbuat,tgldibuat,usrid,usrname,passw)"
                    SQLstr = SQLstr & " VALUES(@idst, @usr, NOW(), @usrid, @usrname, @passw)"
                Else
                    ' An update lists only the changed columns. Changing just the password gives
                    ' "UPDATE `user` SET passw = @passw, idst = @idst, usrbuat = @usr, tgldibuat =
                    ' NOW() WHERE usrid = @usrid".
                    If TBoxName.Text <> Uname Then
                        If SQLstr.Trim = "" Then
                            SQLstr = "usrname = @usrname"
                        Else
                            SQLstr = SQLstr & ", usrname = @usrname"
                        End If
                    End If
                    If TBoxPass.Text <> Upass Then
                        If SQLstr.Trim = "" Then
                            SQLstr = "passw = @passw"
                        Else
                            SQLstr = SQLstr & ",passw = @passw"
                        End If
                    End If

                    If SQLstr.Trim <> "" Then
                        SQLstr = SQLstr & ", idst = @idst, usrbuat = @usr, tgldibuat = NOW()"
                        SQLstr = "UPDATE `user` SET " & SQLstr & " WHERE usrid = @usrid"
                    End If
                End If
                ' When nothing changed on an existing user, no command runs, yet the saved message
                ' is still shown.
                If SQLstr.Trim <> "" Then
                    MyCommand = New MySqlCommand(SQLstr, Conn)
                    ' All five parameters are added every time, including ones the chosen
                    ' statement does not reference.
                    MyCommand.Parameters.AddWithValue("@idst", KodeCabang)
                    MyCommand.Parameters.AddWithValue("@usr", Ps_ID)
                    MyCommand.Parameters.AddWithValue("@usrid", TBoxUserid.Text)
                    MyCommand.Parameters.AddWithValue("@usrname", TBoxName.Text)
                    MyCommand.Parameters.AddWithValue("@passw", ComNow.EncryptText(TBoxPass.Text.Trim))
                    MyCommand.ExecuteNonQuery()
                End If
            End If
            SQLAdd = ""
            If p_save = "DEL" Then
                MessageBox.Show(TBoxName.Text & " Terhapus")
            Else
                MessageBox.Show(TBoxName.Text & " Tersimpan")
            End If
        Catch ex As Exception
            MessageBox.Show("sql err = " & ex.Message)
        End Try
        Conn.Close()
        Conn.Dispose()
        Me.Cursor = Cursors.Default
        ' Pclear runs after both success and failure, so the boxes are cleared and the list
        ' reloaded either way.
        Pclear()
    End Sub

    ''' <summary>
    ''' Editing the lvl cell writes straight to the database for the active row: a value of 1 stores
    ''' 1 and any other value stores 0. Exceptions are caught without a message, and the grid is not
    ''' reloaded.
    ''' </summary>
    Private Sub GridUser_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridUser.CellChange
        If e.Cell.DataChanged Then
            If e.Cell.Column.Key.ToLower = "lvl" Then
                Dim Conn1 As New MySqlConnection
                Dim MyCom As New MySqlCommand
                Conn1 = ComNow.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    Conn1.Open()
                    SQLPar = "UPDATE `user` SET lvl = " & If(e.Cell.Value = 1, 1, 0) & ", idst = @idst, usrbuat = @usr WHERE usrid = @usrid"
                    MyCom = New MySqlCommand(SQLPar, Conn1)
                    MyCom.Parameters.AddWithValue("@idst", KodeCabang)
                    MyCom.Parameters.AddWithValue("@usr", Ps_ID)
                    MyCom.Parameters.AddWithValue("@usrid", GridUser.ActiveRow.Cells(1).Text.Trim)
                    MyCom.ExecuteNonQuery()
                Catch er As Exception
                End Try
                Conn1.Close()
                Conn1.Dispose()
            End If
        End If
    End Sub

    Private Sub GridUser_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridUser.InitializeRow
        ' Rows with odd indexes (the second, fourth and so on) get a khaki background, which
        ' stripes the grid.
        If e.Row.Index Mod 2 = 1 Then
            e.Row.CellAppearance.BackColor = Color.Khaki
        End If
    End Sub
End Class
