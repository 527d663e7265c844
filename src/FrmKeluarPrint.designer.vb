<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKeluarPrint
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
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.Btnexit = New System.Windows.Forms.Button()
        Me.BtnPreview = New System.Windows.Forms.Button()
        Me.LblMin = New System.Windows.Forms.Label()
        Me.TBoxNo2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBoxNo1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CRptV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.Controls.Add(Me.RBtn2)
        Me.UltraGroupBox1.Controls.Add(Me.RBtn1)
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.LblMin)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNo2)
        Me.UltraGroupBox1.Controls.Add(Me.Label5)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNo1)
        Me.UltraGroupBox1.Controls.Add(Me.Label1)
        Me.UltraGroupBox1.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox1.ForeColor = System.Drawing.Color.GreenYellow
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.Thistle
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraGroupBox1.HeaderAppearance = Appearance2
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraGroupBox1.Location = New System.Drawing.Point(3, 5)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(435, 51)
        Me.UltraGroupBox1.TabIndex = 4
        Me.UltraGroupBox1.Text = "PRINT KELUAR"
        '
        'RBtn2
        '
        Me.RBtn2.AutoSize = True
        Me.RBtn2.ForeColor = System.Drawing.Color.SlateBlue
        Me.RBtn2.Location = New System.Drawing.Point(285, 26)
        Me.RBtn2.Name = "RBtn2"
        Me.RBtn2.Size = New System.Drawing.Size(126, 20)
        Me.RBtn2.TabIndex = 43
        Me.RBtn2.Text = "Surat Jalan Gudang"
        Me.RBtn2.UseVisualStyleBackColor = True
        '
        'RBtn1
        '
        Me.RBtn1.AutoSize = True
        Me.RBtn1.Checked = True
        Me.RBtn1.ForeColor = System.Drawing.Color.SlateBlue
        Me.RBtn1.Location = New System.Drawing.Point(136, 26)
        Me.RBtn1.Name = "RBtn1"
        Me.RBtn1.Size = New System.Drawing.Size(106, 20)
        Me.RBtn1.TabIndex = 42
        Me.RBtn1.TabStop = True
        Me.RBtn1.Text = "Barang Keluar"
        Me.RBtn1.UseVisualStyleBackColor = True
        '
        'Btnexit
        '
        Me.Btnexit.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Btnexit.Location = New System.Drawing.Point(578, 19)
        Me.Btnexit.Margin = New System.Windows.Forms.Padding(2)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(67, 23)
        Me.Btnexit.TabIndex = 19
        Me.Btnexit.Text = "&Exit"
        Me.Btnexit.UseVisualStyleBackColor = True
        '
        'BtnPreview
        '
        Me.BtnPreview.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnPreview.Location = New System.Drawing.Point(535, 19)
        Me.BtnPreview.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(39, 23)
        Me.BtnPreview.TabIndex = 18
        Me.BtnPreview.Text = "OK"
        Me.BtnPreview.UseVisualStyleBackColor = True
        '
        'LblMin
        '
        Me.LblMin.AutoSize = True
        Me.LblMin.BackColor = System.Drawing.Color.Transparent
        Me.LblMin.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMin.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblMin.Location = New System.Drawing.Point(676, 5)
        Me.LblMin.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.Size = New System.Drawing.Size(22, 17)
        Me.LblMin.TabIndex = 26
        Me.LblMin.Text = "^"
        '
        'TBoxNo2
        '
        Me.TBoxNo2.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo2.Font = New System.Drawing.Font("Georgia", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo2.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo2.Location = New System.Drawing.Point(288, 19)
        Me.TBoxNo2.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxNo2.Mask = "9999/99999"
        Me.TBoxNo2.Name = "TBoxNo2"
        Me.TBoxNo2.Size = New System.Drawing.Size(110, 22)
        Me.TBoxNo2.TabIndex = 2
        Me.TBoxNo2.Tag = "2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(265, 21)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "s/d"
        '
        'TBoxNo1
        '
        Me.TBoxNo1.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo1.Font = New System.Drawing.Font("Georgia", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo1.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo1.Location = New System.Drawing.Point(149, 19)
        Me.TBoxNo1.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxNo1.Mask = "9999/99999"
        Me.TBoxNo1.Name = "TBoxNo1"
        Me.TBoxNo1.Size = New System.Drawing.Size(110, 22)
        Me.TBoxNo1.TabIndex = 1
        Me.TBoxNo1.Tag = "2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(8, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Tag = "2"
        Me.Label1.Text = "Kode Barang Keluar"
        '
        'CRptV
        '
        Me.CRptV.ActiveViewIndex = 0
        Me.CRptV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRptV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRptV.Location = New System.Drawing.Point(0, 0)
        Me.CRptV.Margin = New System.Windows.Forms.Padding(2)
        Me.CRptV.Name = "CRptV"
        Me.CRptV.Padding = New System.Windows.Forms.Padding(3, 3, 3, 50)
        Me.CRptV.SelectionFormula = ""
        Me.CRptV.ShowCloseButton = False
        Me.CRptV.ShowLogo = False
        Me.CRptV.Size = New System.Drawing.Size(910, 448)
        Me.CRptV.TabIndex = 5
        Me.CRptV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.ParameterPanel
        Me.CRptV.ToolPanelWidth = 260
        Me.CRptV.ViewTimeSelectionFormula = ""
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 5000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 0
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 0
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Info"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmKeluarPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(910, 448)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.CRptV)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmKeluarPrint"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Print  Keluar"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents TBoxNo2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBoxNo1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
End Class
