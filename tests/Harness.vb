Imports System.Threading
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread (WinForms wants one), answers the message boxes the program opens,
''' logs in as the program does and reads MariaDB. The database is the one db/start.sh loads. Below, what the
''' test classes share to drive the forms: opening one as FrmMain does, clicking, typing and reading it.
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
        cfg.F_setting01(ConnectionSection, "Server", "127.0.0.1", True)
        cfg.F_setting01(ConnectionSection, "Port", "3306", True)
        cfg.F_setting01(ConnectionSection, "User", "weltevik", True)
        cfg.F_setting01(ConnectionSection, "Password", cfg.EncryptText("weltevik"), True)
        cfg.F_setting01(ConnectionSection, "Database", "weltevik", True)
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

    Private Const ConnectionSection As String = "Connection"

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

    ' ---------------------------------------------------------------- driving the forms

    ''' <summary>
    ''' Opens the form as an MDI child of the main window, as FrmMain's menu does. A main window not made yet
    ''' (or closed) is made here, without its login; a hidden one is shown first.
    ''' </summary>
    Public Function OpenMdiChild(Of T As {Form, New})(ByRef main As FrmMain) As T
        If main Is Nothing OrElse main.IsDisposed Then
            main = New FrmMain
            main.lfrmlogin = False
        End If
        If Not main.Visible Then main.Show()
        Dim frm As New T
        frm.MdiParent = main
        frm.Show()
        Return frm
    End Function

    ''' <summary>The MDI child of this type the main window opened last.</summary>
    Public Function NewestMdiChild(Of T As Form)(ByVal main As FrmMain) As T
        Return main.MdiChildren.OfType(Of T).Last
    End Function

    ''' <summary>Clicks the toolbar tool with this key.</summary>
    Public Sub ClickToolbarTool(ByVal toolbars As UltraToolbarsManager, ByVal key As String)
        toolbars.ToolStripItem(key).PerformClick()
    End Sub

    ''' <summary>Clicks the tool with this key of the form's toolbars manager (its TBarMgr, private or not).</summary>
    Public Sub ClickToolbarTool(ByVal frm As Form, ByVal key As String)
        ClickToolbarTool(CType(ReadMemberByReflection(frm, "TBarMgr"), UltraToolbarsManager), key)
    End Sub

    ''' <summary>Clicks the tool at this position of the first toolbar (ToolClick goes by index in these forms).</summary>
    Public Sub ClickFirstToolbarToolAt(ByVal toolbars As UltraToolbarsManager, ByVal index As Integer)
        toolbars.Toolbars(0).Tools(index).ToolStripItem.PerformClick()
    End Sub

    ''' <summary>Clicks the tool at this position of the first toolbar as a user can: enabled only.</summary>
    Public Sub ClickEnabledFirstToolbarToolAt(ByVal toolbars As UltraToolbarsManager, ByVal index As Integer)
        Dim item = toolbars.Toolbars(0).Tools(index).ToolStripItem
        Assert.True(item.Enabled, "tool " & index & " is disabled")
        item.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks the tool at this position of the own tools of the form's toolbars manager (TBarMgr; the forms act on
    ''' the tool's index); a tool no toolbar shows is taken at that position of the first toolbar.
    ''' </summary>
    Public Sub ClickManagerToolAt(ByVal frm As Form, ByVal index As Integer)
        Dim toolbars As UltraToolbarsManager = ReadMemberByReflection(frm, "TBarMgr")
        Dim item As ToolStripItem = toolbars.Tools(index).ToolStripItem
        If item Is Nothing Then item = toolbars.ToolStrip.Items(index)
        item.PerformClick()
    End Sub

    ''' <summary>Releases a key on the control, as typing would (its OnKeyUp raises KeyUp).</summary>
    Public Sub RaiseKeyUp(ByVal ctl As Control, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(ctl, New Object() {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Types into a grid as the keyboard does: each key (a Keys value, or every character of a text) sends key-down,
    ''' character (for a text) and key-up messages to the cell being typed in, else to the grid.</summary>
    Public Sub PressGridKeys(ByVal grid As UltraGrid, ParamArray presses() As Object)
        For Each k In presses
            For Each c In If(TypeOf k Is String, CStr(k).ToCharArray.Select(Function(ch) CObj(ch)), {k})
                Dim target As Control = If(grid.DataGridView.EditingControl, grid.DataGridView)
                Dim vk As New IntPtr(If(Not TypeOf c Is Char, CInt(c), If(Char.IsLetterOrDigit(CChar(c)), AscW(Char.ToUpper(CChar(c))), Keys.OemMinus)))
                target.WindowTarget.OnMessage(Message.Create(target.Handle, &H100, vk, IntPtr.Zero))
                If TypeOf c Is Char Then target.WindowTarget.OnMessage(Message.Create(target.Handle, &H102, New IntPtr(AscW(CChar(c))), IntPtr.Zero))
                target.WindowTarget.OnMessage(Message.Create(target.Handle, &H101, vk, IntPtr.Zero))
            Next
        Next
    End Sub

    ''' <summary>Calls a private method of the object by name, such as a form's own event handler.</summary>
    Public Function InvokePrivateMethod(ByVal obj As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return obj.GetType.GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(obj, args)
    End Function

    ''' <summary>A property or field of the object by name (a form's WithEvents control or field), private ones included.</summary>
    Public Function ReadMemberByReflection(ByVal obj As Object, ByVal name As String) As Object
        Const f As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or
            Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase
        Dim t As Type = obj.GetType
        Dim p = t.GetProperty(name, f)
        If p IsNot Nothing Then Return p.GetValue(obj, Nothing)
        Return t.GetField(name, f).GetValue(obj)
    End Function

    ''' <summary>The grid's first row whose cell (by index or key) shows this text.</summary>
    Public Function FindGridRow(ByVal grid As UltraGrid, ByVal cell As Object, ByVal text As String) As UltraGridRow
        Return grid.Rows.Cast(Of UltraGridRow).First(Function(r) r.Cells(cell).Text = text)
    End Function

    ''' <summary>Whether a message box answered since the last Run said this text.</summary>
    Public Function AnyMessageContains(ByVal text As String) As Boolean
        Return Messages.Any(Function(m) m.Contains(text))
    End Function

    ''' <summary>The report the viewer shows.</summary>
    Public Function ReportDocumentOf(ByVal viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Return CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
    End Function

    ''' <summary>The rows of one table of the report the viewer shows.</summary>
    Public Function ReportTable(ByVal viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer, ByVal tableName As String) As DataTable
        Return CType(ReportDocumentOf(viewer).DataSource, DataSet).Tables(tableName)
    End Function
End Module
