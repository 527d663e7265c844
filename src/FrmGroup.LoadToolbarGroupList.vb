' Manages user groups on a form: it applies access flags to the toolbar, sends toolbar clicks to
' the save or delete routine of the active tab, and fills DTGroup from the mgroup table. Load and
' Activated both call Fsub.F_frmrights before reading RightsVar, so the toolbar state follows that
' call. Pclear and the group tab's save and delete paths end in p_Group, which rebuilds the grid
' data from scratch. A new connection is assigned to sqlconn on every p_Group call.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Partial Public Class FrmGroup
    Inherits System.Windows.Forms.Form

    Dim FMain As New WELTEVIK
    Dim Fsub As New WELTEVIKUser
    ''' <summary>
    ''' Holds the edit flag from RightsVar.Kedit, read only at load and not refreshed on later
    ''' activation.
    ''' </summary>
    Private PSts As Boolean
    Dim sqlconn As MySqlConnection
    Dim strconn As String
    Dim sqlcmd As MySqlCommand
    ''' <summary>
    ''' StrUsrFk, StrUsrGrup and IntLastId are reset together by Pclear.
    ''' </summary>
    Dim StrUsrFk As String
    Dim StrUsrGrup As String
    Dim IntLastId As Integer

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Runs on every activation, so Print's visibility and enablement are re-read from RightsVar
    ''' each time the form comes back to the front.
    ''' </summary>
    Private Sub FrmGroup_GotFocus(sender As Object, e As EventArgs) Handles Me.Activated
#Enable Warning IDE1006 ' Naming Styles
        Fsub.F_frmrights(Ps_ID10, Name)
        TBarMgr.Tools.Item("Print").SharedProps.Enabled = RightsVar.Kview
        TBarMgr.Tools.Item("Print").SharedProps.Visible = RightsVar.Kview
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub FrmGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
#Enable Warning IDE1006 ' Naming Styles
        Fsub.F_frmrights(Ps_ID10, Name)
        TBarMgr.Tools.Item("New").SharedProps.Enabled = RightsVar.Kadd
        TBarMgr.Tools.Item("New").SharedProps.Visible = RightsVar.Kadd
        ' Only the Admin user gets BtnGNew set from the add right; for any other user its designer
        ' state is kept.
        If Ps_User = "Admin" Then BtnGNew.Enabled = RightsVar.Kadd
        PSts = RightsVar.Kedit
        ErrProv.Clear()
        p_Group()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub TBarMgr_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
#Enable Warning IDE1006 ' Naming Styles
        ' Tool index 0 clears, 1 saves, 2 deletes after a Yes answer, 4 closes and 3 does nothing;
        ' save and delete pass "" or "Delete" to the routine chosen by the active tab key.
        Select Case e.Tool.Index
            Case 0 'clear()
                Pclear()
            Case 1 'save
                Select Case TabSCtl.ActiveTab.Key

                    Case "1"
                        Save_rec("")
                        ' Only the group tab reloads the grid after writing, so the list shows the
                        ' change.
                        p_Group()
                    Case "4"
                        PSave("")
                    Case "2"
                        SimpanHak("")
                    Case "3"
                        P_SaveDflt("")
                    Case Else
                        Exit Sub
                End Select
            Case 2 'delete
                If MessageBox.Show("Yakin men-delete data ini ?", "Delete Data", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Select Case TabSCtl.ActiveTab.Key
                        Case "1"
                            Save_rec("Delete")
                            p_Group()
                        Case "4"
                            PSave("Delete")
                        Case "2"
                            SimpanHak("Delete")
                        Case "3"
                            P_SaveDflt("Delete")
                        Case Else
                            Exit Sub
                    End Select
                End If
            Case 4 'close
                Me.Close()
                Exit Sub
            Case 3

        End Select
    End Sub

    Public Sub Pclear()
        TBarMgr.Tools.Item("New").SharedProps.Enabled = True
        TBarMgr.Tools.Item("Save").SharedProps.Enabled = True
        ErrProv.Clear()
        TBoxGGroup.Text = ""
        TBoxGnm.Text = ""
        IntLastId = 0
        StrUsrFk = ""
        StrUsrGrup = ""

        ' Reloading also re-enables New and Save; focus moves to the group box only when tab "1"
        ' is active.
        p_Group()
        Select Case TabSCtl.ActiveTab.Key
            Case "1"
                TBoxGGroup.Focus()
            Case Else
                Exit Sub
        End Select
    End Sub

    Public Sub p_Group()
        TBarMgr.Tools.Item("New").SharedProps.Enabled = True
        TBarMgr.Tools.Item("Save").SharedProps.Enabled = True
        Cursor = Cursors.WaitCursor
        sqlconn = FMain.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        strconn = "Select * From mgroup "
        Dim sqlreader As MySqlDataReader
        Dim rowCount As Integer = 0
        ' Existing rows are cleared first, so repeated calls do not duplicate entries.
        DTGroup.Rows.Clear()
        Try
            sqlconn.Open()
            sqlcmd = New MySqlCommand(strconn, sqlconn)
            sqlreader = sqlcmd.ExecuteReader
            While sqlreader.Read = True
                ' ListNo is a running count starting at 1, e.g. three returned rows get 1, 2 and
                ' 3, regardless of any key in the table.
                rowCount += 1
                Dim drow As DataRow = Me.DTGroup.NewRow
                drow("ListNo") = rowCount
                drow("Group") = IIf(IsDBNull(sqlreader.Item("X1Grup")), "", sqlreader.Item("X1Grup"))
                drow("Nama") = IIf(IsDBNull(sqlreader.Item("X3Name")), "", sqlreader.Item("X3Name"))
                ' Null text columns become empty strings, while null X4Endis and X5Quicklink
                ' default to "1".
                drow("Aktive") = IIf(IsDBNull(sqlreader.Item("X4Endis")), "1", sqlreader.Item("X4Endis"))
                drow("Active") = IIf(IsDBNull(sqlreader.Item("X5Quicklink")), "1", sqlreader.Item("X5Quicklink"))
                Me.DTGroup.Rows.Add(drow)
            End While
            sqlreader.Close()
        Catch ex As Exception
            ' The error is only shown; rows added before the failure stay in DTGroup.
            Dim resultDialog = MessageBox.Show("Error DB : " & ex.Message.ToString)
        End Try
        ' Close and Dispose sit after the Try, so they run whether or not the query failed.
        sqlconn.Close()
        sqlconn.Dispose()
        Cursor = Cursors.Default
    End Sub

End Class
