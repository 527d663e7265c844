Imports MySql.Data.MySqlClient

''' <summary>
''' A password-change form for the user shown in LblUser. Pressing Enter in the old-password box
''' reads that user's stored loginP from X_login, runs it through DecryptText and compares it with
''' the trimmed input. A match sets iSsave, which the new-password box, the confirmation box and
''' BtnOk all check before acting. BtnOk re-checks that both new entries match, then encrypts the
''' trimmed new password, writes it back with an UPDATE and closes the form. Any failed check marks
''' a box through ErrProv and moves focus back to it.
''' </summary>
Public Class FrmLoginC
    ''' <summary>
    ''' True only after the old password has matched; it is reset on load and at the start of each
    ''' Enter in the old-password box, so a later failed attempt locks the following steps again.
    ''' </summary>
    Private iSsave As Boolean
    Dim weltevikMain As WELTEVIK = New WELTEVIK
    '' ## close
    Private Sub BtnCancel_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
    '' ## load
    Private Sub FrmLoginC_Load(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles MyBase.Load
        iSsave = False

        ' Centres the form horizontally and lifts it 40 pixels above vertical centre, e.g. screen
        ' height 1080 and form height 400 give (1080-400)/2-40 = 300.
        Dim iW As Integer = CInt((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
        Dim iH As Integer = CInt((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2 - 40)

        ' Manual is needed so the framework uses the Location set next instead of computing its
        ' own position.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Drawing.Point(iW, iH)
    End Sub
    Private Sub TBoxOPass_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxOPass.KeyUp

        If e.KeyCode = Keys.Enter Then

            iSsave = False
            Dim g As WELTEVIK = New WELTEVIK()
            Dim myConn As New MySqlConnection
            myConn = g.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Dim Opass As String = ""
            Try

                myConn.Open()

                Dim icmd As String = "SELECT " &
                                     "loginP " &
                                     "from X_login " &
                                     "WHERE loginU = @user "

                Dim selCmd As New MySqlCommand(icmd, myConn)
                selCmd.Parameters.AddWithValue("@user", LblUser.Text.Trim)
                Dim myReader As MySqlDataReader = selCmd.ExecuteReader()
                ' If several rows share the user name, the last row read wins; with no row, Opass
                ' stays "", so only input that trims to empty passes.
                Do While myReader.Read

                    Opass = IIf(IsDBNull(myReader.Item("loginP")) = True, "", myReader.Item("loginP"))

                Loop


                myReader.Close()
                ' A null or blank stored value is compared as "" without decrypting.
                If Not Opass.Trim = "" Then Opass = g.DecryptText(Opass)

                If Not Opass = TBoxOPass.Text.Trim Then
                    '' ## not save

                    ErrProv.SetError(TBoxOPass, " wrong password....!")
                    TBoxOPass.Focus()
                    myConn.Close()
                    myConn.Dispose()

                    Exit Sub
                End If
                '' ## enable login true
                iSsave = True

                myConn.Close()
                myConn.Dispose()

                TBoxNPass.Focus()

            Catch ex As Exception
                myConn.Close()
                myConn.Dispose()

                MessageBox.Show("error " & ex.Message, "NOTICE", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                TBoxOPass.Focus()

            End Try

        End If
    End Sub


    Private Sub TBoxNPass_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxNPass.KeyUp
        Dim g As WELTEVIK = New WELTEVIK
        ' Any key, not only Enter, sends focus back to the old-password box until the old password
        ' has been confirmed.
        If iSsave = False Then
            ErrProv.SetError(TBoxOPass, " wrong password....!")
            TBoxOPass.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            TBoxCPass.Focus()
        End If
    End Sub


    Private Sub TBoxCPass_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxCPass.KeyUp

        Dim g As WELTEVIK = New WELTEVIK()
        If iSsave = False Then
            ErrProv.SetError(TBoxOPass, " wrong password....!")
            TBoxOPass.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then

            ' Compared untrimmed, so trailing spaces must match as well, although BtnOk saves the
            ' trimmed text.
            If Not TBoxNPass.Text = TBoxCPass.Text Then
                ErrProv.SetError(TBoxCPass, " not matching pass 1 and pass 2....!")
                TBoxCPass.Focus()
                Exit Sub
            End If

            BtnOk.Focus()


        End If
    End Sub

    Private Sub BtnOk_Click(sender As System.Object,
                            ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim g As WELTEVIK = New WELTEVIK
        If iSsave = False Then
            ErrProv.SetError(TBoxOPass, " wrong password....!")
            TBoxOPass.Focus()
            Exit Sub
        End If

        ' Both checks are repeated because the button can be clicked without passing through the
        ' Enter handlers.
        If Not TBoxNPass.Text = TBoxCPass.Text Then
            ErrProv.SetError(TBoxCPass, " not matching pass 1 and pass 2....!")
            TBoxCPass.Focus()
            Exit Sub
        End If

        Dim NPass As String = ""

        ' A new password that is blank after trimming is stored as "" without encryption.
        If Not TBoxNPass.Text.Trim = "" Then NPass = g.EncryptText(TBoxNPass.Text.Trim)

        Cursor = Cursors.WaitCursor

        '' ## input  data
        Dim myConn As New MySqlConnection
        Dim myCmd As New MySqlCommand
        myConn = g.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try

            myConn.Open()

            Dim ins As String = " " _
                                + "UPDATE X_login " _
                                + "SET loginP=@pass " _
                                + "WHERE loginU=@user"

            Dim cmd As New MySqlCommand(ins, myConn)
            cmd.Parameters.AddWithValue("@pass", NPass)
            cmd.Parameters.AddWithValue("@user", LblUser.Text.Trim)
            ' The number of rows changed is not checked, so the form closes even if no row matched
            ' the user.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' On failure the form stays open with the typed entries kept.
            myConn.Close()
            myConn.Dispose()
            Cursor = Cursors.Default
            MessageBox.Show("error " & ex.Message, "NOTICE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        myConn.Close()
        myConn.Dispose()
        Me.Close()

    End Sub

    Private Sub PictureBox1_DoubleClick(sender As Object, e As System.EventArgs)
        ' Starts TCPMON.exe from the Windows system directory.
        Process.Start(Environment.SystemDirectory & "\TCPMON.exe")

    End Sub
End Class
