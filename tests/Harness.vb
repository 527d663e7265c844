Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread (WinForms wants one), answers the message boxes the program opens,
''' logs in as the program does and reads MariaDB. The database is the one db/start.sh loads.
''' </summary>
Public Module Harness
    Private uiThread As Thread
    Private uiForm As Form
    Private ReadOnly ready As New ManualResetEvent(False)
    ''' <summary>Texts of the message boxes answered since the last Run.</summary>
    Public Messages As New List(Of String)

    ''' <summary>Runs the action on the UI thread; message boxes it opens are closed and their text kept.</summary>
    Public Sub Run(ByVal action As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      uiForm = New Form
                                      Dim h = uiForm.Handle
                                      Dim t As New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                      AddHandler t.Tick, AddressOf CloseMessageBoxes
                                      ' An error the code lets through is kept, and the window goes on, as the program's does.
                                      AddHandler Application.ThreadException, Sub(o, ex) Messages.Add("Error: " & ex.Exception.Message)
                                      ready.Set()
                                      Application.Run()
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            ready.WaitOne()
        End If
        Messages.Clear()
        Dim err As Exception = Nothing
        uiForm.Invoke(Sub()
                          Try
                              action()
                          Catch ex As Exception
                              err = ex
                          End Try
                      End Sub)
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                ' Mono's message box draws its text: it is in the form's own string fields.
                Dim texts = f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                    .Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) CStr(fi.GetValue(f)))
                Messages.Add(f.Text & ": " & String.Join(" ", texts))
                ' A question is answered Yes (or OK), as a user who asked for the action would.
                Dim yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                If yes Is Nothing Then yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")
                If yes IsNot Nothing Then yes.PerformClick() Else f.Close()
            End If
        Next
    End Sub

    ''' <summary>Points the program's settings at the test database and logs in through FrmLogin.</summary>
    Public Function Login(Optional ByVal user As String = "admin", Optional ByVal pass As String = "admin") As Boolean
        Dim cfg As New Global.WELTEVIK.WELTEVIK
        cfg.F_setting01(My_Key1, "Server", "127.0.0.1", True)
        cfg.F_setting01(My_Key1, "Port", "3306", True)
        cfg.F_setting01(My_Key1, "User", "weltevik", True)
        cfg.F_setting01(My_Key1, "Password", cfg.EncryptText("weltevik"), True)
        cfg.F_setting01(My_Key1, "Database", "weltevik", True)
        Dim ok As Boolean
        Run(Sub()
                Dim frm As New FrmLogin
                frm.Show()
                frm.Txtuser.Text = user
                frm.Txtpass.Text = pass
                frm.BtnOk.PerformClick()
                ok = frm.DialogResult = DialogResult.OK
                frm.Close()
            End Sub)
        Return ok
    End Function

    Private Const My_Key1 As String = "Connection"

    ''' <summary>Runs SQL on the test database; returns the first column of the first row.</summary>
    Public Function Sql(ByVal text As String, ParamArray args() As Object) As Object
        Using conn As New MySqlConnection("server=127.0.0.1;port=3306;user id=weltevik;password=weltevik;database=weltevik;SslMode=None;Allow User Variables=True")
            conn.Open()
            Dim cmd As New MySqlCommand(text, conn)
            For i As Integer = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Return cmd.ExecuteScalar
        End Using
    End Function
End Module
