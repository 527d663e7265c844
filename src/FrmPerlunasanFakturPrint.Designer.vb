<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPerlunasanFakturPrint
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
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxNo2 = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxNo1 = New System.Windows.Forms.MaskedTextBox()
        Me.LblbYRNo = New System.Windows.Forms.Label()
        Me.LblLKNo1 = New System.Windows.Forms.Label()
        Me.Btnexit = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPreview = New Infragistics.Win.Misc.UltraButton()
        Me.Lblmin = New System.Windows.Forms.Label()
        Me.CRptV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.AliceBlue
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance42
        Me.UltraGroupBox1.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Center
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance2
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNo2)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNo1)
        Me.UltraGroupBox1.Controls.Add(Me.LblbYRNo)
        Me.UltraGroupBox1.Controls.Add(Me.LblLKNo1)
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.Lblmin)
        Appearance43.BackColor = System.Drawing.Color.AliceBlue
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.FontData.SizeInPoints = 10.0!
        Appearance43.ForeColor = System.Drawing.Color.DarkGray
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance43.TextHAlignAsString = "Left"
        Appearance43.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance43.TextVAlignAsString = "Middle"
        Me.UltraGroupBox1.HeaderAppearance = Appearance43
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGroupBox1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopCenter
        Me.UltraGroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(452, 52)
        Me.UltraGroupBox1.TabIndex = 0
        Me.UltraGroupBox1.Text = "Perlunasan Faktur Penjualan"
        '
        'TBoxNo2
        '
        Me.TBoxNo2.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo2.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo2.Location = New System.Drawing.Point(342, 20)
        Me.TBoxNo2.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNo2.Mask = "CC-99999999"
        Me.TBoxNo2.Name = "TBoxNo2"
        Me.TBoxNo2.Size = New System.Drawing.Size(105, 23)
        Me.TBoxNo2.TabIndex = 2
        '
        'TBoxNo1
        '
        Me.TBoxNo1.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo1.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo1.Location = New System.Drawing.Point(81, 20)
        Me.TBoxNo1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNo1.Mask = "CC-99999999"
        Me.TBoxNo1.Name = "TBoxNo1"
        Me.TBoxNo1.Size = New System.Drawing.Size(105, 23)
        Me.TBoxNo1.TabIndex = 1
        '
        'LblbYRNo
        '
        Me.LblbYRNo.AutoSize = True
        Me.LblbYRNo.BackColor = System.Drawing.Color.Transparent
        Me.LblbYRNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblbYRNo.ForeColor = System.Drawing.Color.BlueViolet
        Me.LblbYRNo.Location = New System.Drawing.Point(228, 22)
        Me.LblbYRNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblbYRNo.Name = "LblbYRNo"
        Me.LblbYRNo.Size = New System.Drawing.Size(44, 13)
        Me.LblbYRNo.TabIndex = 21
        Me.LblbYRNo.Text = "S/d No :"
        '
        'LblLKNo1
        '
        Me.LblLKNo1.AutoSize = True
        Me.LblLKNo1.BackColor = System.Drawing.Color.Transparent
        Me.LblLKNo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLKNo1.ForeColor = System.Drawing.Color.BlueViolet
        Me.LblLKNo1.Location = New System.Drawing.Point(17, 22)
        Me.LblLKNo1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblLKNo1.Name = "LblLKNo1"
        Me.LblLKNo1.Size = New System.Drawing.Size(43, 13)
        Me.LblLKNo1.TabIndex = 22
        Me.LblLKNo1.Text = "Dari No :"
        '
        'Btnexit
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Btnexit.Appearance = Appearance13
        Me.Btnexit.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnexit.Location = New System.Drawing.Point(996, 20)
        Me.Btnexit.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(104, 24)
        Me.Btnexit.TabIndex = 5
        Me.Btnexit.Text = "&EXIT"
        '
        'BtnPreview
        '
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnPreview.Appearance = Appearance46
        Me.BtnPreview.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPreview.Location = New System.Drawing.Point(461, 20)
        Me.BtnPreview.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(54, 24)
        Me.BtnPreview.TabIndex = 3
        Me.BtnPreview.Text = "&Preview"
        '
        'Lblmin
        '
        Me.Lblmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lblmin.BackColor = System.Drawing.Color.Transparent
        Me.Lblmin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Lblmin.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblmin.ForeColor = System.Drawing.Color.SlateBlue
        Me.Lblmin.Location = New System.Drawing.Point(427, 18)
        Me.Lblmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lblmin.Name = "Lblmin"
        Me.Lblmin.Size = New System.Drawing.Size(23, 29)
        Me.Lblmin.TabIndex = 67
        Me.Lblmin.Text = "5"
        Me.Lblmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CRptV
        '
        Me.CRptV.ActiveViewIndex = 0
        Me.CRptV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRptV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRptV.Location = New System.Drawing.Point(4, 3)
        Me.CRptV.Margin = New System.Windows.Forms.Padding(4)
        Me.CRptV.Name = "CRptV"
        Me.CRptV.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.CRptV.SelectionFormula = ""
        Me.CRptV.ShowCloseButton = False
        Me.CRptV.ShowLogo = False
        Me.CRptV.Size = New System.Drawing.Size(1112, 533)
        Me.CRptV.TabIndex = 1
        Me.CRptV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.ParameterPanel
        Me.CRptV.ToolPanelWidth = 250
        Me.CRptV.ViewTimeSelectionFormula = ""
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 100
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 100
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "HELP 5"
        '
        'FrmPerlunasanFakturPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1120, 540)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.CRptV)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmPerlunasanFakturPrint"
        Me.ShowIcon = False
        Me.Text = "Perlunasan Faktur Penjualan"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TBoxNo2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TBoxNo1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblbYRNo As System.Windows.Forms.Label
    Friend WithEvents LblLKNo1 As System.Windows.Forms.Label
    Friend WithEvents Btnexit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnPreview As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lblmin As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
End Class
