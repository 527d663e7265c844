' Loads three form DataTables for the group code StrGGp: module rights into DtModul, store access
' into DtBranch and user membership into DtUser. Each method enables the Save and Delete tools and
' shows a wait cursor. It then opens a connection from z_dal.F_con, adds one default row per
' candidate record and, for modules and stores, overlays the values stored for the group. Errors
' go to a message box, and the connection is closed and disposed after the Try block. All three
' methods reuse the shared cn, cmd and strquery fields, so their calls must not overlap.
Imports MySql.Data.MySqlClient
Partial Public Class FrmGroup
    Inherits Form


#Region "Grid & Data"
#End Region

#Region "Code Module"
    ''' <summary>
    ''' These fields are shared by all three methods; each call reassigns cn, cmd and strquery, and
    ''' the earlier values are not kept.
    ''' </summary>
    Dim z_dal As New WELTEVIK
    Dim cn As MySqlConnection
    Dim strquery As String
    Dim cmd As MySqlCommand
#End Region

    Public Sub p_GroupRights(ByVal StrGGp As String)
        TBarMgr.Tools("Save").SharedProps.Enabled = True
        TBarMgr.Tools("Delete").SharedProps.Enabled = True


        Me.Cursor = Cursors.WaitCursor
        cn = z_dal.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        strquery = "SELECT * FROM v_user_authorize"
        Dim myreader As MySqlDataReader
        Dim StrFMod As String = ""

        ' Clearing first means loading another group replaces the rows instead of adding to them.
        DtModul.Rows.Clear()
        Try
            cn.Open()
            cmd = New MySqlCommand(strquery, cn)
            myreader = cmd.ExecuteReader()
            Do While myreader.Read
                Dim rowToAdd As DataRow
                rowToAdd = DtModul.NewRow
                ' A NULL name becomes "", so later Trim and ToString calls on these columns get a
                ' string.
                rowToAdd("nmaster") = IIf(IsDBNull(myreader("nmaster")), "", myreader("nmaster"))
                rowToAdd("ndetil") = IIf(IsDBNull(myreader("ndetil")), "", myreader("ndetil"))
                rowToAdd("aactive") = "No"
                rowToAdd("aview") = "No"
                rowToAdd("aadd") = "No"
                rowToAdd("aupd") = "No"
                rowToAdd("adel") = "No"
                rowToAdd("cuser_input") = "No"
                rowToAdd("dinput") = "No"
                ' The code never assigns nfield, so its value comes from how DtModul defines the
                ' column. Spaces equal to the trimmed length over 32 are prepended to the
                ' untrimmed value. For example, a trimmed length of 40 adds 8 spaces.
                If rowToAdd("nfield").ToString.Trim.Length > 32 Then
                    rowToAdd("nfield") = Space(rowToAdd("nfield").ToString.Trim.Length - 32) & rowToAdd("nfield")
                End If
                DtModul.Rows.Add(rowToAdd)
            Loop
            myreader.Close()

            ' The second pass reads only the rights stored for this group and runs on the
            ' connection that is still open.
            strquery = "SELECT cuser, cmodule, aactive, aview, aadd, aupd, adel FROM user_authorize where cuser=@cuser order by cuser, cmodule"
            cmd = New MySqlCommand(strquery, cn)
            cmd.Parameters.AddWithValue("@cuser", StrGGp)
            myreader = cmd.ExecuteReader()
            Do While myreader.Read
                StrFMod = IIf(IsDBNull(myreader("cmodule")), "", myreader("cmodule"))
                ' Rows match when key_id equals the trimmed module code. A stored module with no
                ' matching row is ignored, and several matches all get the same values. acheck =
                ' "Yes" marks rows that have a stored record.
                For Each obj4 As DataRow In DtModul.Select("key_id='" & StrFMod.Trim & "'", "")
                    obj4("aactive") = IIf(IsDBNull(myreader("aactive")), "No", myreader("aactive"))
                    obj4("aview") = IIf(IsDBNull(myreader("aview")), "No", myreader("aview"))
                    obj4("aadd") = IIf(IsDBNull(myreader("aadd")), "No", myreader("aadd"))
                    obj4("aupd") = IIf(IsDBNull(myreader("aupd")), "No", myreader("aupd"))
                    obj4("adel") = IIf(IsDBNull(myreader("adel")), "No", myreader("adel"))
                    obj4("acheck") = "Yes"
                Next
            Loop
            myreader.Close()
        Catch ex As Exception
            ' A failure in either query leaves DtModul with whatever rows were already added.
            Dim Dresult As DialogResult = MessageBox.Show("Unexpected Error..." & vbCr & ex.Message.ToString)
        End Try
        ' Reached whether or not the Try block failed, so the connection from F_con is released
        ' every time.
        cn.Close()
        cn.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    Public Sub p_GroupStore(ByVal StrGGp As String)
        TBarMgr.Tools("Save").SharedProps.Enabled = True
        TBarMgr.Tools("Delete").SharedProps.Enabled = True


        Me.Cursor = Cursors.WaitCursor
        cn = z_dal.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        strquery = "SELECT cstore, nstore from stores order by cstore"
        Dim myreader As MySqlDataReader
        Dim StrFMod As String = ""

        DtBranch.Rows.Clear()
        Try
            cn.Open()
            cmd = New MySqlCommand(strquery, cn)
            myreader = cmd.ExecuteReader()
            Do While myreader.Read
                Dim rowToAdd As DataRow
                rowToAdd = DtBranch.NewRow
                ' The store name goes into nmaster and the store code into ndetil, matching the
                ' column layout used for modules.
                rowToAdd("nmaster") = IIf(IsDBNull(myreader("nstore")), "", myreader("nstore"))
                rowToAdd("ndetil") = IIf(IsDBNull(myreader("cstore")), "", myreader("cstore"))
                rowToAdd("aactive") = "No"
                rowToAdd("aview") = "No"
                rowToAdd("aadd") = "No"
                rowToAdd("aupd") = "No"
                DtBranch.Rows.Add(rowToAdd)
            Loop
            myreader.Close()

            ' Only ccab and aactive are read. The stored aactive drives aview on the matched row.
            strquery = "SELECT cuser, ccab, aactive FROM user_cabang where cuser=@cuser order by cuser, ccab"
            cmd = New MySqlCommand(strquery, cn)
            cmd.Parameters.AddWithValue("@cuser", StrGGp)
            myreader = cmd.ExecuteReader()
            Do While myreader.Read
                StrFMod = IIf(IsDBNull(myreader("ccab")), "", myreader("ccab"))
                ' On a matched store, acheck and aactive become "Yes". aview gets the stored
                ' aactive, and a NULL becomes False rather than "No".
                For Each obj4 As DataRow In DtBranch.Select("key_id='" & StrFMod.Trim & "'", "")
                    obj4("acheck") = "Yes"
                    obj4("aview") = IIf(IsDBNull(myreader("aactive")), False, myreader("aactive"))
                    obj4("aactive") = "Yes"
                Next
            Loop
            myreader.Close()
        Catch ex As Exception
            MessageBox.Show("Unexpected Error..." & vbCr & ex.Message.ToString)
        End Try
        cn.Close()
        cn.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    Public Sub p_GroupUser(ByVal StrGGp As String)
        TBarMgr.Tools("Save").SharedProps.Enabled = True
        TBarMgr.Tools("Delete").SharedProps.Enabled = True


        Me.Cursor = Cursors.WaitCursor
        cn = z_dal.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' Users have no second query: membership comes only from each user's cgroup column.
        strquery = "SELECT cuser, fullname, cgroup from users order by cuser"
        Dim myreader As MySqlDataReader

        DtUser.Rows.Clear()
        Try
            cn.Open()
            cmd = New MySqlCommand(strquery, cn)
            myreader = cmd.ExecuteReader()
            Do While myreader.Read
                Dim rowToAdd As DataRow
                rowToAdd = DtUser.NewRow
                rowToAdd("nmaster") = IIf(IsDBNull(myreader("cuser")), "", myreader("cuser"))
                rowToAdd("ndetil") = IIf(IsDBNull(myreader("fullname")), "", myreader("fullname"))
                Dim StrCgroup As String = IIf(IsDBNull(myreader("cgroup")), "", myreader("cgroup"))
                rowToAdd("acheck") = "No"
                rowToAdd("aview") = "No"
                ' A user starts checked only when its group equals StrGGp exactly, and a NULL
                ' group compares as "".
                If StrCgroup = StrGGp Then
                    rowToAdd("acheck") = "Yes"
                    rowToAdd("aview") = "Yes"
                End If
                ' Every user is added, whether checked or not, so the grid lists all users with
                ' members preselected.
                DtUser.Rows.Add(rowToAdd)
            Loop
            myreader.Close()

        Catch ex As Exception
            Dim Dresult As DialogResult = MessageBox.Show("Unexpected Error..." & vbCr & ex.Message.ToString)
        End Try
        ' The same cleanup as the other loaders: it closes and disposes the connection, then
        ' restores the cursor even after an error.
        cn.Close()
        cn.Dispose()
        Me.Cursor = Cursors.Default

    End Sub


End Class
