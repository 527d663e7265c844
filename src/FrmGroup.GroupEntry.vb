' Runs the group entry tab of the group form. Activating a grid row either loads that group into
' the edit fields or, on the other tabs, passes its key to the rights, store or user loaders;
' BtnGNew resets the fields for a new entry. GName, GGroup and Mode keep the loaded values, and
' the key, text and click handlers compare the controls against them to decide when Save may be
' enabled. BtnGNew_Status is True while editing an existing group and False for a new one; while
' it is True, the group key box is locked to its loaded value.
Partial Public Class FrmGroup
    Inherits System.Windows.Forms.Form

    Dim BtnGNew_Status As Boolean
    Dim GName, GGroup As String
    Dim Mode, GAccrights As Integer

    Private Sub GridGroup_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGroup.AfterRowActivate
        TBarMgr.Tools(Menu.Tool_Main_Delete).SharedProps.Enabled = True
        TBarMgr.Tools(Menu.Tool_Main_Save).SharedProps.Enabled = False
        ' Set before the text boxes are filled, so TextChanged treats the row as an existing one.
        BtnGNew_Status = True
        ErrProv.Clear()
        Select Case TabSCtl.ActiveTab.Key
            Case "1"
                ' GName is stored before TBoxGGroup is assigned, so the TextChanged check sees
                ' matching text and leaves it alone.
                GName = GridGroup.ActiveRow.Cells(0).Text
                TBoxGGroup.Text = GridGroup.ActiveRow.Cells(0).Text
                GGroup = GridGroup.ActiveRow.Cells(1).Text
                TBoxGnm.Text = GridGroup.ActiveRow.Cells(1).Text
                GAccrights = CInt(GridGroup.ActiveRow.Cells(2).Value)
                ChkBoxGAccess.Checked = False
                Mode = 0
                ' A value of 1 in the third cell means access is on; Mode 2 records this so
                ' ChkBoxGAccess_Click can detect a change back to unchecked.
                If GridGroup.ActiveRow.Cells(2).Value = 1 Then
                    Mode = 2
                    ChkBoxGAccess.Checked = True
                End If
            Case "2"
                ' The other tabs only pass the row's first cell to their loaders.
                p_GroupRights(GridGroup.ActiveRow.Cells(0).Text)
            Case "3"
                p_GroupStore(GridGroup.ActiveRow.Cells(0).Text)
            Case "4"
                p_GroupUser(GridGroup.ActiveRow.Cells(0).Text)
        End Select
        If VarToolStrip = Menu.Mode_New Then
            TBarMgr.Tools(Menu.Tool_Main_New).SharedProps.Enabled = False
        End If
    End Sub

    Private Sub BtnGNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGNew.Click
        TBoxGGroup.Text = ""
        TBoxGnm.Text = ""
        ChkBoxGAccess.Checked = False
        GName = ""
        GGroup = ""
        Mode = 0
        GAccrights = 0
        ErrProv.Clear()
        BtnGNew_Status = False
        TBarMgr.Tools(Menu.Tool_Main_Delete).SharedProps.Enabled = False
        TBarMgr.Tools(Menu.Tool_Main_Save).SharedProps.Enabled = False
        ' Cleared again because the clear at the top runs while BtnGNew_Status may still be True
        ' from a row activation, in which case TextChanged puts the old GName back.
        TBoxGGroup.Text = ""
        TBoxGGroup.Focus()
    End Sub
    Private Sub TBoxGGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxGGroup.KeyUp
        If e.KeyCode = Keys.Enter Then
            TBoxGnm.Focus()
        End If
    End Sub
    Private Sub TBoxGGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBoxGGroup.TextChanged
        ' Any edit to an existing group's key is undone, so a key can only be typed for a new
        ' group.
        If BtnGNew_Status = True And TBoxGGroup.Text <> GName Then
            ErrProv.SetError(TBoxGGroup, Msg_User_Dup)
            TBoxGGroup.Text = GName
            TBoxGGroup.Focus()
        End If
    End Sub
    Private Sub TBoxGnm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxGnm.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                ChkBoxGAccess.Focus()
            Case Keys.Down
                TBoxGGroup.Focus()
            Case Else
                ' Save is enabled only when the text differs from the loaded value and the rights
                ' for the current edit or new mode allow it; nothing here disables it, so typing
                ' back to the original value leaves Save on.
                If TBoxGnm.Text <> GGroup Then
                    If BtnGNew_Status Then
                        If VarAllowEdit = Menu.Mode_Edit Then
                            TBarMgr.Tools(Menu.Tool_Main_Save).SharedProps.Enabled = True
                        End If
                    ElseIf VarAllowNew = Menu.Mode_New Then
                        TBarMgr.Tools(Menu.Tool_Main_Save).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub ChkBoxGAccess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxGAccess.Click
        ' True exactly when the box now differs from the loaded state: checked with Mode 0, or
        ' unchecked with Mode 2.
        If (ChkBoxGAccess.Checked = True And Mode = 0) Or (ChkBoxGAccess.Checked = False And Mode = 2) Then
            If BtnGNew_Status Then
                If VarAllowEdit = Menu.Mode_Edit Then
                    TBarMgr.Tools(Menu.Tool_Main_Save).SharedProps.Enabled = True
                End If
            ElseIf VarAllowNew = Menu.Mode_New Then
                TBarMgr.Tools(Menu.Tool_Main_Save).SharedProps.Enabled = True
            End If
        End If
    End Sub
End Class
