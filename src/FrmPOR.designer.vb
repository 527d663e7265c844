Partial Class FrmPOR
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar(My.Resources.Str23124)
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25118)
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25127)
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25140)
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25151)
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25162)
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25118)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25127)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25140)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25151)
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(My.Resources.Str25162)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand(My.Resources.Str23342, -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str674)
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str25175)
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str25194)
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str40836)
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str25263)
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str46827)
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str10240)
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str193525)
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str193534)
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str193545)
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str25372)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str25381)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str25388)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str204312)
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(My.Resources.Str204321)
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
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me.CEdtBayar = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtPPN = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtGTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtDisc = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtDiscA = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GrdPO = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DSPO = New System.Data.DataSet()
        Me.DTPO = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxSup = New System.Windows.Forms.TextBox()
        Me.TBoxNopo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBoxKet = New System.Windows.Forms.TextBox()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.RBtn3 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPO_Fill_Panel.SuspendLayout()
        CType(Me.CEdtBayar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtPPN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtGTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtDisc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtDiscA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance16.BackColor = System.Drawing.Color.Silver
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.TBarMgr.Appearance = Appearance16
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
        UltraToolbar1.Text = My.Resources.Str23124
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance1.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool7.SharedPropsInternal.Caption = My.Resources.Str25118
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.Ctrl0
        ButtonTool7.SharedPropsInternal.ToolTipText = My.Resources.Str25548
        Appearance2.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool8.SharedPropsInternal.Caption = My.Resources.Str25127
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.Ctrl1
        ButtonTool8.SharedPropsInternal.ToolTipText = My.Resources.Str25573
        Appearance3.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool9.SharedPropsInternal.Caption = My.Resources.Str25140
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.Ctrl2
        ButtonTool9.SharedPropsInternal.ToolTipText = My.Resources.Str25606
        Appearance4.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool11.SharedPropsInternal.Caption = My.Resources.Str25151
        ButtonTool11.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.Ctrl3
        ButtonTool11.SharedPropsInternal.ToolTipText = My.Resources.Str25643
        Appearance5.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool10.SharedPropsInternal.Caption = My.Resources.Str25162
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.Ctrl5
        ButtonTool10.SharedPropsInternal.ToolTipText = My.Resources.Str25678
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool11, ButtonTool10})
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
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(850, 31)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 429)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(850, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 398)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(850, 31)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 398)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtBayar)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtPPN)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtGTotal)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtTotal)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtDisc)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtDiscA)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Label15)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Label14)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Label13)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Label12)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Label11)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Label10)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GrdPO)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(0, 31)
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(850, 398)
        Me.FrmPO_Fill_Panel.TabIndex = 0
        '
        'CEdtBayar
        '
        Appearance17.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtBayar.Appearance = Appearance17
        Me.CEdtBayar.Enabled = False
        Me.CEdtBayar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtBayar.Location = New System.Drawing.Point(622, 359)
        Me.CEdtBayar.Margin = New System.Windows.Forms.Padding(4)
        Me.CEdtBayar.MaskInput = "n"
        Me.CEdtBayar.Name = "CEdtBayar"
        Me.CEdtBayar.Size = New System.Drawing.Size(208, 23)
        Me.CEdtBayar.TabIndex = 7
        '
        'CEdtPPN
        '
        Appearance18.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtPPN.Appearance = Appearance18
        Me.CEdtPPN.Enabled = False
        Me.CEdtPPN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtPPN.Location = New System.Drawing.Point(622, 334)
        Me.CEdtPPN.Margin = New System.Windows.Forms.Padding(4)
        Me.CEdtPPN.MaskInput = "n"
        Me.CEdtPPN.Name = "CEdtPPN"
        Me.CEdtPPN.Size = New System.Drawing.Size(208, 23)
        Me.CEdtPPN.TabIndex = 6
        '
        'CEdtGTotal
        '
        Appearance19.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtGTotal.Appearance = Appearance19
        Me.CEdtGTotal.Enabled = False
        Me.CEdtGTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtGTotal.Location = New System.Drawing.Point(622, 309)
        Me.CEdtGTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.CEdtGTotal.MaskInput = "n"
        Me.CEdtGTotal.Name = "CEdtGTotal"
        Me.CEdtGTotal.Size = New System.Drawing.Size(208, 23)
        Me.CEdtGTotal.TabIndex = 5
        '
        'CEdtTotal
        '
        Appearance24.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtTotal.Appearance = Appearance24
        Me.CEdtTotal.Enabled = False
        Me.CEdtTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtTotal.Location = New System.Drawing.Point(622, 284)
        Me.CEdtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.CEdtTotal.MaskInput = "n"
        Me.CEdtTotal.Name = "CEdtTotal"
        Me.CEdtTotal.Size = New System.Drawing.Size(208, 23)
        Me.CEdtTotal.TabIndex = 4
        '
        'CEdtDisc
        '
        Appearance25.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDisc.Appearance = Appearance25
        Me.CEdtDisc.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDisc.Enabled = False
        Me.CEdtDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtDisc.Location = New System.Drawing.Point(622, 259)
        Me.CEdtDisc.Margin = New System.Windows.Forms.Padding(4)
        Me.CEdtDisc.MaskInput = "-nn.nn %"
        Me.CEdtDisc.Name = "CEdtDisc"
        Me.CEdtDisc.Size = New System.Drawing.Size(208, 23)
        Me.CEdtDisc.TabIndex = 3
        '
        'CEdtDiscA
        '
        Appearance26.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDiscA.Appearance = Appearance26
        Me.CEdtDiscA.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDiscA.Enabled = False
        Me.CEdtDiscA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtDiscA.Location = New System.Drawing.Point(501, 259)
        Me.CEdtDiscA.Margin = New System.Windows.Forms.Padding(4)
        Me.CEdtDiscA.MaskInput = "n"
        Me.CEdtDiscA.Name = "CEdtDiscA"
        Me.CEdtDiscA.Size = New System.Drawing.Size(116, 23)
        Me.CEdtDiscA.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label15.Location = New System.Drawing.Point(16, 363)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 14)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Bayar"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label14.Location = New System.Drawing.Point(16, 338)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 14)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "PPN"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label13.Location = New System.Drawing.Point(16, 313)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 14)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Grand Total"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(16, 288)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 14)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Total "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(501, 238)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 14)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = My.Resources.Str193525
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(16, 263)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 14)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = My.Resources.Str10240
        '
        'GrdPO
        '
        Me.GrdPO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdPO.DataSource = Me.DSPO
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GrdPO.DisplayLayout.Appearance = Appearance21
        UltraGridBand1.ColHeaderLines = 2
        Appearance30.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance30
        UltraGridColumn1.Header.Editor = Nothing
        UltraGridColumn1.Header.VisiblePosition = 2
        UltraGridColumn1.Width = 27
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance31.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance31
        UltraGridColumn2.Header.Editor = Nothing
        UltraGridColumn2.Header.VisiblePosition = 3
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = 149
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance32.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance32
        UltraGridColumn3.Header.Editor = Nothing
        UltraGridColumn3.Header.VisiblePosition = 4
        UltraGridColumn3.Width = 292
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance33.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance33
        UltraGridColumn4.Header.Editor = Nothing
        UltraGridColumn4.Header.VisiblePosition = 5
        UltraGridColumn4.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn4.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn4.MaskInput = My.Resources.Str25961
        UltraGridColumn4.Width = 178
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance34.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance34
        UltraGridColumn5.Header.Editor = Nothing
        UltraGridColumn5.Header.VisiblePosition = 7
        UltraGridColumn5.Width = 80
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance35.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance35
        UltraGridColumn6.Header.Editor = Nothing
        UltraGridColumn6.Header.VisiblePosition = 8
        UltraGridColumn6.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn6.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn6.MaskInput = My.Resources.Str46855
        UltraGridColumn6.Width = 75
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance36.TextHAlignAsString = "Left"
        UltraGridColumn7.Header.Appearance = Appearance36
        UltraGridColumn7.Header.Editor = Nothing
        UltraGridColumn7.Header.VisiblePosition = 10
        UltraGridColumn7.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn7.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn7.MaskInput = My.Resources.Str46855
        UltraGridColumn7.Width = 85
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance37.TextHAlignAsString = "Left"
        UltraGridColumn8.Header.Appearance = Appearance37
        UltraGridColumn8.Header.Editor = Nothing
        UltraGridColumn8.Header.VisiblePosition = 11
        UltraGridColumn8.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn8.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn8.MaskInput = My.Resources.Str193785
        UltraGridColumn8.Width = 87
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance38.TextHAlignAsString = "Left"
        UltraGridColumn9.Header.Appearance = Appearance38
        UltraGridColumn9.Header.Editor = Nothing
        UltraGridColumn9.Header.VisiblePosition = 13
        UltraGridColumn9.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn9.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn9.MaskInput = My.Resources.Str46855
        UltraGridColumn9.Width = 66
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance39.TextHAlignAsString = "Left"
        UltraGridColumn10.Header.Appearance = Appearance39
        UltraGridColumn10.Header.Editor = Nothing
        UltraGridColumn10.Header.VisiblePosition = 14
        UltraGridColumn10.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn10.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn10.MaskInput = My.Resources.Str46855
        UltraGridColumn10.Width = 70
        UltraGridColumn11.Header.Editor = Nothing
        UltraGridColumn11.Header.VisiblePosition = 16
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.Editor = Nothing
        UltraGridColumn12.Header.VisiblePosition = 17
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.Header.Editor = Nothing
        UltraGridColumn13.Header.VisiblePosition = 18
        UltraGridColumn13.Hidden = True
        Appearance40.BackColor = System.Drawing.Color.Honeydew
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance40.BorderColor = System.Drawing.Color.Silver
        UltraGridColumn14.CellAppearance = Appearance40
        UltraGridColumn14.Header.Editor = Nothing
        UltraGridColumn14.Header.VisiblePosition = 19
        UltraGridColumn14.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn14.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn14.MaskInput = My.Resources.Str25961
        UltraGridColumn14.Width = 146
        UltraGridColumn15.Header.Editor = Nothing
        UltraGridColumn15.Header.VisiblePosition = 20
        UltraGridColumn15.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15})
        Me.GrdPO.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GrdPO.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdPO.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance41.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance41.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdPO.DisplayLayout.GroupByBox.Appearance = Appearance41
        Appearance42.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdPO.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance42
        Me.GrdPO.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance43.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance43.BackColor2 = System.Drawing.SystemColors.Control
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdPO.DisplayLayout.GroupByBox.PromptAppearance = Appearance43
        Me.GrdPO.DisplayLayout.MaxColScrollRegions = 1
        Me.GrdPO.DisplayLayout.MaxRowScrollRegions = 1
        Appearance44.BackColor = System.Drawing.SystemColors.Window
        Appearance44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrdPO.DisplayLayout.Override.ActiveCellAppearance = Appearance44
        Appearance45.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance45.FontData.BoldAsString = "False"
        Appearance45.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdPO.DisplayLayout.Override.ActiveRowAppearance = Appearance45
        Me.GrdPO.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdPO.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Me.GrdPO.DisplayLayout.Override.CardAreaAppearance = Appearance46
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Appearance47.BorderColor = System.Drawing.Color.Silver
        Appearance47.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GrdPO.DisplayLayout.Override.CellAppearance = Appearance47
        Me.GrdPO.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GrdPO.DisplayLayout.Override.CellPadding = 0
        Appearance48.BorderColor = System.Drawing.Color.Silver
        Appearance48.FontData.BoldAsString = "False"
        Me.GrdPO.DisplayLayout.Override.EditCellAppearance = Appearance48
        Appearance49.BackColor = System.Drawing.SystemColors.Control
        Appearance49.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdPO.DisplayLayout.Override.GroupByRowAppearance = Appearance49
        Appearance50.BackColor = System.Drawing.Color.RoyalBlue
        Appearance50.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance50.FontData.BoldAsString = "False"
        Appearance50.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance50.TextHAlignAsString = "Left"
        Me.GrdPO.DisplayLayout.Override.HeaderAppearance = Appearance50
        Me.GrdPO.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GrdPO.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance51.BackColor = System.Drawing.SystemColors.Window
        Appearance51.BorderColor = System.Drawing.Color.Silver
        Me.GrdPO.DisplayLayout.Override.RowAppearance = Appearance51
        Me.GrdPO.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance52.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrdPO.DisplayLayout.Override.SelectedRowAppearance = Appearance52
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrdPO.DisplayLayout.Override.TemplateAddRowAppearance = Appearance53
        Me.GrdPO.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GrdPO.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GrdPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdPO.Location = New System.Drawing.Point(3, 98)
        Me.GrdPO.Margin = New System.Windows.Forms.Padding(4)
        Me.GrdPO.Name = "GrdPO"
        Me.GrdPO.Size = New System.Drawing.Size(831, 131)
        Me.GrdPO.TabIndex = 0
        '
        'DSPO
        '
        Me.DSPO.DataSetName = "DSPO"
        Me.DSPO.Tables.AddRange(New System.Data.DataTable() {Me.DTPO})
        '
        'DTPO
        '
        Me.DTPO.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn13, Me.DataColumn6, Me.DataColumn11, Me.DataColumn12, Me.DataColumn14, Me.DataColumn15})
        Me.DTPO.TableName = My.Resources.Str23342
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Nama Barang"
        Me.DataColumn1.ColumnName = My.Resources.Str674
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Nomor Barang"
        Me.DataColumn2.ColumnName = My.Resources.Str25175
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Satuan"
        Me.DataColumn3.ColumnName = My.Resources.Str25194
        Me.DataColumn3.DefaultValue = ""
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Jml Pesanan"
        Me.DataColumn4.ColumnName = My.Resources.Str40836
        Me.DataColumn4.DataType = GetType(Decimal)
        Me.DataColumn4.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = My.Resources.Str25263
        Me.DataColumn5.ColumnName = My.Resources.Str25263
        Me.DataColumn5.DefaultValue = ""
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = My.Resources.Str46827
        Me.DataColumn7.ColumnName = My.Resources.Str46827
        Me.DataColumn7.DataType = GetType(Decimal)
        Me.DataColumn7.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = My.Resources.Str10240
        Me.DataColumn8.ColumnName = My.Resources.Str10240
        Me.DataColumn8.DataType = GetType(Long)
        Me.DataColumn8.DefaultValue = CType(0, Long)
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Jumlah"
        Me.DataColumn9.ColumnName = My.Resources.Str193525
        Me.DataColumn9.DataType = GetType(Decimal)
        Me.DataColumn9.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Urutan"
        Me.DataColumn10.ColumnName = My.Resources.Str193534
        Me.DataColumn10.DataType = GetType(Integer)
        Me.DataColumn10.DefaultValue = 0
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = My.Resources.Str193545
        Me.DataColumn13.DataType = GetType(Long)
        Me.DataColumn13.DefaultValue = CType(0, Long)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = My.Resources.Str25372
        Me.DataColumn6.DataType = GetType(Short)
        Me.DataColumn6.DefaultValue = CType(0, Short)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = My.Resources.Str25381
        Me.DataColumn11.DataType = GetType(Short)
        Me.DataColumn11.DefaultValue = CType(0, Short)
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = My.Resources.Str25388
        Me.DataColumn12.DataType = GetType(Short)
        Me.DataColumn12.DefaultValue = CType(0, Short)
        '
        'DataColumn14
        '
        Me.DataColumn14.Caption = "CBM"
        Me.DataColumn14.ColumnName = My.Resources.Str204312
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = My.Resources.Str204321
        Me.DataColumn15.DataType = GetType(Decimal)
        Me.DataColumn15.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.AliceBlue
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance20
        Me.Gbox1.Controls.Add(Me.TBoxSup)
        Me.Gbox1.Controls.Add(Me.TBoxNopo)
        Me.Gbox1.Controls.Add(Me.TBoxCons1)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.RBtn3)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.RBtn2)
        Me.Gbox1.Controls.Add(Me.RBtn1)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance13.FontData.SizeInPoints = 9.0!
        Me.Gbox1.HeaderAppearance = Appearance13
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.Gbox1.Location = New System.Drawing.Point(3, 3)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(841, 89)
        Me.Gbox1.TabIndex = 1
        Me.Gbox1.Text = "Order Pembelian Barang"
        '
        'TBoxSup
        '
        Me.TBoxSup.BackColor = System.Drawing.SystemColors.Menu
        Me.TBoxSup.Enabled = False
        Me.TBoxSup.Location = New System.Drawing.Point(122, 63)
        Me.TBoxSup.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxSup.Name = "TBoxSup"
        Me.TBoxSup.Size = New System.Drawing.Size(720, 23)
        Me.TBoxSup.TabIndex = 15
        '
        'TBoxNopo
        '
        Me.TBoxNopo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNopo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNopo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNopo.Location = New System.Drawing.Point(522, 38)
        Me.TBoxNopo.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNopo.Mask = "C/AAA/AA/000/00/0000"
        Me.TBoxNopo.Name = "TBoxNopo"
        Me.TBoxNopo.Size = New System.Drawing.Size(320, 23)
        Me.TBoxNopo.TabIndex = 9
        Me.TBoxNopo.Tag = "6217"
        '
        'TBoxCons1
        '
        Me.TBoxCons1.Enabled = False
        Me.TBoxCons1.Location = New System.Drawing.Point(384, 63)
        Me.TBoxCons1.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxCons1.Name = "TBoxCons1"
        Me.TBoxCons1.Size = New System.Drawing.Size(86, 23)
        Me.TBoxCons1.TabIndex = 14
        Me.TBoxCons1.Tag = "6217"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(9, 68)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 14)
        Me.Label3.TabIndex = 13
        Me.Label3.Tag = "6217"
        Me.Label3.Text = "Supplier"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(9, 16)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 14)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Tanggal "
        '
        'TBoxKet
        '
        Me.TBoxKet.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKet.Location = New System.Drawing.Point(122, 15)
        Me.TBoxKet.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKet.Multiline = True
        Me.TBoxKet.Name = "TBoxKet"
        Me.TBoxKet.Size = New System.Drawing.Size(274, 23)
        Me.TBoxKet.TabIndex = 1
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "yyyy/MM/dd"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(82, 15)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(160, 23)
        Me.DtpTgl.TabIndex = 0
        '
        'RBtn3
        '
        Me.RBtn3.AutoSize = True
        Me.RBtn3.BackColor = System.Drawing.Color.Transparent
        Me.RBtn3.Enabled = False
        Me.RBtn3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RBtn3.Location = New System.Drawing.Point(339, 39)
        Me.RBtn3.Margin = New System.Windows.Forms.Padding(4)
        Me.RBtn3.Name = "RBtn3"
        Me.RBtn3.Size = New System.Drawing.Size(43, 18)
        Me.RBtn3.TabIndex = 2
        Me.RBtn3.Text = "POD"
        Me.RBtn3.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(321, 17)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Variasi PB (Wajib Diisi jika -R2-R3)"
        '
        'RBtn2
        '
        Me.RBtn2.AutoSize = True
        Me.RBtn2.BackColor = System.Drawing.Color.Transparent
        Me.RBtn2.Checked = True
        Me.RBtn2.Enabled = False
        Me.RBtn2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RBtn2.Location = New System.Drawing.Point(197, 39)
        Me.RBtn2.Margin = New System.Windows.Forms.Padding(4)
        Me.RBtn2.Name = "RBtn2"
        Me.RBtn2.Size = New System.Drawing.Size(43, 18)
        Me.RBtn2.TabIndex = 1
        Me.RBtn2.TabStop = True
        Me.RBtn2.Text = "POR"
        Me.RBtn2.UseVisualStyleBackColor = False
        '
        'RBtn1
        '
        Me.RBtn1.AutoSize = True
        Me.RBtn1.BackColor = System.Drawing.Color.Transparent
        Me.RBtn1.Enabled = False
        Me.RBtn1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RBtn1.Location = New System.Drawing.Point(122, 39)
        Me.RBtn1.Margin = New System.Windows.Forms.Padding(4)
        Me.RBtn1.Name = "RBtn1"
        Me.RBtn1.Size = New System.Drawing.Size(43, 18)
        Me.RBtn1.TabIndex = 0
        Me.RBtn1.Text = "POB"
        Me.RBtn1.UseVisualStyleBackColor = False
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(198, 63)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNo.Mask = "C/AAA/AA/000/00/0000"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(184, 23)
        Me.TBoxNo.TabIndex = 7
        Me.TBoxNo.Tag = "6217"
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(479, 63)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(86, 23)
        Me.TBoxCons.TabIndex = 8
        Me.TBoxCons.Tag = "6217"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(575, 17)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 14)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "No. PO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(9, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 14)
        Me.Label1.TabIndex = 10
        Me.Label1.Tag = "6217"
        Me.Label1.Text = "Jenis Transaksi"
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 10000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 200
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Informasi >>>"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmPOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 429)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmPOR"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Order Pembelian Barang"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPO_Fill_Panel.ResumeLayout(False)
        Me.FrmPO_Fill_Panel.PerformLayout()
        CType(Me.CEdtBayar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtPPN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtGTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtDisc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtDiscA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
