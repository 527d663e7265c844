' Reads the database server and port settings on load, then on the first activation shows a splash
' dialog, an optional connection dialog and a login dialog in that order before choosing the
' toolbar state. Shared globals such as Ps_Server, Ps_PORT, Ps_ID, Ps_User and Ps_R0 carry values
' between those dialogs and this form. PVFMenu hides every toolbar tool. PVTMenu shows all tools
' when Ps_ap11 is 1, or otherwise only the tools whose keys match rows returned by a MySQL query.
' Startup calls PVFMenu first, so PVTMenu only reveals tools and never has to hide any.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Dim F_WELTEVIK As New WELTEVIK
    Dim FM As Integer
    Dim AFM As Boolean
    ''' <summary>
    ''' Starts True so the startup sequence in Activated runs once.
    ''' </summary>
    Public lfrmlogin As Boolean = True

    Private components As System.ComponentModel.IContainer
    Friend WithEvents TBarM As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _FrmMain_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMain_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMain_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMain_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents StBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If lfrmlogin Then
            ' Cleared before any dialog opens, because each modal dialog that closes gives focus
            ' back and raises Activated again.
            lfrmlogin = False
            Dim FS As New FrmFlash
            FS.TopMost = True
            Dim rfs As DialogResult = FS.ShowDialog
            FS.Dispose()
            ' Server and port are read again after the splash dialog and lowercased only when not
            ' empty.
            Ps_Server = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key2, "", False)
            Ps_PORT = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key5, "", False)
            If Ps_Server <> "" Then Ps_Server = Ps_Server.ToLower
            If Ps_PORT <> "" Then Ps_PORT = Ps_PORT.ToLower

            ' The connection dialog appears only when the Key6 setting is empty.
            If F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key6, "", False) = "" Then
                Dim rrr As DialogResult
                Dim FCL As New FrmLoginConnection
                rrr = FCL.ShowDialog
                FCL.Dispose()
            End If


            Dim frmlogin As New FrmLogin
            Dim rFLI As DialogResult = frmlogin.ShowDialog
            frmlogin.Dispose()

            ' An empty Ps_ID after login asks the application to exit, but the rest of this
            ' handler still runs, and Ps_ID is empty so the menu stays hidden.
            If Ps_ID = "" Then
                Application.Exit()
            Else
                Timer2.Enabled = True

            End If
            ' Hides all tools before the login result decides which ones PVTMenu reveals.
            PVFMenu()
            Me.WindowState = FormWindowState.Maximized
            Ps_R0 = ""
            Try
                If Not Ps_ID.Trim = "" Then
                    ' Joins the name, group, server and port with tab separators and resource
                    ' text.
                    StBar.Panels(0).Text = Ps_Name & My.Resources.str43 & Ps_Group & cTAB & _
                                             Ps_Server & cTAB & Ps_PORT & _
                                             My.Resources.str44
                    Ps_R0 = F_WELTEVIK.F_setting01(My.Settings.Key3, My.Settings.Key14, "", False)
                    ' A non-numeric setting is cleared, so "abc" becomes an empty string while
                    ' "12" is kept.
                    If Not IsNumeric(Ps_R0) Then
                        Ps_R0 = ""
                    End If
                    PVTMenu()
                Else
                    PVFMenu()
                End If
            Catch ex As Exception
                ' Any failure while building the status text or the menu leaves every tool hidden.
                PVFMenu()
            End Try
        End If
    End Sub


    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Load runs before the first Activated, so these settings are read twice. Missing values
        ' only show a warning and do not stop startup.
        Ps_Server = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key2, "", False)
        If Ps_Server = "" Then
            Dim rrr As DialogResult
            rrr = MessageBox.Show("Database Server Not Found !! Please Set .... ")
        End If
        Ps_PORT = F_WELTEVIK.F_setting01(My.Settings.Key1, My.Settings.Key5, "", False)
        If Ps_PORT = "" Then
            Dim rrr As DialogResult
            rrr = MessageBox.Show("Database Port Server Not Found !! Please Set .... ")
        End If

        Ps_R0 = F_WELTEVIK.F_setting01(My.Settings.Key3, My.Settings.Key14, "", False)
        If Not IsNumeric(Ps_R0) Then
            Ps_R0 = ""
        End If


        ' The title shows the company ID and the user in upper case only when Ps_comID is set.
        If Ps_comID <> "" Then
            With Me
                .Text = My.Resources.str39 & Ps_comID.ToUpper & My.Resources.str42 & Ps_User.ToUpper & My.Resources.str40
            End With
        Else
            Me.Text = My.Resources.str41
        End If


    End Sub
    Public Sub PVTMenu()
        TBarM.Visible = True
        ' With Ps_ap11 equal to 1, every tool becomes visible for any user.
        If Ps_ap11 = 1 Then
            For i As Short = 0 To TBarM.Tools.Count - 1
                TBarM.Tools(i).SharedProps.Visible = True
                If Not Ps_User.ToLower.Trim = My.Resources.str01 Then
                    Dim StrFun As String = TBarM.Tools(i).Key.ToLower
                    Select Case StrFun
                        Case My.Resources.str09
                        Case My.Resources.str76
                    End Select
                End If
            Next
        Else
            Dim RdMSq As MySql.Data.MySqlClient.MySqlDataReader
            Dim CmdSq As MySql.Data.MySqlClient.MySqlCommand
            Dim StrSq, StrFun As String
            Dim ConnSq As New MySqlConnection

            ' The connection is built from the server, user, password and SvrDB_, and opened
            ' inside Try so a failure to connect is shown as a message.
            ConnSq = F_WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Try
                ConnSq.Open()

                ' The query text places Ps_ID10 between two resource strings.
                StrSq = My.Resources.str48 & Ps_ID10 & My.Resources.str49
                CmdSq = New MySqlCommand(StrSq, ConnSq)
                RdMSq = CmdSq.ExecuteReader
                While RdMSq.Read
                    ' A null column counts as empty. Keys match without regard to case, so a row
                    ' value "Sales" shows the tool keyed "sales". Tools with no matching row keep
                    ' their current visibility.
                    StrFun = IIf(IsDBNull(RdMSq(My.Resources.str52)), "", RdMSq(My.Resources.str52))
                    If Not StrFun.Trim = "" Then
                        For i As Short = 0 To TBarM.Tools.Count - 1
                            If TBarM.Tools(i).Key.ToLower = StrFun.ToLower Then
                                TBarM.Tools(i).SharedProps.Visible = True
                            End If
                        Next
                    End If
                End While


            Catch ex As Exception
                Dim rR As DialogResult = MessageBox.Show(My.Resources.str17 & ex.Message)
            End Try
            ' Runs after the Try block whether or not the query failed.
            ConnSq.Close()
            For i As Short = 0 To TBarM.Tools.Count - 1
                StrFun = TBarM.Tools(i).Key.ToLower
                Select Case StrFun
                    Case My.Resources.str09, My.Resources.str76
                        If Ps_User.ToLower.Trim = My.Resources.str01 Then
                        End If
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Only the tools are hidden. The toolbar manager's own Visible setting is left unchanged.
    ''' </summary>
    Public Sub PVFMenu()
        For i As Short = 0 To TBarM.Tools.Count - 1
            TBarM.Tools(i).SharedProps.Visible = False
        Next
    End Sub
End Class
