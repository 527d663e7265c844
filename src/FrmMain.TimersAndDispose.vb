' Runs an inactivity countdown on the main form through the shared LoginVariables.ClickCount.
' Timer2 loads the count from the user's AppPrimitives row when it is zero and opens the alert
' form once. Timer1 then takes 5 off per tick, marks the user offline at exactly 5, and exits
' below 5. Errors in both handlers are swallowed, so a failed load leaves the count at zero.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies F_con, which both timers use to build the MySQL connection from the login settings.
    ''' </summary>
    Dim MyBase_ As New Global.WELTEVIK.WELTEVIK
    ''' <summary>
    ''' Set on the first Timer2 tick so the alert form opens only once per form instance.
    ''' </summary>
    Dim Alerted As Boolean

    'Required by the Windows Form Designer

    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        Try

            If LoginVariables.ClickCount > 0 Then
                ' A tick that starts at 2 to 4 also ends below 5, so the application exits on that
                ' same tick.
                If LoginVariables.ClickCount > 1 And LoginVariables.ClickCount < 5 Then
                    StBar.Panels(0).Text = "مدة عدم النشاط : " & LoginVariables.ClickCount
                End If
                ' Exactly 5 is the last tick before exit, so the user is marked offline here; a
                ' count that skips 5 (7 becomes 2) exits without this update.
                If LoginVariables.ClickCount = 5 Then
                    Dim myConnection As New MySqlConnection
                    myConnection = MyBase_.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                    Try
                        myConnection.Open()
                        Dim mySQL As String
                        mySQL = "UPDATE `Users` SET `IsOnline` = '0' WHERE `Users`.`UserID`= @UserID;"

                        Dim mycmd As New MySqlCommand(mySQL, myConnection)
                        mycmd.Parameters.AddWithValue("@UserID", Ps_ID)
                        Dim mdr As Integer = mycmd.ExecuteNonQuery()

                        myConnection.Close()
                    Catch ex As Exception

                    End Try

                    ' Closes again outside the inner Try so the connection is released even when
                    ' Open or the update throws.
                    myConnection.Close()
                End If
                ' Each tick takes 5 off the count. Starting from 900, a tick that begins at 5
                ' leaves 0 and the application exits.
                LoginVariables.ClickCount = LoginVariables.ClickCount - 5
                If LoginVariables.ClickCount < 5 Then
                    Application.Exit()
                End If


            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Timer2_Tick(sender As Object, e As System.EventArgs) Handles Timer2.Tick
        Try

            ' Zero means no count is loaded; Timer1 ignores zero, so nothing counts down until
            ' this load succeeds.
            If LoginVariables.ClickCount = 0 Then

                Dim myConnection As New MySqlConnection
                myConnection = MyBase_.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                Try
                    myConnection.Open()
                    Dim mySQL As String

                    mySQL = "SELECT * FROM `AppPrimitives` WHERE PropertyKey = @UserID;"

                    Dim mycmd As New MySqlCommand(mySQL, myConnection)
                    mycmd.Parameters.AddWithValue("@UserID", Ps_ID)
                    Dim mdr As MySqlDataReader = mycmd.ExecuteReader()

                    While mdr.Read()

                        ' If several rows match, the last one read wins; NULL falls back to 900.
                        LoginVariables.ClickCount = IIf(IsDBNull(mdr.Item("PropertyValue")), 900, mdr.Item("PropertyValue"))

                    End While
                    mdr.Close()
                Catch ex As Exception

                End Try

                myConnection.Close()
            End If
            If Alerted = False Then Alerted = True : Dim Alert As New FrmAlert : Alert.MdiParent = Me : Alert.Show()

        Catch ex As Exception

        End Try
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            ' In Finally so base disposal runs even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
