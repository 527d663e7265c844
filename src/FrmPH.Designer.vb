Partial Class FrmPH
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ToolBar")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add | Save")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Excel")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add | Save")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Excel")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DTPH", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NOPH")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NOSPK")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NOMESIN")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JENS")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QTY2")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HNBR")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("bag")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rej")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Proses")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KDOPT")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NMOPTR")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LOKB")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LOKJ")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BAD")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JMLH")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("COLI")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JMLH2")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UPAH")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JMLH1")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TOTUPH")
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
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GridPH = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DSPH = New System.Data.DataSet()
        Me.DTPH = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CBoOperator = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.CBoMesin = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.TBoxTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TboxJT = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TboxJ2 = New System.Windows.Forms.MaskedTextBox()
        Me.TboxJ1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBoxReject = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CboProses = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TboxJS = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBoJenis = New System.Windows.Forms.ComboBox()
        Me.TBoxColli = New System.Windows.Forms.TextBox()
        Me.CBoLok2 = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBoxBagus = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.TBoxProduct = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxStdu = New System.Windows.Forms.TextBox()
        Me.TBoxNama = New System.Windows.Forms.TextBox()
        Me.CBoLok1 = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TboxSPK = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons1 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBoxKet = New System.Windows.Forms.TextBox()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPO_Fill_Panel.SuspendLayout()
        CType(Me.GridPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.CBoOperator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CBoMesin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBoxTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBoxReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CBoLok2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBoxBagus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CBoLok1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(48, 48)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "ToolBar"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = My.Resources.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedPropsInternal.Caption = "Add | Save"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        ButtonTool6.SharedPropsInternal.ToolTipText = "CTRL+SHIFT+N"
        Appearance3.Image = My.Resources.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedPropsInternal.Caption = "Delete"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F6
        ButtonTool7.SharedPropsInternal.ToolTipText = "CTRL+F6"
        Appearance4.Image = My.Resources.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedPropsInternal.Caption = "Excel"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F7
        ButtonTool8.SharedPropsInternal.ToolTipText = "F7"
        Appearance5.Image = My.Resources.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool9.SharedPropsInternal.Caption = "Print"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F8
        ButtonTool9.SharedPropsInternal.ToolTipText = "CTRL+P"
        Appearance6.Image = My.Resources.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool10.SharedPropsInternal.Caption = "Exit"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F9
        ButtonTool10.SharedPropsInternal.ToolTipText = "CTRL+X"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarMgr.UseLargeImagesOnMenu = True
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmMasuk_Toolbars_Dock_Area_Top
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(736, 27)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 600)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(736, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 27)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 573)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(736, 27)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 573)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Label10)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GridPH)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(0, 27)
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(736, 573)
        Me.FrmPO_Fill_Panel.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(27, 19)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 23)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Input Packing"
        '
        'GridPH
        '
        Me.GridPH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridPH.ContextMenuStrip = Me.CMnProduk
        Me.GridPH.DataSource = Me.DSPH
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance7.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridPH.DisplayLayout.Appearance = Appearance7
        UltraGridBand1.ColHeaderLines = 2
        Appearance8.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance8
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 100
        UltraGridColumn2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance9
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = 105
        Appearance10.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance10
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 83
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance11
        UltraGridColumn4.Header.VisiblePosition = 4
        Appearance12.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance12
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn5.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn5.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn5.MaskInput = "nnnnnnnnni"
        Appearance13.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance13
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn6.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn6.MaskInput = "nnnnnnnnni"
        Appearance14.TextHAlignAsString = "Left"
        UltraGridColumn7.Header.Appearance = Appearance14
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Width = 66
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraGridColumn8.CellAppearance = Appearance15
        Appearance16.TextHAlignAsString = "Left"
        UltraGridColumn8.Header.Appearance = Appearance16
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Width = 70
        UltraGridColumn9.Header.VisiblePosition = 10
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 11
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 12
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 13
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.Header.VisiblePosition = 14
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 57
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 15
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.Header.VisiblePosition = 16
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.Header.VisiblePosition = 17
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.Header.VisiblePosition = 18
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 19
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.Header.VisiblePosition = 20
        UltraGridColumn20.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20})
        Me.GridPH.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridPH.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridPH.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance17.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.GridPH.DisplayLayout.GroupByBox.Appearance = Appearance17
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridPH.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance18
        Me.GridPH.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance19.BackColor2 = System.Drawing.SystemColors.Control
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridPH.DisplayLayout.GroupByBox.PromptAppearance = Appearance19
        Me.GridPH.DisplayLayout.MaxColScrollRegions = 1
        Me.GridPH.DisplayLayout.MaxRowScrollRegions = 1
        Appearance20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridPH.DisplayLayout.Override.ActiveCellAppearance = Appearance20
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridPH.DisplayLayout.Override.ActiveRowAppearance = Appearance21
        Me.GridPH.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridPH.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Me.GridPH.DisplayLayout.Override.CardAreaAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.Color.Honeydew
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Appearance23.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridPH.DisplayLayout.Override.CellAppearance = Appearance23
        Me.GridPH.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GridPH.DisplayLayout.Override.CellPadding = 0
        Appearance24.FontData.BoldAsString = "True"
        Me.GridPH.DisplayLayout.Override.EditCellAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.SystemColors.Control
        Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance25.BorderColor = System.Drawing.SystemColors.Window
        Me.GridPH.DisplayLayout.Override.GroupByRowAppearance = Appearance25
        Appearance26.BackColor = System.Drawing.Color.RoyalBlue
        Appearance26.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance26.TextHAlignAsString = "Center"
        Me.GridPH.DisplayLayout.Override.HeaderAppearance = Appearance26
        Me.GridPH.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Me.GridPH.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.[Default]
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.GridPH.DisplayLayout.Override.RowAppearance = Appearance27
        Me.GridPH.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridPH.DisplayLayout.Override.TemplateAddRowAppearance = Appearance28
        Me.GridPH.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridPH.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridPH.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPH.Location = New System.Drawing.Point(13, 116)
        Me.GridPH.Margin = New System.Windows.Forms.Padding(4)
        Me.GridPH.Name = "GridPH"
        Me.GridPH.Size = New System.Drawing.Size(711, 450)
        Me.GridPH.TabIndex = 3
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)
        '
        'DSPH
        '
        Me.DSPH.DataSetName = "WELTEVIK"
        Me.DSPH.Tables.AddRange(New System.Data.DataTable() {Me.DTPH})
        '
        'DTPH
        '
        ' After the designer's 20: the columns the form's code reads by key.
        Me.DTPH.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn4, Me.DataColumn20,
            New System.Data.DataColumn("fld_procode") With {.DefaultValue = ""}, New System.Data.DataColumn("id") With {.DefaultValue = ""}, New System.Data.DataColumn("kd_brg") With {.DefaultValue = ""}, New System.Data.DataColumn("kd_sat") With {.DefaultValue = ""},
            New System.Data.DataColumn("NoUrut") With {.DefaultValue = "0"}, New System.Data.DataColumn("NoUrutP") With {.DefaultValue = "0"}, New System.Data.DataColumn("jml") With {.DefaultValue = "0"}, New System.Data.DataColumn("ket") With {.DefaultValue = ""},
            New System.Data.DataColumn("NomorUrut") With {.DefaultValue = ""}, New System.Data.DataColumn("Kode_Persediaan") With {.DefaultValue = ""}, New System.Data.DataColumn("Nama_Barang") With {.DefaultValue = ""}, New System.Data.DataColumn("StatLine") With {.DefaultValue = "0"},
            New System.Data.DataColumn("Qty") With {.DefaultValue = "0"}, New System.Data.DataColumn("Berat") With {.DefaultValue = "0"}, New System.Data.DataColumn("Kadar") With {.DefaultValue = "0"}, New System.Data.DataColumn("Beratmm") With {.DefaultValue = "0"},
            New System.Data.DataColumn("Kode") With {.DefaultValue = ""}, New System.Data.DataColumn("Unit") With {.DefaultValue = ""}, New System.Data.DataColumn("Nama") With {.DefaultValue = ""}, New System.Data.DataColumn("Finish") With {.DefaultValue = ""},
            New System.Data.DataColumn("kdpro") With {.DefaultValue = ""}, New System.Data.DataColumn("vtotalkg") With {.DefaultValue = "0"}, New System.Data.DataColumn("qtkg") With {.DefaultValue = "0"}, New System.Data.DataColumn("vhargakg") With {.DefaultValue = "0"},
            New System.Data.DataColumn("kdpro2") With {.DefaultValue = ""}, New System.Data.DataColumn("status") With {.DefaultValue = "0"}, New System.Data.DataColumn("nomor") With {.DefaultValue = ""}, New System.Data.DataColumn("Produksi") With {.DefaultValue = ""},
            New System.Data.DataColumn("Keterangan") With {.DefaultValue = ""}, New System.Data.DataColumn("Seri") With {.DefaultValue = ""}, New System.Data.DataColumn("Satuan Terkecil") With {.DefaultValue = ""}, New System.Data.DataColumn("Fisik") With {.DefaultValue = "0"},
            New System.Data.DataColumn("No") With {.DefaultValue = "0"}, New System.Data.DataColumn("Barang") With {.DefaultValue = ""}, New System.Data.DataColumn("Mesin") With {.DefaultValue = ""}, New System.Data.DataColumn("Colli") With {.DefaultValue = ""},
            New System.Data.DataColumn("Jumlah") With {.DefaultValue = "0"}, New System.Data.DataColumn("Jumlah_b") With {.DefaultValue = "0"}, New System.Data.DataColumn("Reject") With {.DefaultValue = ""}, New System.Data.DataColumn("Satuan") With {.DefaultValue = ""},
            New System.Data.DataColumn("jam1") With {.DefaultValue = ""}, New System.Data.DataColumn("jam2") With {.DefaultValue = ""}, New System.Data.DataColumn("jmltge") With {.DefaultValue = ""}, New System.Data.DataColumn("stoptime") With {.DefaultValue = ""}})
        Me.DTPH.TableName = "DTPH"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Nomer Pak."
        Me.DataColumn1.ColumnName = "NOPH"
        Me.DataColumn1.MaxLength = 20
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Nomer SPK"
        Me.DataColumn2.ColumnName = "NOSPK"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Kode Mesin"
        Me.DataColumn3.ColumnName = "NOMESIN"
        Me.DataColumn3.DefaultValue = ""
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Item"
        Me.DataColumn5.ColumnName = "JENS"
        Me.DataColumn5.DefaultValue = ""
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Jumlah SPK"
        Me.DataColumn6.ColumnName = "QTY2"
        Me.DataColumn6.DataType = GetType(Decimal)
        Me.DataColumn6.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Group Beli"
        Me.DataColumn7.ColumnName = "HNBR"
        Me.DataColumn7.DataType = GetType(Decimal)
        Me.DataColumn7.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "bag"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "rej"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "Proses"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "KDOPT"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "NMOPTR"
        Me.DataColumn12.DataType = GetType(Decimal)
        Me.DataColumn12.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "LOKB"
        Me.DataColumn13.DataType = GetType(Decimal)
        Me.DataColumn13.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "LOKJ"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "BAD"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "JMLH"
        Me.DataColumn16.DataType = GetType(Short)
        Me.DataColumn16.DefaultValue = CType(0, Short)
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "COLI"
        Me.DataColumn17.DataType = GetType(Short)
        Me.DataColumn17.DefaultValue = CType(0, Short)
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "JMLH2"
        Me.DataColumn18.DataType = GetType(Short)
        Me.DataColumn18.DefaultValue = CType(0, Short)
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "UPAH"
        Me.DataColumn19.DataType = GetType(Decimal)
        Me.DataColumn19.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "JMLH1"
        Me.DataColumn4.DataType = GetType(Decimal)
        Me.DataColumn4.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "TOTUPH"
        Me.DataColumn20.DataType = GetType(Decimal)
        Me.DataColumn20.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.AliceBlue
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Gbox1.Appearance = Appearance29
        Me.Gbox1.Controls.Add(Me.CBoOperator)
        Me.Gbox1.Controls.Add(Me.CBoMesin)
        Me.Gbox1.Controls.Add(Me.TBoxTotal)
        Me.Gbox1.Controls.Add(Me.Label18)
        Me.Gbox1.Controls.Add(Me.Label17)
        Me.Gbox1.Controls.Add(Me.TboxJT)
        Me.Gbox1.Controls.Add(Me.Label15)
        Me.Gbox1.Controls.Add(Me.TboxJ2)
        Me.Gbox1.Controls.Add(Me.TboxJ1)
        Me.Gbox1.Controls.Add(Me.Label14)
        Me.Gbox1.Controls.Add(Me.TBoxReject)
        Me.Gbox1.Controls.Add(Me.Label12)
        Me.Gbox1.Controls.Add(Me.CboProses)
        Me.Gbox1.Controls.Add(Me.Label11)
        Me.Gbox1.Controls.Add(Me.Label8)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.TboxJS)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.CBoJenis)
        Me.Gbox1.Controls.Add(Me.TBoxColli)
        Me.Gbox1.Controls.Add(Me.CBoLok2)
        Me.Gbox1.Controls.Add(Me.Label7)
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.TBoxBagus)
        Me.Gbox1.Controls.Add(Me.TBoxProduct)
        Me.Gbox1.Controls.Add(Me.TBoxStdu)
        Me.Gbox1.Controls.Add(Me.TBoxNama)
        Me.Gbox1.Controls.Add(Me.CBoLok1)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.Label16)
        Me.Gbox1.Controls.Add(Me.Label20)
        Me.Gbox1.Controls.Add(Me.TboxSPK)
        Me.Gbox1.Controls.Add(Me.TBoxCons1)
        Me.Gbox1.Controls.Add(Me.Label22)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance30.FontData.SizeInPoints = 11.0!
        Me.Gbox1.HeaderAppearance = Appearance30
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Gbox1.Location = New System.Drawing.Point(13, 16)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(712, 99)
        Me.Gbox1.TabIndex = 1
        '
        'CBoOperator
        '
        Appearance31.BackColor = System.Drawing.Color.Honeydew
        Me.CBoOperator.Appearance = Appearance31
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoOperator.DisplayLayout.Appearance = Appearance32
        Me.CBoOperator.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoOperator.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance33.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance33.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance33.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoOperator.DisplayLayout.GroupByBox.Appearance = Appearance33
        Appearance34.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoOperator.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance34
        Me.CBoOperator.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance35.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance35.BackColor2 = System.Drawing.SystemColors.Control
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoOperator.DisplayLayout.GroupByBox.PromptAppearance = Appearance35
        Me.CBoOperator.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoOperator.DisplayLayout.MaxRowScrollRegions = 1
        Appearance36.BackColor = System.Drawing.SystemColors.Window
        Appearance36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoOperator.DisplayLayout.Override.ActiveCellAppearance = Appearance36
        Appearance37.BackColor = System.Drawing.SystemColors.Highlight
        Appearance37.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoOperator.DisplayLayout.Override.ActiveRowAppearance = Appearance37
        Me.CBoOperator.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoOperator.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance38.BackColor = System.Drawing.SystemColors.Window
        Me.CBoOperator.DisplayLayout.Override.CardAreaAppearance = Appearance38
        Appearance39.BorderColor = System.Drawing.Color.Silver
        Appearance39.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CBoOperator.DisplayLayout.Override.CellAppearance = Appearance39
        Me.CBoOperator.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CBoOperator.DisplayLayout.Override.CellPadding = 0
        Appearance40.BackColor = System.Drawing.SystemColors.Control
        Appearance40.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance40.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoOperator.DisplayLayout.Override.GroupByRowAppearance = Appearance40
        Appearance41.TextHAlignAsString = "Center"
        Me.CBoOperator.DisplayLayout.Override.HeaderAppearance = Appearance41
        Me.CBoOperator.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Me.CBoOperator.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.[Default]
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Appearance42.BorderColor = System.Drawing.Color.Silver
        Me.CBoOperator.DisplayLayout.Override.RowAppearance = Appearance42
        Me.CBoOperator.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance43.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoOperator.DisplayLayout.Override.TemplateAddRowAppearance = Appearance43
        Me.CBoOperator.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoOperator.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoOperator.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoOperator.Location = New System.Drawing.Point(354, 45)
        Me.CBoOperator.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoOperator.Name = "CBoOperator"
        Me.CBoOperator.Size = New System.Drawing.Size(95, 22)
        Me.CBoOperator.TabIndex = 85
        '
        'CBoMesin
        '
        Appearance44.BackColor = System.Drawing.Color.Honeydew
        Me.CBoMesin.Appearance = Appearance44
        Appearance45.BackColor = System.Drawing.SystemColors.Window
        Appearance45.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoMesin.DisplayLayout.Appearance = Appearance45
        Me.CBoMesin.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoMesin.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance46.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance46.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance46.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoMesin.DisplayLayout.GroupByBox.Appearance = Appearance46
        Appearance47.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoMesin.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance47
        Me.CBoMesin.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance48.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance48.BackColor2 = System.Drawing.SystemColors.Control
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoMesin.DisplayLayout.GroupByBox.PromptAppearance = Appearance48
        Me.CBoMesin.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoMesin.DisplayLayout.MaxRowScrollRegions = 1
        Appearance49.BackColor = System.Drawing.SystemColors.Window
        Appearance49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoMesin.DisplayLayout.Override.ActiveCellAppearance = Appearance49
        Appearance50.BackColor = System.Drawing.SystemColors.Highlight
        Appearance50.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoMesin.DisplayLayout.Override.ActiveRowAppearance = Appearance50
        Me.CBoMesin.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoMesin.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance51.BackColor = System.Drawing.SystemColors.Window
        Me.CBoMesin.DisplayLayout.Override.CardAreaAppearance = Appearance51
        Appearance52.BorderColor = System.Drawing.Color.Silver
        Appearance52.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CBoMesin.DisplayLayout.Override.CellAppearance = Appearance52
        Me.CBoMesin.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CBoMesin.DisplayLayout.Override.CellPadding = 0
        Appearance53.BackColor = System.Drawing.SystemColors.Control
        Appearance53.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance53.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoMesin.DisplayLayout.Override.GroupByRowAppearance = Appearance53
        Appearance54.TextHAlignAsString = "Center"
        Me.CBoMesin.DisplayLayout.Override.HeaderAppearance = Appearance54
        Me.CBoMesin.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Me.CBoMesin.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.[Default]
        Appearance55.BackColor = System.Drawing.SystemColors.Window
        Appearance55.BorderColor = System.Drawing.Color.Silver
        Me.CBoMesin.DisplayLayout.Override.RowAppearance = Appearance55
        Me.CBoMesin.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance56.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoMesin.DisplayLayout.Override.TemplateAddRowAppearance = Appearance56
        Me.CBoMesin.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoMesin.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoMesin.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoMesin.Location = New System.Drawing.Point(615, 45)
        Me.CBoMesin.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoMesin.Name = "CBoMesin"
        Me.CBoMesin.Size = New System.Drawing.Size(86, 22)
        Me.CBoMesin.TabIndex = 84
        '
        'TBoxTotal
        '
        Appearance57.BackColor = System.Drawing.Color.Honeydew
        Appearance57.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxTotal.Appearance = Appearance57
        Me.TBoxTotal.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxTotal.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxTotal.Location = New System.Drawing.Point(553, 19)
        Me.TBoxTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxTotal.MaskInput = "nnnnnnnnni"
        Me.TBoxTotal.Name = "TBoxTotal"
        Me.TBoxTotal.Size = New System.Drawing.Size(37, 22)
        Me.TBoxTotal.TabIndex = 83
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label18.Location = New System.Drawing.Point(499, 22)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 14)
        Me.Label18.TabIndex = 82
        Me.Label18.Tag = "1"
        Me.Label18.Text = "Grp Beli"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label17.Location = New System.Drawing.Point(685, -61)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 14)
        Me.Label17.TabIndex = 81
        Me.Label17.Tag = "1"
        Me.Label17.Text = "Pg_Jam"
        '
        'TboxJT
        '
        Me.TboxJT.BackColor = System.Drawing.Color.Honeydew
        Me.TboxJT.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TboxJT.ForeColor = System.Drawing.Color.DarkGreen
        Me.TboxJT.Location = New System.Drawing.Point(61, 17)
        Me.TboxJT.Margin = New System.Windows.Forms.Padding(4)
        Me.TboxJT.Mask = "##:##"
        Me.TboxJT.Name = "TboxJT"
        Me.TboxJT.Size = New System.Drawing.Size(32, 22)
        Me.TboxJT.TabIndex = 78
        Me.TboxJT.Tag = "1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label15.Location = New System.Drawing.Point(13, 20)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 14)
        Me.Label15.TabIndex = 75
        Me.Label15.Tag = "1"
        Me.Label15.Text = "Pg_Asy"
        '
        'TboxJ2
        '
        Me.TboxJ2.BackColor = System.Drawing.Color.Honeydew
        Me.TboxJ2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TboxJ2.ForeColor = System.Drawing.Color.DarkGreen
        Me.TboxJ2.Location = New System.Drawing.Point(252, -9)
        Me.TboxJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.TboxJ2.Mask = "##:##"
        Me.TboxJ2.Name = "TboxJ2"
        Me.TboxJ2.Size = New System.Drawing.Size(32, 22)
        Me.TboxJ2.TabIndex = 69
        Me.TboxJ2.Tag = "1"
        '
        'TboxJ1
        '
        Me.TboxJ1.BackColor = System.Drawing.Color.Honeydew
        Me.TboxJ1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TboxJ1.ForeColor = System.Drawing.Color.DarkGreen
        Me.TboxJ1.Location = New System.Drawing.Point(199, 17)
        Me.TboxJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.TboxJ1.Mask = "##:##"
        Me.TboxJ1.Name = "TboxJ1"
        Me.TboxJ1.Size = New System.Drawing.Size(32, 22)
        Me.TboxJ1.TabIndex = 65
        Me.TboxJ1.Tag = "1"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label14.Location = New System.Drawing.Point(111, -64)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 14)
        Me.Label14.TabIndex = 57
        Me.Label14.Tag = "1"
        Me.Label14.Text = "REJECT"
        '
        'TBoxReject
        '
        Appearance58.BackColor = System.Drawing.Color.Honeydew
        Appearance58.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxReject.Appearance = Appearance58
        Me.TBoxReject.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxReject.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxReject.Location = New System.Drawing.Point(479, 85)
        Me.TBoxReject.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxReject.MaskInput = "nnnnnnnnni"
        Me.TBoxReject.Name = "TBoxReject"
        Me.TBoxReject.Size = New System.Drawing.Size(48, 22)
        Me.TBoxReject.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(439, 88)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 14)
        Me.Label12.TabIndex = 55
        Me.Label12.Tag = "1"
        Me.Label12.Text = "Reject"
        '
        'CboProses
        '
        Me.CboProses.BackColor = System.Drawing.Color.Honeydew
        Me.CboProses.FormattingEnabled = True
        Me.CboProses.Items.AddRange(New Object() {"Maintain", "Print", "Terima", "Pigmen", "Pick-Up", "Stamping", "Finishing", "Setting-Desain", "Populasi", "Repair", "Dimensi"})
        Me.CboProses.Location = New System.Drawing.Point(381, 65)
        Me.CboProses.Margin = New System.Windows.Forms.Padding(4)
        Me.CboProses.Name = "CboProses"
        Me.CboProses.Size = New System.Drawing.Size(170, 22)
        Me.CboProses.TabIndex = 14
        Me.CboProses.Text = "Maintain"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(303, 68)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 14)
        Me.Label11.TabIndex = 50
        Me.Label11.Tag = "1"
        Me.Label11.Text = "Proses"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label8.Location = New System.Drawing.Point(100, 66)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 14)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "SPEK. 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label4.Location = New System.Drawing.Point(100, 20)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 14)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "JAM SLH"
        '
        'TboxJS
        '
        Me.TboxJS.BackColor = System.Drawing.Color.Honeydew
        Me.TboxJS.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TboxJS.ForeColor = System.Drawing.Color.DarkGreen
        Me.TboxJS.Location = New System.Drawing.Point(157, 17)
        Me.TboxJS.Margin = New System.Windows.Forms.Padding(4)
        Me.TboxJS.Mask = "##:##"
        Me.TboxJS.Name = "TboxJS"
        Me.TboxJS.Size = New System.Drawing.Size(32, 22)
        Me.TboxJS.TabIndex = 46
        Me.TboxJS.Tag = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label2.Location = New System.Drawing.Point(354, 22)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 14)
        Me.Label2.TabIndex = 45
        Me.Label2.Tag = "1"
        Me.Label2.Text = "Jns Lbr."
        '
        'CBoJenis
        '
        Me.CBoJenis.BackColor = System.Drawing.Color.Honeydew
        Me.CBoJenis.FormattingEnabled = True
        Me.CBoJenis.Items.AddRange(New Object() {"Jam Dtng", "Istirahat", "Tidak Ada Bendel"})
        Me.CBoJenis.Location = New System.Drawing.Point(412, 19)
        Me.CBoJenis.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoJenis.Name = "CBoJenis"
        Me.CBoJenis.Size = New System.Drawing.Size(86, 22)
        Me.CBoJenis.TabIndex = 7
        Me.CBoJenis.Text = "Jam Dtng"
        '
        'TBoxColli
        '
        Me.TBoxColli.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBoxColli.Enabled = False
        Me.TBoxColli.Location = New System.Drawing.Point(61, 71)
        Me.TBoxColli.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxColli.Name = "TBoxColli"
        Me.TBoxColli.Size = New System.Drawing.Size(32, 22)
        Me.TBoxColli.TabIndex = 9
        Me.TBoxColli.Tag = "1"
        '
        'CBoLok2
        '
        Appearance59.BackColor = System.Drawing.Color.Honeydew
        Me.CBoLok2.Appearance = Appearance59
        Appearance60.BackColor = System.Drawing.SystemColors.Window
        Appearance60.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoLok2.DisplayLayout.Appearance = Appearance60
        Me.CBoLok2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoLok2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance61.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance61.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance61.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoLok2.DisplayLayout.GroupByBox.Appearance = Appearance61
        Appearance62.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoLok2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance62
        Me.CBoLok2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance63.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance63.BackColor2 = System.Drawing.SystemColors.Control
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance63.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoLok2.DisplayLayout.GroupByBox.PromptAppearance = Appearance63
        Me.CBoLok2.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoLok2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance64.BackColor = System.Drawing.SystemColors.Window
        Appearance64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoLok2.DisplayLayout.Override.ActiveCellAppearance = Appearance64
        Appearance65.BackColor = System.Drawing.SystemColors.Highlight
        Appearance65.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoLok2.DisplayLayout.Override.ActiveRowAppearance = Appearance65
        Me.CBoLok2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoLok2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance66.BackColor = System.Drawing.SystemColors.Window
        Me.CBoLok2.DisplayLayout.Override.CardAreaAppearance = Appearance66
        Appearance67.BorderColor = System.Drawing.Color.Silver
        Appearance67.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CBoLok2.DisplayLayout.Override.CellAppearance = Appearance67
        Me.CBoLok2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CBoLok2.DisplayLayout.Override.CellPadding = 0
        Appearance68.BackColor = System.Drawing.SystemColors.Control
        Appearance68.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance68.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoLok2.DisplayLayout.Override.GroupByRowAppearance = Appearance68
        Appearance69.TextHAlignAsString = "Center"
        Me.CBoLok2.DisplayLayout.Override.HeaderAppearance = Appearance69
        Me.CBoLok2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Me.CBoLok2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.[Default]
        Appearance70.BackColor = System.Drawing.SystemColors.Window
        Appearance70.BorderColor = System.Drawing.Color.Silver
        Me.CBoLok2.DisplayLayout.Override.RowAppearance = Appearance70
        Me.CBoLok2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance71.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoLok2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance71
        Me.CBoLok2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoLok2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoLok2.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoLok2.Location = New System.Drawing.Point(615, 19)
        Me.CBoLok2.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoLok2.Name = "CBoLok2"
        Me.CBoLok2.Size = New System.Drawing.Size(86, 22)
        Me.CBoLok2.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label7.Location = New System.Drawing.Point(527, -23)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 14)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "LOK. JLMH"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label5.Location = New System.Drawing.Point(13, 75)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Tag = "1"
        Me.Label5.Text = "COLI.SLH"
        '
        'TBoxBagus
        '
        Appearance72.BackColor = System.Drawing.Color.Honeydew
        Appearance72.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxBagus.Appearance = Appearance72
        Me.TBoxBagus.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxBagus.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxBagus.Location = New System.Drawing.Point(381, 85)
        Me.TBoxBagus.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxBagus.MaskInput = "nnnnnnnnni"
        Me.TBoxBagus.Name = "TBoxBagus"
        Me.TBoxBagus.Size = New System.Drawing.Size(55, 22)
        Me.TBoxBagus.TabIndex = 19
        '
        'TBoxProduct
        '
        Me.TBoxProduct.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBoxProduct.Enabled = False
        Me.TBoxProduct.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxProduct.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxProduct.Location = New System.Drawing.Point(352, 85)
        Me.TBoxProduct.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxProduct.Name = "TBoxProduct"
        Me.TBoxProduct.Size = New System.Drawing.Size(27, 22)
        Me.TBoxProduct.TabIndex = 42
        Me.TBoxProduct.Tag = "1"
        '
        'TBoxStdu
        '
        Me.TBoxStdu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxStdu.Enabled = False
        Me.TBoxStdu.Location = New System.Drawing.Point(254, 85)
        Me.TBoxStdu.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxStdu.Name = "TBoxStdu"
        Me.TBoxStdu.Size = New System.Drawing.Size(96, 22)
        Me.TBoxStdu.TabIndex = 41
        Me.TBoxStdu.Tag = "1"
        '
        'TBoxNama
        '
        Me.TBoxNama.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBoxNama.Enabled = False
        Me.TBoxNama.Location = New System.Drawing.Point(125, 85)
        Me.TBoxNama.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNama.Name = "TBoxNama"
        Me.TBoxNama.Size = New System.Drawing.Size(123, 22)
        Me.TBoxNama.TabIndex = 16
        Me.TBoxNama.Tag = "1"
        '
        'CBoLok1
        '
        Appearance73.BackColor = System.Drawing.Color.Honeydew
        Me.CBoLok1.Appearance = Appearance73
        Appearance74.BackColor = System.Drawing.SystemColors.Window
        Appearance74.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoLok1.DisplayLayout.Appearance = Appearance74
        Me.CBoLok1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoLok1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance75.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance75.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance75.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoLok1.DisplayLayout.GroupByBox.Appearance = Appearance75
        Appearance76.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoLok1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance76
        Me.CBoLok1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance77.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance77.BackColor2 = System.Drawing.SystemColors.Control
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance77.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoLok1.DisplayLayout.GroupByBox.PromptAppearance = Appearance77
        Me.CBoLok1.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoLok1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance78.BackColor = System.Drawing.SystemColors.Window
        Appearance78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoLok1.DisplayLayout.Override.ActiveCellAppearance = Appearance78
        Appearance79.BackColor = System.Drawing.SystemColors.Highlight
        Appearance79.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoLok1.DisplayLayout.Override.ActiveRowAppearance = Appearance79
        Me.CBoLok1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoLok1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance80.BackColor = System.Drawing.SystemColors.Window
        Me.CBoLok1.DisplayLayout.Override.CardAreaAppearance = Appearance80
        Appearance81.BorderColor = System.Drawing.Color.Silver
        Appearance81.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CBoLok1.DisplayLayout.Override.CellAppearance = Appearance81
        Me.CBoLok1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CBoLok1.DisplayLayout.Override.CellPadding = 0
        Appearance82.BackColor = System.Drawing.SystemColors.Control
        Appearance82.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance82.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance82.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoLok1.DisplayLayout.Override.GroupByRowAppearance = Appearance82
        Appearance83.TextHAlignAsString = "Center"
        Me.CBoLok1.DisplayLayout.Override.HeaderAppearance = Appearance83
        Me.CBoLok1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Me.CBoLok1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.[Default]
        Appearance84.BackColor = System.Drawing.SystemColors.Window
        Appearance84.BorderColor = System.Drawing.Color.Silver
        Me.CBoLok1.DisplayLayout.Override.RowAppearance = Appearance84
        Me.CBoLok1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance85.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoLok1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance85
        Me.CBoLok1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoLok1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoLok1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoLok1.Location = New System.Drawing.Point(615, -6)
        Me.CBoLok1.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoLok1.Name = "CBoLok1"
        Me.CBoLok1.Size = New System.Drawing.Size(86, 22)
        Me.CBoLok1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(527, 24)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 14)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Lokasi Jatuh"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label16.Location = New System.Drawing.Point(343, 88)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 14)
        Me.Label16.TabIndex = 19
        Me.Label16.Tag = "1"
        Me.Label16.Text = "Bagus"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label20.Location = New System.Drawing.Point(484, -23)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 14)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Loc Rak II"
        '
        'TboxSPK
        '
        Me.TboxSPK.BackColor = System.Drawing.Color.Honeydew
        Me.TboxSPK.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TboxSPK.ForeColor = System.Drawing.Color.DarkGreen
        Me.TboxSPK.Location = New System.Drawing.Point(267, 65)
        Me.TboxSPK.Margin = New System.Windows.Forms.Padding(4)
        Me.TboxSPK.Mask = "99-99-99-99-99"
        Me.TboxSPK.Name = "TboxSPK"
        Me.TboxSPK.Size = New System.Drawing.Size(31, 22)
        Me.TboxSPK.TabIndex = 45
        Me.TboxSPK.Tag = "1"
        '
        'TBoxCons1
        '
        Me.TBoxCons1.Enabled = False
        Me.TBoxCons1.Location = New System.Drawing.Point(203, 65)
        Me.TBoxCons1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxCons1.Name = "TBoxCons1"
        Me.TBoxCons1.Size = New System.Drawing.Size(62, 22)
        Me.TBoxCons1.TabIndex = 44
        Me.TBoxCons1.Tag = "1"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label22.Location = New System.Drawing.Point(13, 88)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 14)
        Me.Label22.TabIndex = 42
        Me.Label22.Tag = "1"
        Me.Label22.Text = "Nama"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(604, 7)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 14)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "MESIN"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(337, -61)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 14)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "KET"
        '
        'TBoxKet
        '
        Me.TBoxKet.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKet.Location = New System.Drawing.Point(381, -64)
        Me.TBoxKet.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKet.Multiline = True
        Me.TBoxKet.Name = "TBoxKet"
        Me.TBoxKet.Size = New System.Drawing.Size(162, 55)
        Me.TBoxKet.TabIndex = 13
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd-MMM-yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(279, -6)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(138, 22)
        Me.DtpTgl.TabIndex = 6
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(47, -7)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNo.Mask = "99-99-99-99-99"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(167, 22)
        Me.TBoxNo.TabIndex = 1
        Me.TBoxNo.Tag = "1"
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(150, 65)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(54, 22)
        Me.TBoxCons.TabIndex = 44
        Me.TBoxCons.Tag = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(13, -2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 14)
        Me.Label1.TabIndex = 25
        Me.Label1.Tag = "1"
        Me.Label1.Text = "PH."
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
        Me.TTips.ToolTipTitle = "Inventory System"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmPH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 600)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmPH"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Form Laporan PH"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPO_Fill_Panel.ResumeLayout(False)
        Me.FrmPO_Fill_Panel.PerformLayout()
        CType(Me.GridPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.CBoOperator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CBoMesin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBoxTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBoxReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CBoLok2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBoxBagus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CBoLok1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
