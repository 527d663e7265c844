Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmClosing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents control fields remain Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose; when disposing is False, other
            ' managed objects may already be finalized.
            If disposing Then
                ' components stays Nothing unless the designer added a component that needs it.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Base disposal sits in Finally so the form's window handle is still released if
            ' disposing a component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboPeriode As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents PgrBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RTBoxSql As System.Windows.Forms.RichTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Btnbrowse As System.Windows.Forms.Button
    Friend WithEvents TBoxLokasi As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FBrwD As System.Windows.Forms.FolderBrowserDialog

    Public DtPeriod As New DataTable
    Public DtSetItemsev As New DataTable
    Public strfilebackup As String
    Public DtBranch As New DataTable
    Private FileStream As FileStream
    Private FileStream1 As FileStream
    ' Values only this form uses, as their use implies: the closing tables sit in the program's
    ' database under the tb_ prefix (tb_closing_header, tb_closing_detail), the location is the
    ' login's branch, the document flag is the '0' the detail tables use, no project id is kept.
    Dim KodeLokasi As String = KodeCabang
    Dim DbClosing As String = SvrDB_
    Dim TablePrefix As String = "tb_"
    Dim DocLock As String = "0"
    Dim projid As String = ""
End Class
