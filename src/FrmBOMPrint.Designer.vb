<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBOMPrint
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
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Btnexit = New System.Windows.Forms.Button()
        Me.BtnPreview = New System.Windows.Forms.Button()
        Me.LblMin = New System.Windows.Forms.Label()
        Me.CRptV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.CBoProduk = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.CBoProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 5000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 50
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Tips"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance12.BackColor = System.Drawing.Color.AliceBlue
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalUp
        Me.UltraGroupBox1.Appearance = Appearance12
        Me.UltraGroupBox1.Controls.Add(Me.CBoProduk)
        Me.UltraGroupBox1.Controls.Add(Me.Label2)
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.LblMin)
        Me.UltraGroupBox1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox1.ForeColor = System.Drawing.Color.GreenYellow
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.SizeInPoints = 9.0!
        Appearance11.ForeColor = System.Drawing.Color.Thistle
        Appearance11.TextHAlignAsString = "Left"
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraGroupBox1.HeaderAppearance = Appearance11
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraGroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(1130, 49)
        Me.UltraGroupBox1.TabIndex = 521
        Me.UltraGroupBox1.Text = "IDLE"
        '
        'Btnexit
        '
        Me.Btnexit.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Btnexit.Location = New System.Drawing.Point(1007, 16)
        Me.Btnexit.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(114, 25)
        Me.Btnexit.TabIndex = 19
        Me.Btnexit.Text = "&Exit"
        Me.Btnexit.UseVisualStyleBackColor = True
        '
        'BtnPreview
        '
        Me.BtnPreview.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnPreview.Location = New System.Drawing.Point(885, 16)
        Me.BtnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(114, 25)
        Me.BtnPreview.TabIndex = 2
        Me.BtnPreview.Text = "&Preview Data"
        Me.BtnPreview.UseVisualStyleBackColor = True
        '
        'LblMin
        '
        Me.LblMin.AutoSize = True
        Me.LblMin.BackColor = System.Drawing.Color.Transparent
        Me.LblMin.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMin.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblMin.Location = New System.Drawing.Point(1058, 16)
        Me.LblMin.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.Size = New System.Drawing.Size(65, 25)
        Me.LblMin.TabIndex = 14
        Me.LblMin.Text = "▲ Min"
        '
        'CRptV
        '
        Me.CRptV.ActiveViewIndex = 0
        Me.CRptV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRptV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRptV.Location = New System.Drawing.Point(0, 0)
        Me.CRptV.Margin = New System.Windows.Forms.Padding(4)
        Me.CRptV.Name = "CRptV"
        Me.CRptV.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CRptV.SelectionFormula = ""
        Me.CRptV.ShowCloseButton = False
        Me.CRptV.ShowLogo = False
        Me.CRptV.Size = New System.Drawing.Size(1167, 757)
        Me.CRptV.TabIndex = 522
        Me.CRptV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.ParameterPanel
        Me.CRptV.ToolPanelWidth = 200
        Me.CRptV.ViewTimeSelectionFormula = ""
        '
        'CBoProduk
        '
        Appearance7.BackColor = System.Drawing.Color.Honeydew
        Me.CBoProduk.Appearance = Appearance7
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoProduk.DisplayLayout.Appearance = Appearance1
        Me.CBoProduk.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.FixedSingle
        Me.CBoProduk.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalUp
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoProduk.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoProduk.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.CBoProduk.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalUp
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoProduk.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.CBoProduk.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoProduk.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoProduk.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoProduk.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.CBoProduk.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dashed
        Me.CBoProduk.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.CBoProduk.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CBoProduk.DisplayLayout.Override.CellAppearance = Appearance9
        Me.CBoProduk.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.CBoProduk.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalUp
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoProduk.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance13.TextHAlignAsString = "Left"
        Me.CBoProduk.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.CBoProduk.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CBoProduk.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.CBoProduk.DisplayLayout.Override.RowAppearance = Appearance14
        Me.CBoProduk.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoProduk.DisplayLayout.Override.TemplateAddRowAppearance = Appearance15
        Me.CBoProduk.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoProduk.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoProduk.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoProduk.Location = New System.Drawing.Point(131, 16)
        Me.CBoProduk.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoProduk.Name = "CBoProduk"
        Me.CBoProduk.Size = New System.Drawing.Size(185, 26)
        Me.CBoProduk.TabIndex = 519
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 25)
        Me.Label2.TabIndex = 522
        Me.Label2.Tag = "True"
        Me.Label2.Text = "Nama Produk"
        '
        'FrmBOMPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(1167, 757)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.CRptV)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmBOMPrint"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "BOM Produk"
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.CBoProduk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents CBoProduk As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
