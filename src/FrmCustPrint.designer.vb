<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCustPrint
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
        Me.Btnexit = New System.Windows.Forms.Button()
        Me.BtnPreview = New System.Windows.Forms.Button()
        Me.LblMin = New System.Windows.Forms.Label()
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
        Me.UltraGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.LblMin)
        Me.UltraGroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox1.ForeColor = System.Drawing.Color.GreenYellow
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.Thistle
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraGroupBox1.HeaderAppearance = Appearance2
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 2)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(705, 14)
        Me.UltraGroupBox1.TabIndex = 0
        Me.UltraGroupBox1.Text = "Print Preview"
        '
        'Btnexit
        '
        Me.Btnexit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Btnexit.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Btnexit.Location = New System.Drawing.Point(76, -67)
        Me.Btnexit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(62, 52)
        Me.Btnexit.TabIndex = 2
        Me.Btnexit.Text = "Exit"
        Me.Btnexit.UseVisualStyleBackColor = True
        '
        'BtnPreview
        '
        Me.BtnPreview.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnPreview.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnPreview.Location = New System.Drawing.Point(411, -67)
        Me.BtnPreview.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(173, 52)
        Me.BtnPreview.TabIndex = 0
        Me.BtnPreview.Text = "Preview"
        Me.BtnPreview.UseVisualStyleBackColor = True
        '
        'LblMin
        '
        Me.LblMin.AutoSize = True
        Me.LblMin.BackColor = System.Drawing.Color.Transparent
        Me.LblMin.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMin.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblMin.Location = New System.Drawing.Point(693, 1)
        Me.LblMin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.Size = New System.Drawing.Size(10, 12)
        Me.LblMin.TabIndex = 1
        Me.LblMin.Text = "V"
        '
        'CRptV
        '
        Me.CRptV.ActiveViewIndex = -1
        Me.CRptV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRptV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRptV.Location = New System.Drawing.Point(0, 0)
        Me.CRptV.Margin = New System.Windows.Forms.Padding(0)
        Me.CRptV.Name = "CRptV"
        Me.CRptV.Padding = New System.Windows.Forms.Padding(0, 14, 0, 0)
        Me.CRptV.SelectionFormula = ""
        Me.CRptV.ShowCloseButton = False
        Me.CRptV.ShowLogo = False
        Me.CRptV.Size = New System.Drawing.Size(705, 314)
        Me.CRptV.TabIndex = 3
        Me.CRptV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        Me.CRptV.ToolPanelWidth = 200
        Me.CRptV.ViewTimeSelectionFormula = ""
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 5000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 500
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Information"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmCustPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(705, 314)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.CRptV)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FrmCustPrint"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Kendaraan Kosong"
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
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
End Class
