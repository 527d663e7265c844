<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCOPrint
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
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Btnexit = New System.Windows.Forms.Button()
        Me.BtnPreview = New System.Windows.Forms.Button()
        Me.LblMin = New System.Windows.Forms.Label()
        Me.TBoxNo2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBoxNo1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CRptV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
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
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Warning
        Me.TTips.ToolTipTitle = "Informasi"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.LblMin)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNo2)
        Me.UltraGroupBox1.Controls.Add(Me.Label5)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNo1)
        Me.UltraGroupBox1.Controls.Add(Me.Label1)
        Me.UltraGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox1.ForeColor = System.Drawing.Color.GreenYellow
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.SizeInPoints = 12.0!
        Appearance2.ForeColor = System.Drawing.Color.Thistle
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraGroupBox1.HeaderAppearance = Appearance2
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(1000, 175)
        Me.UltraGroupBox1.TabIndex = 18
        Me.UltraGroupBox1.Text = "Print CO Out"
        '
        'Btnexit
        '
        Me.Btnexit.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Btnexit.Location = New System.Drawing.Point(201, 136)
        Me.Btnexit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(181, 32)
        Me.Btnexit.TabIndex = 27
        Me.Btnexit.Text = "E&xit"
        Me.Btnexit.UseVisualStyleBackColor = True
        '
        'BtnPreview
        '
        Me.BtnPreview.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BtnPreview.Location = New System.Drawing.Point(12, 136)
        Me.BtnPreview.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(181, 32)
        Me.BtnPreview.TabIndex = 12
        Me.BtnPreview.Text = "Pre&view"
        Me.BtnPreview.UseVisualStyleBackColor = True
        '
        'LblMin
        '
        Me.LblMin.AutoSize = True
        Me.LblMin.BackColor = System.Drawing.Color.Transparent
        Me.LblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMin.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblMin.Location = New System.Drawing.Point(887, 2)
        Me.LblMin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.Size = New System.Drawing.Size(110, 13)
        Me.LblMin.TabIndex = 0
        Me.LblMin.Text = "Minimize ^"
        '
        'TBoxNo2
        '
        Me.TBoxNo2.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo2.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo2.Location = New System.Drawing.Point(12, 92)
        Me.TBoxNo2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TBoxNo2.Mask = "AAA AA AA AA 0000"
        Me.TBoxNo2.Name = "TBoxNo2"
        Me.TBoxNo2.Size = New System.Drawing.Size(370, 30)
        Me.TBoxNo2.TabIndex = 10
        Me.TBoxNo2.Tag = "L"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(11, 60)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 14)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "No. FORM CO Diakhiri :"
        '
        'TBoxNo1
        '
        Me.TBoxNo1.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo1.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo1.Location = New System.Drawing.Point(12, 31)
        Me.TBoxNo1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TBoxNo1.Mask = "AAA AA AA AA 0000"
        Me.TBoxNo1.Name = "TBoxNo1"
        Me.TBoxNo1.Size = New System.Drawing.Size(370, 30)
        Me.TBoxNo1.TabIndex = 11
        Me.TBoxNo1.Tag = "L"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(11, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 14)
        Me.Label1.TabIndex = 18
        Me.Label1.Tag = "L"
        Me.Label1.Text = "No. FORM CO Awal :"
        '
        'CRptV
        '
        Me.CRptV.ActiveViewIndex = 0
        Me.CRptV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRptV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRptV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRptV.Location = New System.Drawing.Point(0, 0)
        Me.CRptV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CRptV.Name = "CRptV"
        Me.CRptV.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CRptV.SelectionFormula = ""
        Me.CRptV.ShowCloseButton = True
        Me.CRptV.ShowLogo = True
        Me.CRptV.Size = New System.Drawing.Size(1000, 675)
        Me.CRptV.TabIndex = 30
        Me.CRptV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        Me.CRptV.ToolPanelWidth = 200
        Me.CRptV.ViewTimeSelectionFormula = ""
        '
        'FrmCOPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(1000, 675)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.CRptV)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmCOPrint"
        Me.ShowIcon = False
        Me.Text = "Cetak Daftar Detail Verifikasi"
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents TBoxNo2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBoxNo1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
