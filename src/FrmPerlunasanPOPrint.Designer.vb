<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPerlunasanPOPrint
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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.UltraGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Center
        Appearance2.TextHAlignAsString = "Center"
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance2
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNo2)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNo1)
        Me.UltraGroupBox1.Controls.Add(Me.LblbYRNo)
        Me.UltraGroupBox1.Controls.Add(Me.LblLKNo1)
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.Lblmin)
        Appearance3.BackColor = System.Drawing.Color.AliceBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.SizeInPoints = 10.0!
        Appearance3.ForeColor = System.Drawing.Color.DarkGray
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance3.TextHAlignAsString = "Center"
        Appearance3.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraGroupBox1.HeaderAppearance = Appearance3
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraGroupBox1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.Left
        Me.UltraGroupBox1.Location = New System.Drawing.Point(2, 3)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(432, 152)
        Me.UltraGroupBox1.TabIndex = 510
        Me.UltraGroupBox1.Text = "Perlunasan PO"
        '
        'TBoxNo2
        '
        Me.TBoxNo2.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo2.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo2.Location = New System.Drawing.Point(226, 60)
        Me.TBoxNo2.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.TBoxNo2.Mask = "???-TEX/??/??/??/???"
        Me.TBoxNo2.Name = "TBoxNo2"
        Me.TBoxNo2.Size = New System.Drawing.Size(184, 24)
        Me.TBoxNo2.TabIndex = 1
        '
        'TBoxNo1
        '
        Me.TBoxNo1.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo1.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo1.Location = New System.Drawing.Point(15, 60)
        Me.TBoxNo1.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.TBoxNo1.Mask = "???-TEX/??/??/??/???"
        Me.TBoxNo1.Name = "TBoxNo1"
        Me.TBoxNo1.Size = New System.Drawing.Size(184, 24)
        Me.TBoxNo1.TabIndex = 0
        '
        'LblbYRNo
        '
        Me.LblbYRNo.AutoSize = True
        Me.LblbYRNo.BackColor = System.Drawing.Color.Transparent
        Me.LblbYRNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblbYRNo.ForeColor = System.Drawing.Color.BlueViolet
        Me.LblbYRNo.Location = New System.Drawing.Point(226, 32)
        Me.LblbYRNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblbYRNo.Name = "LblbYRNo"
        Me.LblbYRNo.Size = New System.Drawing.Size(32, 17)
        Me.LblbYRNo.TabIndex = 1987
        Me.LblbYRNo.Text = "s/d :"
        '
        'LblLKNo1
        '
        Me.LblLKNo1.AutoSize = True
        Me.LblLKNo1.BackColor = System.Drawing.Color.Transparent
        Me.LblLKNo1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLKNo1.ForeColor = System.Drawing.Color.BlueViolet
        Me.LblLKNo1.Location = New System.Drawing.Point(15, 32)
        Me.LblLKNo1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblLKNo1.Name = "LblLKNo1"
        Me.LblLKNo1.Size = New System.Drawing.Size(34, 17)
        Me.LblLKNo1.TabIndex = 1987
        Me.LblLKNo1.Text = "No. :"
        '
        'Btnexit
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Btnexit.Appearance = Appearance4
        Me.Btnexit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnexit.Location = New System.Drawing.Point(226, 96)
        Me.Btnexit.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(184, 40)
        Me.Btnexit.TabIndex = 4
        Me.Btnexit.Text = "&EXIT"
        '
        'BtnPreview
        '
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnPreview.Appearance = Appearance5
        Me.BtnPreview.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPreview.Location = New System.Drawing.Point(20, 96)
        Me.BtnPreview.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(180, 40)
        Me.BtnPreview.TabIndex = 3
        Me.BtnPreview.Text = "&PREVIEW"
        '
        'Lblmin
        '
        Me.Lblmin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lblmin.BackColor = System.Drawing.Color.Transparent
        Me.Lblmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lblmin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblmin.ForeColor = System.Drawing.Color.SlateBlue
        Me.Lblmin.Location = New System.Drawing.Point(227, 11)
        Me.Lblmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lblmin.Name = "Lblmin"
        Me.Lblmin.Size = New System.Drawing.Size(186, 17)
        Me.Lblmin.TabIndex = 439
        Me.Lblmin.Text = "--"
        Me.Lblmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CRptV
        '
        Me.CRptV.ActiveViewIndex = 0
        Me.CRptV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRptV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRptV.Location = New System.Drawing.Point(0, 0)
        Me.CRptV.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CRptV.Name = "CRptV"
        Me.CRptV.Padding = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.CRptV.SelectionFormula = ""
        Me.CRptV.ShowCloseButton = False
        Me.CRptV.ShowLogo = False
        Me.CRptV.Size = New System.Drawing.Size(802, 386)
        Me.CRptV.TabIndex = 1024
        Me.CRptV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        Me.CRptV.ToolPanelWidth = 200
        Me.CRptV.ViewTimeSelectionFormula = ""
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 3000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 100
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "informasi"
        '
        'FrmPerlunasanPOPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 386)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.CRptV)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "FrmPerlunasanPOPrint"
        Me.ShowIcon = False
        Me.Text = "Rekap Pengiriman Kain, berdasarkan konsumen"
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
