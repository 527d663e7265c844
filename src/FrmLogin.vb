Imports MySql.Data.MySqlClient

''' <summary>
''' The login FrmMain opens: the user id and password are checked against the user table that
''' FrmUser keeps (passwords through WELTEVIK.EncryptText/DecryptText). A right pair fills the session
''' values of A.ModGlobal and closes; a wrong one keeps the dialog open; Cancel leaves Ps_ID empty.
''' </summary>
Public Class FrmLogin
    Inherits System.Windows.Forms.Form

    Dim F_WELTEVIK As New WELTEVIK
    Friend WithEvents Txtuser As New TextBox
    Friend WithEvents Txtpass As New TextBox
    Friend WithEvents BtnOk As New Button
    Friend WithEvents BtnCancel As New Button

    ''' <summary>
    ''' The layout is built in code rather than by the designer. Enter clicks Login through
    ''' AcceptButton, and Escape or Cancel closes the dialog with Cancel. BtnOk has no DialogResult
    ''' of its own, so the dialog stays open until its handler sets one.
    ''' </summary>
    Public Sub New()
        Dim lblUser As New Label
        Dim lblPass As New Label
        lblUser.Text = "User"
        lblUser.Location = New Point(12, 15)
        lblPass.Text = "Password"
        lblPass.Location = New Point(12, 45)
        Txtuser.Location = New Point(100, 12)
        Txtuser.Width = 180
        Txtpass.Location = New Point(100, 42)
        Txtpass.Width = 180
        Txtpass.PasswordChar = "*"c
        BtnOk.Text = "Login"
        BtnOk.Location = New Point(124, 80)
        BtnCancel.Text = "Cancel"
        BtnCancel.Location = New Point(205, 80)
        BtnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {lblUser, lblPass, Txtuser, Txtpass, BtnOk, BtnCancel})
        AcceptButton = BtnOk
        CancelButton = BtnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(300, 115)
        Text = "Login"
        Name = "FrmLogin"
    End Sub

    ''' <summary>
    ''' Ps_ID is reset first so that a cancelled login leaves it empty. The connection values are
    ''' then read with the False flag and an empty default, the same keys FrmLoginConnection writes
    ''' with True. The server name is lowercased, and the password is stored encrypted, so it is
    ''' decrypted here.
    ''' </summary>
    Private Sub FrmLogin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Ps_ID = ""
        Ps_Server = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key2, "", False).ToLower
        Ps_PORT = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key5, "", False)
        Ps_User_A = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key4, "", False)
        Ps_Pass_S = F_WELTEVIK.DecryptText(F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key7, "", False))
        SvrDB_ = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key6, "", False)
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        Dim conn As MySqlConnection = F_WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            conn.Open()
            ' The LEFT JOIN keeps users whose group has no mgroup row. X3Name is then DBNull, and
            ' its ToString gives an empty Ps_Group.
            Dim cmd As New MySqlCommand("SELECT u.usrid, u.usrname, u.passw, u.lvl, u.idst, u.grp, g.X3Name " &
                                        "FROM `user` u LEFT JOIN mgroup g ON g.X1Grup = u.grp WHERE u.usrid = @usrid", conn)
            cmd.Parameters.AddWithValue("@usrid", Txtuser.Text.Trim)
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            ' An unknown id returns no row, so Read is False and the same message shows as for a
            ' wrong password. The id is trimmed, but the password is compared exactly as typed,
            ' with case and spaces.
            If dr.Read AndAlso F_WELTEVIK.DecryptText(dr("passw").ToString) = Txtpass.Text Then
                Ps_ID = dr("usrid").ToString
                Ps_User = dr("usrid").ToString
                Ps_Name = dr("usrname").ToString
                ' A null level becomes 0. The report screens show print and export only when this
                ' value is 1.
                Ps_ap11 = If(IsDBNull(dr("lvl")), 0, CInt(dr("lvl")))
                Ps_ID10 = dr("grp").ToString
                Ps_Group = dr("X3Name").ToString
                ' KodeCabang later filters the report queries by plant and the location saves by
                ' unit.
                KodeCabang = dr("idst").ToString
                ' The program keeps one company, the row ID 1 that FrmCompany edits.
                Ps_comID = "1"
                ' The year is followed by a two-digit month, always six characters.
                Periode_ = Now.ToString("yyyyMM")
                dr.Close()
                conn.Close()
                ' Setting DialogResult closes the modal dialog with OK. Exit Sub skips the final
                ' Close, since the connection is already closed.
                DialogResult = DialogResult.OK
                Exit Sub
            End If
            dr.Close()
            MessageBox.Show("Wrong user or password", "Login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The user id is kept, and only the password needs retyping.
            Txtpass.Focus()
        Catch ex As Exception
            MessageBox.Show("Database error : " & ex.Message, "Login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        conn.Close()
    End Sub
End Class
