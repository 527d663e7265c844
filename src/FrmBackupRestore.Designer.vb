<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBackupRestore
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Btnbrowse = New System.Windows.Forms.Button()
        Me.TBoxLokasi = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.TabCtrl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.FBrwD = New System.Windows.Forms.FolderBrowserDialog()
        Me.CMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.FBrwF = New System.Windows.Forms.OpenFileDialog()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCtrl.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Gbox1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(903, 597)
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance1
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Controls.Add(Me.BtnOk)
        Me.Gbox1.Controls.Add(Me.Btnbrowse)
        Me.Gbox1.Controls.Add(Me.TBoxLokasi)
        Me.Gbox1.Controls.Add(Me.Label2)
        Appearance2.FontData.SizeInPoints = 10.0!
        Me.Gbox1.HeaderAppearance = Appearance2
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Gbox1.Location = New System.Drawing.Point(55, 40)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(788, 215)
        Me.Gbox1.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(5, 137)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(770, 19)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "= Jika backup archive hanya OPB dan OPL."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(8, 30)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Lokasi : "
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.Transparent
        Me.BtnOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOk.FlatAppearance.BorderSize = 0
        Me.BtnOk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.BlueViolet
        Me.BtnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MediumPurple
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.RoyalBlue
        Me.BtnOk.Location = New System.Drawing.Point(223, 170)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(138, 28)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "Transfer Database"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'Btnbrowse
        '
        Me.Btnbrowse.Location = New System.Drawing.Point(687, 53)
        Me.Btnbrowse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Btnbrowse.Name = "Btnbrowse"
        Me.Btnbrowse.Size = New System.Drawing.Size(88, 28)
        Me.Btnbrowse.TabIndex = 1
        Me.Btnbrowse.Text = "Browse..."
        Me.Btnbrowse.UseVisualStyleBackColor = True
        '
        'TBoxLokasi
        '
        Me.TBoxLokasi.Location = New System.Drawing.Point(8, 53)
        Me.TBoxLokasi.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TBoxLokasi.Name = "TBoxLokasi"
        Me.TBoxLokasi.Size = New System.Drawing.Size(670, 28)
        Me.TBoxLokasi.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Note :  untuk OPB"
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.Transparent
        Me.BtnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancel.FlatAppearance.BorderSize = 0
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.RoyalBlue
        Me.BtnCancel.Location = New System.Drawing.Point(857, 109)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(98, 28)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.Text = "Close"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'TabCtrl
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.DarkViolet
        Me.TabCtrl.ActiveTabAppearance = Appearance3
        Me.TabCtrl.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance4.ForeColor = System.Drawing.Color.BlueViolet
        Me.TabCtrl.Appearance = Appearance4
        Me.TabCtrl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabCtrl.Location = New System.Drawing.Point(0, 0)
        Me.TabCtrl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabCtrl.Size = New System.Drawing.Size(907, 601)
        Me.TabCtrl.TabIndex = 1
        Me.TabCtrl.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        UltraTab1.Key = "T1"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Transfer Database"
        Me.TabCtrl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(903, 597)
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 5000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 50
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 10
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Info"
        '
        'CMenu
        '
        Me.CMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMBackup})
        Me.CMenu.Name = "CMenu"
        Me.CMenu.Size = New System.Drawing.Size(235, 34)
        '
        'CMBackup
        '
        Me.CMBackup.Enabled = False
        Me.CMBackup.Name = "CMBackup"
        Me.CMBackup.Size = New System.Drawing.Size(234, 30)
        Me.CMBackup.Text = "Backup Database"
        '
        'FBrwF
        '
        Me.FBrwF.FileName = "FBrwF"
        '
        'FrmBackupRestore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(959, 603)
        Me.ContextMenuStrip = Me.CMenu
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.TabCtrl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmBackupRestore"
        Me.Text = "FrmBackupRestore"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCtrl.ResumeLayout(False)
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnCancel As Button
    Friend WithEvents TabCtrl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnOk As Button
    Friend WithEvents Btnbrowse As Button
    Friend WithEvents TBoxLokasi As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ErrProv As ErrorProvider
    Friend WithEvents TTips As ToolTip
    Friend WithEvents FBrwD As FolderBrowserDialog
    Friend WithEvents CMenu As ContextMenuStrip
    Friend WithEvents CMBackup As ToolStripMenuItem
    Friend WithEvents FBrwF As OpenFileDialog
    Friend WithEvents Label5 As Label
End Class
