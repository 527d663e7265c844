''' <summary>
''' The connection setup FrmMain opens while no database is set: server, port, user, password and
''' database, kept in the settings file through WELTEVIK.F_setting01 (the password encrypted).
''' </summary>
Public Class FrmLoginConnection
    Inherits System.Windows.Forms.Form

    Dim F_WELTEVIK As New WELTEVIK
    Friend WithEvents TBoxServer As New TextBox
    Friend WithEvents TBoxPort As New TextBox
    Friend WithEvents TBoxUser As New TextBox
    Friend WithEvents TBoxPass As New TextBox
    Friend WithEvents TBoxDB As New TextBox
    Friend WithEvents BtnOk As New Button
    Friend WithEvents BtnCancel As New Button

    ''' <summary>
    ''' Each row sits 30 pixels below the last, taken from its index. For example, Database (i = 4)
    ''' has its box at y 132 and its label at 135, so the label text lines up with the box text.
    ''' </summary>
    Public Sub New()
        Dim captions() As String = {"Server", "Port", "User", "Password", "Database"}
        Dim boxes() As TextBox = {TBoxServer, TBoxPort, TBoxUser, TBoxPass, TBoxDB}
        For i As Integer = 0 To 4
            Dim lbl As New Label
            lbl.Text = captions(i)
            lbl.Location = New Point(12, 15 + i * 30)
            lbl.AutoSize = True
            boxes(i).Location = New Point(100, 12 + i * 30)
            boxes(i).Width = 200
            Controls.Add(lbl)
            Controls.Add(boxes(i))
        Next
        TBoxPass.PasswordChar = "*"c
        BtnOk.Text = "OK"
        BtnOk.Location = New Point(144, 165)
        BtnCancel.Text = "Cancel"
        BtnCancel.Location = New Point(225, 165)
        BtnCancel.DialogResult = DialogResult.Cancel
        Controls.Add(BtnOk)
        Controls.Add(BtnCancel)
        AcceptButton = BtnOk
        CancelButton = BtnCancel
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(320, 200)
        Text = "Database Connection"
        Name = "FrmLoginConnection"
    End Sub

    Private Sub FrmLoginConnection_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        TBoxServer.Text = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key2, "127.0.0.1", False)
        TBoxPort.Text = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key5, "3306", False)
        TBoxUser.Text = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key4, "", False)
        TBoxPass.Text = F_WELTEVIK.DecryptText(F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key7, "", False))
        TBoxDB.Text = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key6, "", False)
    End Sub

    ''' <summary>
    ''' Each field is written with the True flag to the same keys the login form reads. Every field
    ''' except the password is trimmed. The password is encrypted exactly as typed, so its spaces
    ''' are kept. Nothing is checked first, so empty fields are saved as they are before the dialog
    ''' closes with OK.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key2, TBoxServer.Text.Trim, True)
        F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key5, TBoxPort.Text.Trim, True)
        F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key4, TBoxUser.Text.Trim, True)
        F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key7, F_WELTEVIK.EncryptText(TBoxPass.Text), True)
        F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key6, TBoxDB.Text.Trim, True)
        DialogResult = DialogResult.OK
    End Sub
End Class
