Partial Class FrmProdukSet
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ToolBar_Front")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Baru")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tambah/Update")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hapus")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Report")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Keluar")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Baru")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tambah/Update")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hapus")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Report")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Keluar")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Kode_Item", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode_Item_Set")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Item")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Harga")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Satuan")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id_Jenis")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Mata_Uang")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Urutan")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Item", -1)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Effe")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Item")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Keterangan")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode_Item_Set")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Kode_Item_Set", 0)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Item")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Harga")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Satuan")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode_Item_Set")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmSales_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmSales_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmSales_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmSales_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.FrmProdukSet_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.GrdItem = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DSProduk = New System.Data.DataSet
        Me.DtSet = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DtSetDet = New System.Data.DataTable
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DtProduk = New System.Data.DataTable
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.GrdProduk = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmProdukSet_Fill_Panel.ClientArea.SuspendLayout()
        Me.FrmProdukSet_Fill_Panel.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.GrdItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtSetDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(32, 32)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "ToolBar_Front"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = My.Resources.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedPropsInternal.Caption = "Baru"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool6.SharedPropsInternal.ToolTipText = "Kode Golongan"
        Appearance3.Image = My.Resources.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedPropsInternal.Caption = "Tambah/Update"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        ButtonTool7.SharedPropsInternal.ToolTipText = "Kode Golongan"
        Appearance4.Image = My.Resources.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedPropsInternal.Caption = "Hapus"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool8.SharedPropsInternal.ToolTipText = "Kode Rekening"
        Appearance5.Image = My.Resources.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool9.SharedPropsInternal.Caption = "Report"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool9.SharedPropsInternal.ToolTipText = "Kode Golongan"
        Appearance6.Image = My.Resources.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool10.SharedPropsInternal.Caption = "Keluar"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F2
        ButtonTool10.SharedPropsInternal.ToolTipText = "Kode Golongan"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmSales_Toolbars_Dock_Area_Top
        '
        Me._FrmSales_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmSales_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmSales_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmSales_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSales_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmSales_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmSales_Toolbars_Dock_Area_Top.Name = "_FrmSales_Toolbars_Dock_Area_Top"
        Me._FrmSales_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(767, 36)
        Me._FrmSales_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSales_Toolbars_Dock_Area_Bottom
        '
        Me._FrmSales_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmSales_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmSales_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmSales_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSales_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 466)
        Me._FrmSales_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmSales_Toolbars_Dock_Area_Bottom.Name = "_FrmSales_Toolbars_Dock_Area_Bottom"
        Me._FrmSales_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(767, 0)
        Me._FrmSales_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSales_Toolbars_Dock_Area_Left
        '
        Me._FrmSales_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmSales_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmSales_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmSales_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSales_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 36)
        Me._FrmSales_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmSales_Toolbars_Dock_Area_Left.Name = "_FrmSales_Toolbars_Dock_Area_Left"
        Me._FrmSales_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 430)
        Me._FrmSales_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSales_Toolbars_Dock_Area_Right
        '
        Me._FrmSales_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmSales_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmSales_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmSales_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSales_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(767, 36)
        Me._FrmSales_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmSales_Toolbars_Dock_Area_Right.Name = "_FrmSales_Toolbars_Dock_Area_Right"
        Me._FrmSales_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 430)
        Me._FrmSales_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmProdukSet_Fill_Panel
        '
        '
        'FrmProdukSet_Fill_Panel.ClientArea
        '
        Me.FrmProdukSet_Fill_Panel.ClientArea.Controls.Add(Me.Gbox1)
        Me.FrmProdukSet_Fill_Panel.ClientArea.Controls.Add(Me.GrdProduk)
        Me.FrmProdukSet_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmProdukSet_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmProdukSet_Fill_Panel.Location = New System.Drawing.Point(0, 36)
        Me.FrmProdukSet_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrmProdukSet_Fill_Panel.Name = "FrmProdukSet_Fill_Panel"
        Me.FrmProdukSet_Fill_Panel.Size = New System.Drawing.Size(767, 430)
        Me.FrmProdukSet_Fill_Panel.TabIndex = 0
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.Gbox1.Appearance = Appearance7
        Me.Gbox1.Controls.Add(Me.GrdItem)
        Appearance8.FontData.SizeInPoints = 10.0!
        Me.Gbox1.HeaderAppearance = Appearance8
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.[Custom]
        Me.Gbox1.Location = New System.Drawing.Point(8, 8)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(744, 252)
        Me.Gbox1.TabIndex = 1
        '
        'GrdItem
        '
        Me.GrdItem.ContextMenuStrip = Me.CMnProduk
        Me.GrdItem.DataMember = "Kode_Item"
        Me.GrdItem.DataSource = Me.DSProduk
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance9.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GrdItem.DisplayLayout.Appearance = Appearance9
        UltraGridBand1.ColHeaderLines = 2
        Appearance10.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn1.CellAppearance = Appearance10
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 137
        Appearance11.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn2.CellAppearance = Appearance11
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 227
        Appearance12.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn3.CellAppearance = Appearance12
        UltraGridColumn3.Header.VisiblePosition = 9
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn5.Hidden = True
        UltraGridColumn6.Header.VisiblePosition = 3
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.Header.VisiblePosition = 4
        UltraGridColumn7.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7})
        Me.GrdItem.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GrdItem.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdItem.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdItem.DisplayLayout.GroupByBox.Appearance = Appearance13
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdItem.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance14
        Me.GrdItem.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance15.BackColor2 = System.Drawing.SystemColors.Control
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdItem.DisplayLayout.GroupByBox.PromptAppearance = Appearance15
        Me.GrdItem.DisplayLayout.MaxColScrollRegions = 1
        Me.GrdItem.DisplayLayout.MaxRowScrollRegions = 1
        Appearance16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrdItem.DisplayLayout.Override.ActiveCellAppearance = Appearance16
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(236, 170, 195)
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdItem.DisplayLayout.Override.ActiveRowAppearance = Appearance17
        Me.GrdItem.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdItem.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Me.GrdItem.DisplayLayout.Override.CardAreaAppearance = Appearance18
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GrdItem.DisplayLayout.Override.CellAppearance = Appearance19
        Me.GrdItem.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GrdItem.DisplayLayout.Override.CellPadding = 3
        Appearance20.FontData.BoldAsString = "True"
        Me.GrdItem.DisplayLayout.Override.EditCellAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdItem.DisplayLayout.Override.GroupByRowAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.LightBlue
        Appearance22.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.ForeColor = System.Drawing.Color.Yellow
        Appearance22.TextHAlignAsString = "Center"
        Me.GrdItem.DisplayLayout.Override.HeaderAppearance = Appearance22
        Me.GrdItem.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GrdItem.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Me.GrdItem.DisplayLayout.Override.RowAppearance = Appearance23
        Me.GrdItem.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrdItem.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.GrdItem.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GrdItem.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GrdItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdItem.Location = New System.Drawing.Point(3, 22)
        Me.GrdItem.Margin = New System.Windows.Forms.Padding(4)
        Me.GrdItem.Name = "GrdItem"
        Me.GrdItem.Size = New System.Drawing.Size(738, 227)
        Me.GrdItem.TabIndex = 1
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)
        '
        'DSProduk
        '
        Me.DSProduk.DataSetName = "NewDataSet"
        Me.DSProduk.Relations.AddRange(New System.Data.DataRelation() {New System.Data.DataRelation("Kode_Item_Set", "Item", "Kode_Item_Set_Parent", New String() {"Item"}, New String() {"Kode_Item_Set"}, True)})
        Me.DSProduk.Tables.AddRange(New System.Data.DataTable() {Me.DtSet, Me.DtSetDet, Me.DtProduk})
        '
        'DtSet
        '
        Me.DtSet.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn5})
        Me.DtSet.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"Item"}, True)})
        Me.DtSet.TableName = "Item"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Effe"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Aktif?"
        Me.DataColumn2.ColumnName = "Item"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Nama Item"
        Me.DataColumn3.ColumnName = "Nama"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Keterangan"
        '
        'DtSetDet
        '
        Me.DtSetDet.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9})
        Me.DtSetDet.Constraints.AddRange(New System.Data.Constraint() {New System.Data.ForeignKeyConstraint("Kode_Item_Set", "Item", New String() {"Item"}, New String() {"Kode_Item_Set"}, System.Data.AcceptRejectRule.None, System.Data.Rule.Cascade, System.Data.Rule.Cascade)})
        Me.DtSetDet.TableName = "Kode_Item_Set_Parent"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Nama Item"
        Me.DataColumn4.ColumnName = "Kode"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Nama Item"
        Me.DataColumn6.ColumnName = "Item"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Harga"
        Me.DataColumn7.DataType = GetType(Decimal)
        Me.DataColumn7.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Keterangan"
        Me.DataColumn8.ColumnName = "Satuan"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Kode_Item_Set"
        '
        'DtProduk
        '
        Me.DtProduk.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16})
        Me.DtProduk.TableName = "Kode_Item"
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Nama Item"
        Me.DataColumn10.ColumnName = "Kode_Item_Set"
        '
        'DataColumn11
        '
        Me.DataColumn11.Caption = "Nama Item"
        Me.DataColumn11.ColumnName = "Item"
        '
        'DataColumn12
        '
        Me.DataColumn12.Caption = "Harga"
        Me.DataColumn12.ColumnName = "Harga"
        Me.DataColumn12.DataType = GetType(Decimal)
        Me.DataColumn12.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "Keterangan"
        Me.DataColumn13.ColumnName = "Satuan"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "Id_Jenis"
        Me.DataColumn14.DataType = GetType(Short)
        Me.DataColumn14.DefaultValue = CType(0, Short)
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "Mata_Uang"
        Me.DataColumn15.DataType = GetType(Short)
        Me.DataColumn15.DefaultValue = CType(0, Short)
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "Urutan"
        Me.DataColumn16.DataType = GetType(Integer)
        Me.DataColumn16.DefaultValue = 0
        '
        'GrdProduk
        '
        Me.GrdProduk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrdProduk.DataMember = "Item"
        Me.GrdProduk.DataSource = Me.DSProduk
        Appearance25.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GrdProduk.DisplayLayout.Appearance = Appearance25
        UltraGridBand2.ColHeaderLines = 2
        Appearance26.TextHAlignAsString = "Center"
        UltraGridColumn8.Header.Appearance = Appearance26
        UltraGridColumn8.Header.VisiblePosition = 9
        Appearance27.TextHAlignAsString = "Center"
        UltraGridColumn9.Header.Appearance = Appearance27
        UltraGridColumn9.Header.VisiblePosition = 1
        UltraGridColumn9.Width = 251
        Appearance28.TextHAlignAsString = "Center"
        UltraGridColumn10.Header.Appearance = Appearance28
        UltraGridColumn10.Header.VisiblePosition = 2
        UltraGridColumn10.Width = 127
        UltraGridColumn11.Header.VisiblePosition = 3
        UltraGridColumn12.Header.VisiblePosition = 4
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12})
        UltraGridColumn13.Header.VisiblePosition = 0
        UltraGridColumn14.Header.VisiblePosition = 1
        UltraGridColumn14.Width = 44
        UltraGridColumn15.Header.VisiblePosition = 2
        UltraGridColumn15.Width = 61
        UltraGridColumn16.Header.VisiblePosition = 3
        UltraGridColumn17.Header.VisiblePosition = 4
        UltraGridColumn17.Hidden = True
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17})
        Appearance29.BackColor = System.Drawing.Color.LightBlue
        Appearance29.ForeColor = System.Drawing.Color.Yellow
        UltraGridBand3.Override.HeaderAppearance = Appearance29
        Me.GrdProduk.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GrdProduk.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GrdProduk.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdProduk.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance30.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance30.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance30.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdProduk.DisplayLayout.GroupByBox.Appearance = Appearance30
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdProduk.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance31
        Me.GrdProduk.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance32.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance32.BackColor2 = System.Drawing.SystemColors.Control
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance32.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdProduk.DisplayLayout.GroupByBox.PromptAppearance = Appearance32
        Me.GrdProduk.DisplayLayout.MaxColScrollRegions = 1
        Me.GrdProduk.DisplayLayout.MaxRowScrollRegions = 1
        Appearance33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrdProduk.DisplayLayout.Override.ActiveCellAppearance = Appearance33
        Appearance34.BorderColor = System.Drawing.Color.FromArgb(236, 170, 195)
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdProduk.DisplayLayout.Override.ActiveRowAppearance = Appearance34
        Me.GrdProduk.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdProduk.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Me.GrdProduk.DisplayLayout.Override.CardAreaAppearance = Appearance35
        Appearance36.BorderColor = System.Drawing.Color.Silver
        Appearance36.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GrdProduk.DisplayLayout.Override.CellAppearance = Appearance36
        Me.GrdProduk.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GrdProduk.DisplayLayout.Override.CellPadding = 3
        Appearance37.FontData.BoldAsString = "True"
        Me.GrdProduk.DisplayLayout.Override.EditCellAppearance = Appearance37
        Appearance38.BackColor = System.Drawing.SystemColors.Control
        Appearance38.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance38.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdProduk.DisplayLayout.Override.GroupByRowAppearance = Appearance38
        Appearance39.BackColor = System.Drawing.Color.RoyalBlue
        Appearance39.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.ForeColor = System.Drawing.Color.White
        Appearance39.TextHAlignAsString = "Center"
        Me.GrdProduk.DisplayLayout.Override.HeaderAppearance = Appearance39
        Me.GrdProduk.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GrdProduk.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance40.BorderColor = System.Drawing.Color.Silver
        Me.GrdProduk.DisplayLayout.Override.RowAppearance = Appearance40
        Me.GrdProduk.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance41.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrdProduk.DisplayLayout.Override.TemplateAddRowAppearance = Appearance41
        Me.GrdProduk.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GrdProduk.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GrdProduk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdProduk.Location = New System.Drawing.Point(8, 268)
        Me.GrdProduk.Margin = New System.Windows.Forms.Padding(4)
        Me.GrdProduk.Name = "GrdProduk"
        Me.GrdProduk.Size = New System.Drawing.Size(380, 194)
        Me.GrdProduk.TabIndex = 2
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmProdukSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(767, 466)
        Me.Controls.Add(Me.FrmProdukSet_Fill_Panel)
        Me.Controls.Add(Me._FrmSales_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmSales_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmSales_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmSales_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmProdukSet"
        Me.ShowIcon = False
        Me.Text = "Pendaftaran Kode Baru"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmProdukSet_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.FrmProdukSet_Fill_Panel.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        CType(Me.GrdItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtSetDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
