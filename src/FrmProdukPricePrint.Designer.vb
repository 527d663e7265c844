<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProdukPricePrint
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
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.RBtn3 = New System.Windows.Forms.RadioButton()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Btnexit = New System.Windows.Forms.Button()
        Me.BtnPreview = New System.Windows.Forms.Button()
        Me.LblMin = New System.Windows.Forms.Label()
        Me.CRptV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 120454
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 120458
        Me.TTips.IsBalloon = CType(120462, Boolean)
        Me.TTips.ReshowDelay = 120466
        Me.TTips.ToolTipIcon = CType(120470, System.Windows.Forms.ToolTipIcon)
        Me.TTips.ToolTipTitle = "Control Name"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType(120474, System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = CType(120478, Infragistics.Win.GradientStyle)
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.Controls.Add(Me.RBtn3)
        Me.UltraGroupBox1.Controls.Add(Me.RBtn2)
        Me.UltraGroupBox1.Controls.Add(Me.RBtn1)
        Me.UltraGroupBox1.Controls.Add(Me.Label3)
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.LblMin)
        Me.UltraGroupBox1.Font = New System.Drawing.Font("Segoe UI", 120482!, CType(120486, System.Drawing.FontStyle), CType(120490, System.Drawing.GraphicsUnit), CType(120494, Byte))
        Me.UltraGroupBox1.ForeColor = System.Drawing.Color.GreenYellow
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.SizeInPoints = 120498!
        Appearance2.ForeColor = System.Drawing.Color.Thistle
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraGroupBox1.HeaderAppearance = Appearance2
        Me.UltraGroupBox1.HeaderBorderStyle = CType(120502, Infragistics.Win.UIElementBorderStyle)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(120506, 120510)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(120514)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(120518, 120522)
        Me.UltraGroupBox1.TabIndex = 120526
        Me.UltraGroupBox1.Text = "Print Option"
        '
        'RBtn3
        '
        Me.RBtn3.AutoSize = CType(120530, Boolean)
        Me.RBtn3.BackColor = System.Drawing.Color.Transparent
        Me.RBtn3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120534, Byte), Integer), CType(CType(120538, Byte), Integer), CType(CType(120542, Byte), Integer))
        Me.RBtn3.Location = New System.Drawing.Point(120546, 120550)
        Me.RBtn3.Margin = New System.Windows.Forms.Padding(120554)
        Me.RBtn3.Name = "RBtn3"
        Me.RBtn3.Size = New System.Drawing.Size(120558, 120562)
        Me.RBtn3.TabIndex = 120566
        Me.RBtn3.Text = "LKT Grady"
        Me.RBtn3.UseVisualStyleBackColor = CType(120570, Boolean)
        '
        'RBtn2
        '
        Me.RBtn2.AutoSize = CType(120574, Boolean)
        Me.RBtn2.BackColor = System.Drawing.Color.Transparent
        Me.RBtn2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120578, Byte), Integer), CType(CType(120582, Byte), Integer), CType(CType(120586, Byte), Integer))
        Me.RBtn2.Location = New System.Drawing.Point(120590, 120594)
        Me.RBtn2.Margin = New System.Windows.Forms.Padding(120598)
        Me.RBtn2.Name = "RBtn2"
        Me.RBtn2.Size = New System.Drawing.Size(120602, 120606)
        Me.RBtn2.TabIndex = 120610
        Me.RBtn2.Text = "Besar"
        Me.RBtn2.UseVisualStyleBackColor = CType(120614, Boolean)
        '
        'RBtn1
        '
        Me.RBtn1.AutoSize = CType(120618, Boolean)
        Me.RBtn1.BackColor = System.Drawing.Color.Transparent
        Me.RBtn1.Checked = CType(120622, Boolean)
        Me.RBtn1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120626, Byte), Integer), CType(CType(120630, Byte), Integer), CType(CType(120634, Byte), Integer))
        Me.RBtn1.Location = New System.Drawing.Point(120638, 120642)
        Me.RBtn1.Margin = New System.Windows.Forms.Padding(120646)
        Me.RBtn1.Name = "RBtn1"
        Me.RBtn1.Size = New System.Drawing.Size(120650, 120654)
        Me.RBtn1.TabIndex = 120658
        Me.RBtn1.TabStop = CType(120662, Boolean)
        Me.RBtn1.Text = "Kecil"
        Me.RBtn1.UseVisualStyleBackColor = CType(120666, Boolean)
        '
        'Label3
        '
        Me.Label3.AutoSize = CType(120670, Boolean)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 120674!, CType(120678, System.Drawing.FontStyle), CType(120682, System.Drawing.GraphicsUnit), CType(120686, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(120690, 120694)
        Me.Label3.Margin = New System.Windows.Forms.Padding(120698, 120702, 120706, 120710)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120714, 120718)
        Me.Label3.TabIndex = 120722
        Me.Label3.Tag = "False"
        Me.Label3.Text = "Label3"
        '
        'Btnexit
        '
        Me.Btnexit.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Btnexit.Location = New System.Drawing.Point(120726, 120730)
        Me.Btnexit.Margin = New System.Windows.Forms.Padding(120734)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(120738, 120742)
        Me.Btnexit.TabIndex = 120746
        Me.Btnexit.Text = "&Exit"
        Me.Btnexit.UseVisualStyleBackColor = CType(120750, Boolean)
        '
        'BtnPreview
        '
        Me.BtnPreview.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnPreview.Location = New System.Drawing.Point(120754, 120758)
        Me.BtnPreview.Margin = New System.Windows.Forms.Padding(120762)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(120766, 120770)
        Me.BtnPreview.TabIndex = 120774
        Me.BtnPreview.Text = "Print Preview"
        Me.BtnPreview.UseVisualStyleBackColor = CType(120778, Boolean)
        '
        'LblMin
        '
        Me.LblMin.AutoSize = CType(120782, Boolean)
        Me.LblMin.BackColor = System.Drawing.Color.Transparent
        Me.LblMin.Font = New System.Drawing.Font("Segoe UI", 120786!, CType(120790, System.Drawing.FontStyle), CType(120794, System.Drawing.GraphicsUnit), CType(120798, Byte))
        Me.LblMin.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblMin.Location = New System.Drawing.Point(120802, 120806)
        Me.LblMin.Margin = New System.Windows.Forms.Padding(120810, 120814, 120818, 120822)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.Size = New System.Drawing.Size(120826, 120830)
        Me.LblMin.TabIndex = 120834
        Me.LblMin.Text = "<<  Minimize"
        '
        'CRptV
        '
        Me.CRptV.ActiveViewIndex = CType(120838, Integer)
        Me.CRptV.BorderStyle = CType(120842, System.Windows.Forms.BorderStyle)
        Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRptV.Dock = CType(120846, System.Windows.Forms.DockStyle)
        Me.CRptV.Location = New System.Drawing.Point(120850, 120854)
        Me.CRptV.Margin = New System.Windows.Forms.Padding(120858)
        Me.CRptV.Name = "CRptV"
        Me.CRptV.Padding = New System.Windows.Forms.Padding(120862, 120866, 120870, 120874)
        Me.CRptV.SelectionFormula = ""
        Me.CRptV.ShowCloseButton = CType(120878, Boolean)
        Me.CRptV.ShowLogo = CType(120882, Boolean)
        Me.CRptV.Size = New System.Drawing.Size(120886, 120890)
        Me.CRptV.TabIndex = 120894
        Me.CRptV.ToolPanelView = CType(120898, CrystalDecisions.Windows.Forms.ToolPanelViewType)
        Me.CRptV.ToolPanelWidth = CType(120902, Integer)
        Me.CRptV.ViewTimeSelectionFormula = ""
        '
        'FrmProdukPricePrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120906!, 120910!)
        Me.AutoScaleMode = CType(120914, System.Windows.Forms.AutoScaleMode)
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(120918, 120922)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.CRptV)
        Me.Margin = New System.Windows.Forms.Padding(120926)
        Me.Name = "FrmProdukPricePrint"
        Me.ShowIcon = CType(120930, Boolean)
        Me.Text = "Update Harga"
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(CType(120934, Boolean))
        Me.UltraGroupBox1.PerformLayout()
        Me.ResumeLayout(CType(120938, Boolean))

    End Sub
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents RBtn3 As System.Windows.Forms.RadioButton
End Class
