<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLapSPKPrint
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing Then
        If Not (components Is Nothing) Then
          components.Dispose()
        End If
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
    Me.CBoxJenis = New System.Windows.Forms.ComboBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Dtp2 = New System.Windows.Forms.DateTimePicker()
    Me.Dtp1 = New System.Windows.Forms.DateTimePicker()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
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
    Me.UltraGroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
    Appearance1.BackColor = System.Drawing.Color.AliceBlue
    Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Me.UltraGroupBox1.Appearance = Appearance1
    Me.UltraGroupBox1.Controls.Add(Me.CBoxJenis)
    Me.UltraGroupBox1.Controls.Add(Me.Label2)
    Me.UltraGroupBox1.Controls.Add(Me.Dtp2)
    Me.UltraGroupBox1.Controls.Add(Me.Dtp1)
    Me.UltraGroupBox1.Controls.Add(Me.Label5)
    Me.UltraGroupBox1.Controls.Add(Me.Label1)
    Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
    Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
    Me.UltraGroupBox1.Controls.Add(Me.LblMin)
    Me.UltraGroupBox1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UltraGroupBox1.ForeColor = System.Drawing.Color.GreenYellow
    Appearance2.FontData.BoldAsString = "True"
    Appearance2.FontData.SizeInPoints = 9.0!
    Appearance2.ForeColor = System.Drawing.Color.Thistle
    Appearance2.TextHAlignAsString = "Center"
    Appearance2.TextVAlignAsString = "Middle"
    Me.UltraGroupBox1.HeaderAppearance = Appearance2
    Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.UltraGroupBox1.Location = New System.Drawing.Point(9, 6)
    Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4)
    Me.UltraGroupBox1.Name = "UltraGroupBox1"
    Me.UltraGroupBox1.Size = New System.Drawing.Size(316, 89)
    Me.UltraGroupBox1.TabIndex = 3
    Me.UltraGroupBox1.Text = "Seleksi"
    '
    'CBoxJenis
    '
    Me.CBoxJenis.FormattingEnabled = True
    Me.CBoxJenis.Items.AddRange(New Object() {"Semua", "Packing", "Cetak"})
    Me.CBoxJenis.Location = New System.Drawing.Point(102, 63)
    Me.CBoxJenis.Name = "CBoxJenis"
    Me.CBoxJenis.Size = New System.Drawing.Size(169, 21)
    Me.CBoxJenis.TabIndex = 18
    Me.CBoxJenis.Text = "Semua"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
    Me.Label2.Location = New System.Drawing.Point(7, 63)
    Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(88, 14)
    Me.Label2.TabIndex = 17
    Me.Label2.Tag = ""
    Me.Label2.Text = "Jenis Laporan"
    '
    'Dtp2
    '
    Me.Dtp2.CustomFormat = "dd/MM/yyyy"
    Me.Dtp2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.Dtp2.Location = New System.Drawing.Point(133, 34)
    Me.Dtp2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.Dtp2.Name = "Dtp2"
    Me.Dtp2.Size = New System.Drawing.Size(77, 20)
    Me.Dtp2.TabIndex = 15
    '
    'Dtp1
    '
    Me.Dtp1.CustomFormat = "dd/MM/yyyy"
    Me.Dtp1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.Dtp1.Location = New System.Drawing.Point(10, 34)
    Me.Dtp1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.Dtp1.Name = "Dtp1"
    Me.Dtp1.Size = New System.Drawing.Size(77, 20)
    Me.Dtp1.TabIndex = 14
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.Color.Transparent
    Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
    Me.Label5.Location = New System.Drawing.Point(110, 39)
    Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(15, 14)
    Me.Label5.TabIndex = 13
    Me.Label5.Text = "s/d"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
    Me.Label1.Location = New System.Drawing.Point(7, 17)
    Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(115, 14)
    Me.Label1.TabIndex = 11
    Me.Label1.Tag = ""
    Me.Label1.Text = "Tanggal Penyerahan"
    '
    'Btnexit
    '
    Me.Btnexit.ForeColor = System.Drawing.Color.DarkOliveGreen
    Me.Btnexit.Location = New System.Drawing.Point(254, 54)
    Me.Btnexit.Margin = New System.Windows.Forms.Padding(4)
    Me.Btnexit.Name = "Btnexit"
    Me.Btnexit.Size = New System.Drawing.Size(57, 27)
    Me.Btnexit.TabIndex = 9
    Me.Btnexit.Text = "Exit"
    Me.Btnexit.UseVisualStyleBackColor = True
    '
    'BtnPreview
    '
    Me.BtnPreview.ForeColor = System.Drawing.Color.DarkOliveGreen
    Me.BtnPreview.Location = New System.Drawing.Point(191, 54)
    Me.BtnPreview.Margin = New System.Windows.Forms.Padding(4)
    Me.BtnPreview.Name = "BtnPreview"
    Me.BtnPreview.Size = New System.Drawing.Size(57, 27)
    Me.BtnPreview.TabIndex = 8
    Me.BtnPreview.Text = "Refresh"
    Me.BtnPreview.UseVisualStyleBackColor = True
    '
    'LblMin
    '
    Me.LblMin.AutoSize = True
    Me.LblMin.BackColor = System.Drawing.Color.Transparent
    Me.LblMin.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblMin.ForeColor = System.Drawing.Color.SlateBlue
    Me.LblMin.Location = New System.Drawing.Point(293, -4)
    Me.LblMin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblMin.Name = "LblMin"
    Me.LblMin.Size = New System.Drawing.Size(22, 14)
    Me.LblMin.TabIndex = 1
    Me.LblMin.Text = "▲"
    '
    'CRptV
    '
    Me.CRptV.ActiveViewIndex = 0
    Me.CRptV.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
    Me.CRptV.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CRptV.Location = New System.Drawing.Point(0, 0)
    Me.CRptV.Margin = New System.Windows.Forms.Padding(4)
    Me.CRptV.Name = "CRptV"
    Me.CRptV.Padding = New System.Windows.Forms.Padding(9, 8, 9, 8)
    Me.CRptV.SelectionFormula = ""
    Me.CRptV.ShowCloseButton = False
    Me.CRptV.ShowLogo = False
    Me.CRptV.Size = New System.Drawing.Size(1146, 691)
    Me.CRptV.TabIndex = 4
    Me.CRptV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
    Me.CRptV.ToolPanelWidth = 0
    Me.CRptV.ViewTimeSelectionFormula = ""
    '
    'TTips
    '
    Me.TTips.AutoPopDelay = 5000
    Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
    Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
    Me.TTips.InitialDelay = 100
    Me.TTips.IsBalloon = True
    Me.TTips.ReshowDelay = 100
    Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
    Me.TTips.ToolTipTitle = "Information"
    '
    'ErrProv
    '
    Me.ErrProv.ContainerControl = Me
    '
    'FrmLapSPKPrint
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.ButtonFace
    Me.ClientSize = New System.Drawing.Size(1146, 691)
    Me.Controls.Add(Me.UltraGroupBox1)
    Me.Controls.Add(Me.CRptV)
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.Name = "FrmLapSPKPrint"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.Text = "Report Surat Perintah Kerja"
    CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UltraGroupBox1.ResumeLayout(False)
    Me.UltraGroupBox1.PerformLayout()
    CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
  Friend WithEvents Dtp2 As System.Windows.Forms.DateTimePicker
  Friend WithEvents Dtp1 As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Btnexit As System.Windows.Forms.Button
  Friend WithEvents BtnPreview As System.Windows.Forms.Button
  Friend WithEvents LblMin As System.Windows.Forms.Label
  Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
  Friend WithEvents TTips As System.Windows.Forms.ToolTip
  Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents CBoxJenis As System.Windows.Forms.ComboBox
End Class
