Partial Class FrmLokasi
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BNew")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BSave")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BDel")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BPrint")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BClose")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BNew")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BSave")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BDel")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BPrint")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BClose")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Lokasi", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("chr02")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ChrField1")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ChrField2")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("chr04")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kategori")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TBarM = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmCompanyLokasi_Fill_Panel = New System.Windows.Forms.Panel()
        Me.GrdLokasi = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DSLokasi = New System.Data.DataSet()
        Me.DTLokasi = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CBoxPKat = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnUNew = New System.Windows.Forms.Button()
        Me.TBoxRem = New System.Windows.Forms.TextBox()
        Me.TBoxNama = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBoxKode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabCtrl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LBoxMesin = New System.Windows.Forms.ListBox()
        Me.TBoxMEsin = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnTNew = New System.Windows.Forms.Button()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LBoxOperator = New System.Windows.Forms.ListBox()
        Me.TBoxOperator = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtnKNew = New System.Windows.Forms.Button()
        CType(Me.TBarM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCompanyLokasi_Fill_Panel.SuspendLayout()
        CType(Me.GrdLokasi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSLokasi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTLokasi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCtrl.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TBarM
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.TBarM.Appearance = Appearance1
        Me.TBarM.DesignerFlags = 1
        Me.TBarM.DockWithinContainer = Me
        Me.TBarM.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarM.ImageSizeLarge = New System.Drawing.Size(32, 32)
        Me.TBarM.LockToolbars = True
        Me.TBarM.MdiMergeable = False
        Me.TBarM.ShowFullMenusDelay = 500
        Me.TBarM.ShowQuickCustomizeButton = False
        Me.TBarM.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "Toolbar"
        Me.TBarM.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = Global.WELTEVIK.My.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesLarge.Appearance = Appearance2
        ButtonTool6.SharedPropsInternal.Caption = "New"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool6.SharedPropsInternal.ToolTipText = "New"
        Appearance3.Image = Global.WELTEVIK.My.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesLarge.Appearance = Appearance3
        ButtonTool7.SharedPropsInternal.Caption = "Save"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool7.SharedPropsInternal.ToolTipText = "Save"
        Appearance4.Image = Global.WELTEVIK.My.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesLarge.Appearance = Appearance4
        ButtonTool8.SharedPropsInternal.Caption = "Del"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool8.SharedPropsInternal.ToolTipText = "Del"
        Appearance5.Image = Global.WELTEVIK.My.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesLarge.Appearance = Appearance5
        ButtonTool9.SharedPropsInternal.Caption = "Print"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool9.SharedPropsInternal.ToolTipText = "Print"
        Appearance6.Image = Global.WELTEVIK.My.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesLarge.Appearance = Appearance6
        ButtonTool10.SharedPropsInternal.Caption = "Close"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        ButtonTool10.SharedPropsInternal.ToolTipText = "Close"
        Me.TBarM.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarM.UseLargeImagesOnToolbar = True
        '
        'FrmCompanyLokasi_Fill_Panel
        '
        Me.FrmCompanyLokasi_Fill_Panel.Controls.Add(Me.TabCtrl)
        Me.FrmCompanyLokasi_Fill_Panel.Controls.Add(Me.GrdLokasi)
        Me.FrmCompanyLokasi_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmCompanyLokasi_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCompanyLokasi_Fill_Panel.Location = New System.Drawing.Point(0, 39)
        Me.FrmCompanyLokasi_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrmCompanyLokasi_Fill_Panel.Name = "FrmCompanyLokasi_Fill_Panel"
        Me.FrmCompanyLokasi_Fill_Panel.Size = New System.Drawing.Size(1032, 584)
        Me.FrmCompanyLokasi_Fill_Panel.TabIndex = 6
        '
        'GrdLokasi
        '
        Me.GrdLokasi.DataSource = Me.DSLokasi
        Appearance7.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GrdLokasi.DisplayLayout.Appearance = Appearance7
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance8.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance8
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 131
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance9
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 290
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance10.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance10
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 85
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance11
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 150
        Appearance12.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance12
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        Me.GrdLokasi.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GrdLokasi.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.GrdLokasi.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdLokasi.DisplayLayout.GroupByBox.Appearance = Appearance13
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdLokasi.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance14
        Me.GrdLokasi.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance15.BackColor2 = System.Drawing.SystemColors.Control
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdLokasi.DisplayLayout.GroupByBox.PromptAppearance = Appearance15
        Me.GrdLokasi.DisplayLayout.MaxColScrollRegions = 1
        Me.GrdLokasi.DisplayLayout.MaxRowScrollRegions = 1
        Appearance16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrdLokasi.DisplayLayout.Override.ActiveCellAppearance = Appearance16
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdLokasi.DisplayLayout.Override.ActiveRowAppearance = Appearance17
        Me.GrdLokasi.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.GrdLokasi.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Me.GrdLokasi.DisplayLayout.Override.CardAreaAppearance = Appearance18
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GrdLokasi.DisplayLayout.Override.CellAppearance = Appearance19
        Me.GrdLokasi.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.GrdLokasi.DisplayLayout.Override.CellPadding = 0
        Appearance20.FontData.BoldAsString = "True"
        Me.GrdLokasi.DisplayLayout.Override.EditCellAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdLokasi.DisplayLayout.Override.GroupByRowAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.RoyalBlue
        Appearance22.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance22.TextHAlignAsString = "Left"
        Me.GrdLokasi.DisplayLayout.Override.HeaderAppearance = Appearance22
        Me.GrdLokasi.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GrdLokasi.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Me.GrdLokasi.DisplayLayout.Override.RowAppearance = Appearance23
        Me.GrdLokasi.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrdLokasi.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.GrdLokasi.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GrdLokasi.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GrdLokasi.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdLokasi.Location = New System.Drawing.Point(0, 0)
        Me.GrdLokasi.Margin = New System.Windows.Forms.Padding(4)
        Me.GrdLokasi.Name = "GrdLokasi"
        Me.GrdLokasi.Size = New System.Drawing.Size(1032, 584)
        Me.GrdLokasi.TabIndex = 1
        '
        'DSLokasi
        '
        Me.DSLokasi.DataSetName = "DSLokasi"
        Me.DSLokasi.Tables.AddRange(New System.Data.DataTable() {Me.DTLokasi})
        '
        'DTLokasi
        '
        Me.DTLokasi.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.DTLokasi.TableName = "Lokasi"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Kode"
        Me.DataColumn1.ColumnName = "chr02"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Nama"
        Me.DataColumn2.ColumnName = "ChrField1"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Remark"
        Me.DataColumn3.ColumnName = "ChrField2"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Perubahan Terakhir"
        Me.DataColumn4.ColumnName = "chr04"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Kategori"
        '
        'Gbox1
        '
        Appearance25.BackColor = System.Drawing.Color.AliceBlue
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.Gbox1.Appearance = Appearance25
        Me.Gbox1.Controls.Add(Me.CBoxPKat)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.BtnUNew)
        Me.Gbox1.Controls.Add(Me.TBoxRem)
        Me.Gbox1.Controls.Add(Me.TBoxNama)
        Me.Gbox1.Controls.Add(Me.Label10)
        Me.Gbox1.Controls.Add(Me.Label8)
        Me.Gbox1.Controls.Add(Me.TBoxKode)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Top
        Appearance26.FontData.SizeInPoints = 9.75!
        Me.Gbox1.HeaderAppearance = Appearance26
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.Gbox1.Location = New System.Drawing.Point(3, 4)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(1022, 171)
        Me.Gbox1.TabIndex = 0
        '
        'CBoxPKat
        '
        Me.CBoxPKat.FormattingEnabled = True
        Me.CBoxPKat.Items.AddRange(New Object() {"", "PABRIK", "KANTOR", "EKSPEDISI"})
        Me.CBoxPKat.Location = New System.Drawing.Point(154, 101)
        Me.CBoxPKat.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoxPKat.Name = "CBoxPKat"
        Me.CBoxPKat.Size = New System.Drawing.Size(155, 23)
        Me.CBoxPKat.TabIndex = 42
        Me.CBoxPKat.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(26, 101)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 17)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Kategori"
        '
        'BtnUNew
        '
        Me.BtnUNew.Enabled = False
        Me.BtnUNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnUNew.Location = New System.Drawing.Point(28, 128)
        Me.BtnUNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnUNew.Name = "BtnUNew"
        Me.BtnUNew.Size = New System.Drawing.Size(140, 32)
        Me.BtnUNew.TabIndex = 7
        Me.BtnUNew.Text = "New"
        Me.BtnUNew.UseVisualStyleBackColor = True
        '
        'TBoxRem
        '
        Me.TBoxRem.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxRem.Location = New System.Drawing.Point(154, 73)
        Me.TBoxRem.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxRem.Name = "TBoxRem"
        Me.TBoxRem.Size = New System.Drawing.Size(300, 23)
        Me.TBoxRem.TabIndex = 3
        '
        'TBoxNama
        '
        Me.TBoxNama.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNama.Location = New System.Drawing.Point(154, 45)
        Me.TBoxNama.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNama.Name = "TBoxNama"
        Me.TBoxNama.Size = New System.Drawing.Size(300, 23)
        Me.TBoxNama.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(26, 73)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 17)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Remark"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label8.Location = New System.Drawing.Point(26, 45)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 17)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Nama"
        '
        'TBoxKode
        '
        Me.TBoxKode.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxKode.Location = New System.Drawing.Point(154, 16)
        Me.TBoxKode.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKode.MaxLength = 20
        Me.TBoxKode.Name = "TBoxKode"
        Me.TBoxKode.Size = New System.Drawing.Size(155, 23)
        Me.TBoxKode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(26, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Kode"
        '
        '_FrmCompanyLokasi_Toolbars_Dock_Area_Left
        '
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 39)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.Name = "_FrmCompanyLokasi_Toolbars_Dock_Area_Left"
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 584)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarM
        '
        '_FrmCompanyLokasi_Toolbars_Dock_Area_Right
        '
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1032, 39)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.Name = "_FrmCompanyLokasi_Toolbars_Dock_Area_Right"
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 584)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarM
        '
        '_FrmCompanyLokasi_Toolbars_Dock_Area_Top
        '
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.Name = "_FrmCompanyLokasi_Toolbars_Dock_Area_Top"
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1032, 39)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarM
        '
        '_FrmCompanyLokasi_Toolbars_Dock_Area_Bottom
        '
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 623)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.Name = "_FrmCompanyLokasi_Toolbars_Dock_Area_Bottom"
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1032, 0)
        Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarM
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TabCtrl
        '
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.SlateBlue
        Me.TabCtrl.ActiveTabAppearance = Appearance27
        Me.TabCtrl.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance28.ForeColor = System.Drawing.Color.DarkKhaki
        Me.TabCtrl.Appearance = Appearance28
        Me.TabCtrl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabCtrl.Location = New System.Drawing.Point(3, 4)
        Me.TabCtrl.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabCtrl.Size = New System.Drawing.Size(1044, 194)
        Me.TabCtrl.TabIndex = 0
        UltraTab1.Key = "P1"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Lokasi"
        UltraTab2.Key = "P3"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "User"
        UltraTab3.Key = "P2"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Perlatan"
        Me.TabCtrl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1042, 169)
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Gbox1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 27)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1028, 177)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1028, 177)
        '
        'UltraGroupBox2
        '
        Appearance29.BackColor = System.Drawing.Color.AliceBlue
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraGroupBox2.Appearance = Appearance29
        Me.UltraGroupBox2.Controls.Add(Me.LBoxMesin)
        Me.UltraGroupBox2.Controls.Add(Me.TBoxMEsin)
        Me.UltraGroupBox2.Controls.Add(Me.Label9)
        Me.UltraGroupBox2.Controls.Add(Me.BtnTNew)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Appearance30.FontData.SizeInPoints = 9.75!
        Me.UltraGroupBox2.HeaderAppearance = Appearance30
        Me.UltraGroupBox2.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(771, 145)
        Me.UltraGroupBox2.TabIndex = 1
        '
        'LBoxMesin
        '
        Me.LBoxMesin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBoxMesin.FormattingEnabled = True
        Me.LBoxMesin.ItemHeight = 15
        Me.LBoxMesin.Location = New System.Drawing.Point(5, 69)
        Me.LBoxMesin.Margin = New System.Windows.Forms.Padding(4)
        Me.LBoxMesin.Name = "LBoxMesin"
        Me.LBoxMesin.Size = New System.Drawing.Size(763, 29)
        Me.LBoxMesin.TabIndex = 10
        '
        'TBoxMEsin
        '
        Me.TBoxMEsin.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxMEsin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxMEsin.Location = New System.Drawing.Point(9, 40)
        Me.TBoxMEsin.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxMEsin.MaxLength = 10
        Me.TBoxMEsin.Name = "TBoxMEsin"
        Me.TBoxMEsin.Size = New System.Drawing.Size(99, 23)
        Me.TBoxMEsin.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(10, 16)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 17)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Perlatan"
        '
        'BtnTNew
        '
        Me.BtnTNew.Enabled = False
        Me.BtnTNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnTNew.Location = New System.Drawing.Point(114, 32)
        Me.BtnTNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnTNew.Name = "BtnTNew"
        Me.BtnTNew.Size = New System.Drawing.Size(140, 32)
        Me.BtnTNew.TabIndex = 9
        Me.BtnTNew.Text = "New"
        Me.BtnTNew.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1028, 177)
        '
        'UltraGroupBox3
        '
        Appearance31.BackColor = System.Drawing.Color.AliceBlue
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraGroupBox3.Appearance = Appearance31
        Me.UltraGroupBox3.Controls.Add(Me.LBoxOperator)
        Me.UltraGroupBox3.Controls.Add(Me.TBoxOperator)
        Me.UltraGroupBox3.Controls.Add(Me.Label11)
        Me.UltraGroupBox3.Controls.Add(Me.BtnKNew)
        Me.UltraGroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Appearance32.FontData.SizeInPoints = 9.75!
        Me.UltraGroupBox3.HeaderAppearance = Appearance32
        Me.UltraGroupBox3.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(771, 156)
        Me.UltraGroupBox3.TabIndex = 1
        '
        'LBoxOperator
        '
        Me.LBoxOperator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBoxOperator.FormattingEnabled = True
        Me.LBoxOperator.ItemHeight = 15
        Me.LBoxOperator.Location = New System.Drawing.Point(5, 80)
        Me.LBoxOperator.Margin = New System.Windows.Forms.Padding(4)
        Me.LBoxOperator.Name = "LBoxOperator"
        Me.LBoxOperator.Size = New System.Drawing.Size(763, 74)
        Me.LBoxOperator.TabIndex = 10
        '
        'TBoxOperator
        '
        Me.TBoxOperator.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxOperator.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxOperator.Location = New System.Drawing.Point(7, 51)
        Me.TBoxOperator.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxOperator.MaxLength = 15
        Me.TBoxOperator.Name = "TBoxOperator"
        Me.TBoxOperator.Size = New System.Drawing.Size(200, 23)
        Me.TBoxOperator.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(9, 27)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 17)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "User"
        '
        'BtnKNew
        '
        Me.BtnKNew.Enabled = False
        Me.BtnKNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnKNew.Location = New System.Drawing.Point(12, 103)
        Me.BtnKNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnKNew.Name = "BtnKNew"
        Me.BtnKNew.Size = New System.Drawing.Size(140, 32)
        Me.BtnKNew.TabIndex = 9
        Me.BtnKNew.Text = "New"
        Me.BtnKNew.UseVisualStyleBackColor = True
        '
        'FrmLokasi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1032, 623)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrmCompanyLokasi_Fill_Panel)
        Me.Controls.Add(Me._FrmCompanyLokasi_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmCompanyLokasi_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmCompanyLokasi_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmCompanyLokasi_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmLokasi"
        Me.Text = "Lokasi"
        CType(Me.TBarM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCompanyLokasi_Fill_Panel.ResumeLayout(False)
        CType(Me.GrdLokasi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSLokasi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTLokasi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCtrl.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
