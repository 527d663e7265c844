<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLapARAging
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CBoPelanggan = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPTgl1 = New System.Windows.Forms.DateTimePicker()
        Me.LblLKNo = New System.Windows.Forms.Label()
        Me.Btnexit = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPreview = New Infragistics.Win.Misc.UltraButton()
        Me.Lblmin = New System.Windows.Forms.Label()
        Me.CRptV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBtnJ2 = New System.Windows.Forms.RadioButton()
        Me.RBtnJ1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.CBoPelanggan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance2
        Me.UltraGroupBox1.Controls.Add(Me.CBoPelanggan)
        Me.UltraGroupBox1.Controls.Add(Me.Label2)
        Me.UltraGroupBox1.Controls.Add(Me.DTPTgl1)
        Me.UltraGroupBox1.Controls.Add(Me.LblLKNo)
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.Lblmin)
        Appearance3.BackColor = System.Drawing.Color.AliceBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.SizeInPoints = 9.0!
        Appearance3.ForeColor = System.Drawing.Color.BlueViolet
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraGroupBox1.HeaderAppearance = Appearance3
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraGroupBox1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.UltraGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(991, 162)
        Me.UltraGroupBox1.TabIndex = 42
        Me.UltraGroupBox1.Text = "Report Laporan AR Aging"
        '
        'CBoPelanggan
        '
        Appearance4.BackColor = System.Drawing.Color.Honeydew
        Me.CBoPelanggan.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoPelanggan.DisplayLayout.Appearance = Appearance5
        Me.CBoPelanggan.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoPelanggan.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoPelanggan.DisplayLayout.GroupByBox.Appearance = Appearance6
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoPelanggan.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance7
        Me.CBoPelanggan.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance8.BackColor2 = System.Drawing.SystemColors.Control
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoPelanggan.DisplayLayout.GroupByBox.PromptAppearance = Appearance8
        Me.CBoPelanggan.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoPelanggan.DisplayLayout.MaxRowScrollRegions = 1
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Appearance9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoPelanggan.DisplayLayout.Override.ActiveCellAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.SystemColors.Highlight
        Appearance10.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoPelanggan.DisplayLayout.Override.ActiveRowAppearance = Appearance10
        Me.CBoPelanggan.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoPelanggan.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Me.CBoPelanggan.DisplayLayout.Override.CardAreaAppearance = Appearance11
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Appearance12.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CBoPelanggan.DisplayLayout.Override.CellAppearance = Appearance12
        Me.CBoPelanggan.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.CBoPelanggan.DisplayLayout.Override.CellPadding = 0
        Appearance13.BackColor = System.Drawing.SystemColors.Control
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoPelanggan.DisplayLayout.Override.GroupByRowAppearance = Appearance13
        Appearance14.TextHAlignAsString = "Left"
        Me.CBoPelanggan.DisplayLayout.Override.HeaderAppearance = Appearance14
        Me.CBoPelanggan.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CBoPelanggan.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Me.CBoPelanggan.DisplayLayout.Override.RowAppearance = Appearance15
        Me.CBoPelanggan.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoPelanggan.DisplayLayout.Override.TemplateAddRowAppearance = Appearance16
        Me.CBoPelanggan.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoPelanggan.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoPelanggan.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoPelanggan.Location = New System.Drawing.Point(151, 20)
        Me.CBoPelanggan.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoPelanggan.Name = "CBoPelanggan"
        Me.CBoPelanggan.Size = New System.Drawing.Size(289, 22)
        Me.CBoPelanggan.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 18)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Pelanggan"
        '
        'DTPTgl1
        '
        Me.DTPTgl1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPTgl1.Location = New System.Drawing.Point(151, 51)
        Me.DTPTgl1.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPTgl1.Name = "DTPTgl1"
        Me.DTPTgl1.Size = New System.Drawing.Size(98, 22)
        Me.DTPTgl1.TabIndex = 2
        '
        'LblLKNo
        '
        Me.LblLKNo.AutoSize = True
        Me.LblLKNo.BackColor = System.Drawing.Color.Transparent
        Me.LblLKNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLKNo.ForeColor = System.Drawing.Color.BlueViolet
        Me.LblLKNo.Location = New System.Drawing.Point(8, 51)
        Me.LblLKNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblLKNo.Name = "LblLKNo"
        Me.LblLKNo.Size = New System.Drawing.Size(70, 18)
        Me.LblLKNo.TabIndex = 24
        Me.LblLKNo.Text = "Tanggal 1"
        '
        'Btnexit
        '
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Btnexit.Appearance = Appearance17
        Me.Btnexit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnexit.Location = New System.Drawing.Point(251, 85)
        Me.Btnexit.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(105, 28)
        Me.Btnexit.TabIndex = 43
        Me.Btnexit.Text = "Exit"
        '
        'BtnPreview
        '
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPreview.Appearance = Appearance18
        Me.BtnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPreview.Location = New System.Drawing.Point(138, 85)
        Me.BtnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(105, 28)
        Me.BtnPreview.TabIndex = 41
        Me.BtnPreview.Text = "View"
        '
        'Lblmin
        '
        Me.Lblmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lblmin.BackColor = System.Drawing.Color.Transparent
        Me.Lblmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lblmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblmin.ForeColor = System.Drawing.Color.SlateBlue
        Me.Lblmin.Location = New System.Drawing.Point(944, 3)
        Me.Lblmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lblmin.Name = "Lblmin"
        Me.Lblmin.Size = New System.Drawing.Size(43, 21)
        Me.Lblmin.TabIndex = 33
        Me.Lblmin.Text = "<<"
        Me.Lblmin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CRptV
        '
        Me.CRptV.ActiveViewIndex = 0
        Me.CRptV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRptV.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CRptV.Location = New System.Drawing.Point(3, 173)
        Me.CRptV.Margin = New System.Windows.Forms.Padding(4)
        Me.CRptV.Name = "CRptV"
        Me.CRptV.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CRptV.SelectionFormula = ""
        Me.CRptV.ShowCloseButton = False
        Me.CRptV.ShowLogo = False
        Me.CRptV.Size = New System.Drawing.Size(991, 631)
        Me.CRptV.TabIndex = 46
        Me.CRptV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        Me.CRptV.ToolPanelWidth = 200
        Me.CRptV.ViewTimeSelectionFormula = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.AliceBlue
        Me.GroupBox2.Controls.Add(Me.RBtnJ2)
        Me.GroupBox2.Controls.Add(Me.RBtnJ1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(427, 178)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(305, 65)
        Me.GroupBox2.TabIndex = 133
        Me.GroupBox2.TabStop = False
        '
        'RBtnJ2
        '
        Me.RBtnJ2.AutoSize = True
        Me.RBtnJ2.BackColor = System.Drawing.Color.Transparent
        Me.RBtnJ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtnJ2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RBtnJ2.Location = New System.Drawing.Point(157, 15)
        Me.RBtnJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.RBtnJ2.Name = "RBtnJ2"
        Me.RBtnJ2.Size = New System.Drawing.Size(124, 22)
        Me.RBtnJ2.TabIndex = 9
        Me.RBtnJ2.Text = "Complete Report"
        Me.RBtnJ2.UseVisualStyleBackColor = True
        '
        'RBtnJ1
        '
        Me.RBtnJ1.AutoSize = True
        Me.RBtnJ1.BackColor = System.Drawing.Color.Transparent
        Me.RBtnJ1.Checked = True
        Me.RBtnJ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtnJ1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RBtnJ1.Location = New System.Drawing.Point(8, 15)
        Me.RBtnJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.RBtnJ1.Name = "RBtnJ1"
        Me.RBtnJ1.Size = New System.Drawing.Size(143, 22)
        Me.RBtnJ1.TabIndex = 8
        Me.RBtnJ1.TabStop = True
        Me.RBtnJ1.Text = "Only Summary"
        Me.RBtnJ1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(8, -2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 18)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Report Forms"
        '
        'FrmLapARAging
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(997, 800)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.CRptV)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmLapARAging"
        Me.ShowIcon = False
        Me.Text = "Laporan AR Aging WELTEVIK - Kasir Pro"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.CBoPelanggan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CBoPelanggan As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPTgl1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblLKNo As System.Windows.Forms.Label
    Friend WithEvents Btnexit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnPreview As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lblmin As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnJ2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnJ1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
