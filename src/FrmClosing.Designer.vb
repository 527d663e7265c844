Partial Class FrmClosing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmClosing))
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
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RTBoxSql = New System.Windows.Forms.RichTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PgrBar = New System.Windows.Forms.ProgressBar()
        Me.CboPeriode = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.Btnbrowse = New System.Windows.Forms.Button()
        Me.TBoxLokasi = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FBrwD = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.CboPeriode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Gbox1
        '
        Appearance18.BackColor = System.Drawing.Color.AliceBlue
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.Gbox1.Appearance = Appearance18
        Me.Gbox1.Controls.Add(Me.Btnbrowse)
        Me.Gbox1.Controls.Add(Me.TBoxLokasi)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.RTBoxSql)
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.PgrBar)
        Me.Gbox1.Controls.Add(Me.CboPeriode)
        Me.Gbox1.Controls.Add(Me.BtnExit)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Controls.Add(Me.BtnOk)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance1.FontData.SizeInPoints = 9.0!
        Me.Gbox1.HeaderAppearance = Appearance1
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Gbox1.Location = New System.Drawing.Point(0, 0)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(735, 471)
        Me.Gbox1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(9, 5)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "* Required"
        '
        'RTBoxSql
        '
        Me.RTBoxSql.Location = New System.Drawing.Point(19, 380)
        Me.RTBoxSql.Margin = New System.Windows.Forms.Padding(4)
        Me.RTBoxSql.Name = "RTBoxSql"
        Me.RTBoxSql.Size = New System.Drawing.Size(72, 10)
        Me.RTBoxSql.TabIndex = 15
        Me.RTBoxSql.Text = ""
        Me.RTBoxSql.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(111, 76)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 14)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(717, 46)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Perhatian "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PgrBar
        '
        Me.PgrBar.ForeColor = System.Drawing.Color.BlueViolet
        Me.PgrBar.Location = New System.Drawing.Point(0, 0)
        Me.PgrBar.Margin = New System.Windows.Forms.Padding(4)
        Me.PgrBar.Name = "PgrBar"
        Me.PgrBar.Size = New System.Drawing.Size(55, 10)
        Me.PgrBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PgrBar.TabIndex = 11
        Me.PgrBar.Visible = False
        '
        'CboPeriode
        '
        Me.CboPeriode.AlwaysInEditMode = True
        Appearance2.BackColor = System.Drawing.Color.Honeydew
        Me.CboPeriode.Appearance = Appearance2
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Appearance3.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CboPeriode.DisplayLayout.Appearance = Appearance3
        Me.CboPeriode.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboPeriode.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.CboPeriode.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboPeriode.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.CboPeriode.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboPeriode.DisplayLayout.GroupByBox.PromptAppearance = Appearance6
        Me.CboPeriode.DisplayLayout.MaxColScrollRegions = 1
        Me.CboPeriode.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CboPeriode.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Highlight
        Appearance8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CboPeriode.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.CboPeriode.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboPeriode.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.CboPeriode.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CboPeriode.DisplayLayout.Override.CellAppearance = Appearance10
        Me.CboPeriode.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CboPeriode.DisplayLayout.Override.CellPadding = 0
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.CboPeriode.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance12.TextHAlignAsString = "Left"
        Me.CboPeriode.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.CboPeriode.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CboPeriode.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.CboPeriode.DisplayLayout.Override.RowAppearance = Appearance14
        Me.CboPeriode.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CboPeriode.DisplayLayout.Override.TemplateAddRowAppearance = Appearance16
        Me.CboPeriode.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CboPeriode.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CboPeriode.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CboPeriode.Location = New System.Drawing.Point(178, 106)
        Me.CboPeriode.Margin = New System.Windows.Forms.Padding(4)
        Me.CboPeriode.Name = "CboPeriode"
        Me.CboPeriode.Size = New System.Drawing.Size(398, 24)
        Me.CboPeriode.TabIndex = 6
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.FlatAppearance.BorderSize = 0
        Me.BtnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.BlueViolet
        Me.BtnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MediumPurple
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.RoyalBlue
        Me.BtnExit.Location = New System.Drawing.Point(353, 140)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(110, 29)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "&Cancel"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label1.Location = New System.Drawing.Point(8, 110)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Periode"
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.Transparent
        Me.BtnOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOk.FlatAppearance.BorderSize = 0
        Me.BtnOk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.BlueViolet
        Me.BtnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MediumPurple
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.RoyalBlue
        Me.BtnOk.Location = New System.Drawing.Point(232, 140)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(112, 29)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "&Execute"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(8, 76)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Information"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 32000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 1000
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Information"
        '
        'Btnbrowse
        '
        Me.Btnbrowse.Location = New System.Drawing.Point(8, 172)
        Me.Btnbrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnbrowse.Name = "Btnbrowse"
        Me.Btnbrowse.Size = New System.Drawing.Size(76, 26)
        Me.Btnbrowse.TabIndex = 19
        Me.Btnbrowse.Text = "Browse"
        Me.Btnbrowse.UseVisualStyleBackColor = True
        '
        'TBoxLokasi
        '
        Me.TBoxLokasi.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxLokasi.Location = New System.Drawing.Point(8, 204)
        Me.TBoxLokasi.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxLokasi.Name = "TBoxLokasi"
        Me.TBoxLokasi.Size = New System.Drawing.Size(719, 22)
        Me.TBoxLokasi.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(8, 146)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 14)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Folder Tujuan Backup  :"
        '
        'FrmClosing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(735, 471)
        Me.ControlBox = False
        Me.Controls.Add(Me.Gbox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmClosing"
        Me.Text = "Closing Bulanan"
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.CboPeriode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
