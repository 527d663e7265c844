Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ee5"))
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ee4"))
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ea8"))
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ebb"))
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ecc"))
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1db9"))
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ee4"))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ea8"))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ebb"))
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ecc"))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1db9"))
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1df4"), -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ea2"))
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1df5"))
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dfc"))
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f198c"))
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e03"))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e08"))
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e13"))
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d7a"))
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d7f"))
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d84"))
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1df9"))
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e02"))
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e2a"))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TbarM = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmPO_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmPO_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmPO_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmPO_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.FrmPerlunasanPO_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.GrdAR = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DSAr = New System.Data.DataSet
        Me.DtAr = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.CEdtBayar = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.CEdtTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label11 = New System.Windows.Forms.Label
        Me.CboSup = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox
        Me.TBoxRem = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TBoxCons = New System.Windows.Forms.TextBox
        Me.DTPTgl = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.TbarM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPerlunasanPO_Fill_Panel.ClientArea.SuspendLayout()
        Me.FrmPerlunasanPO_Fill_Panel.SuspendLayout()
        CType(Me.GrdAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSAr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtAr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.CEdtBayar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboSup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)
        '
        'TbarM
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.TbarM.Appearance = Appearance1
        Me.TbarM.DesignerFlags = 1
        Me.TbarM.DockWithinContainer = Me
        Me.TbarM.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TbarM.ImageSizeLarge = New System.Drawing.Size(20, 20)
        Me.TbarM.LockToolbars = True
        Me.TbarM.MdiMergeable = False
        Me.TbarM.ShowFullMenusDelay = 500
        Me.TbarM.ShowQuickCustomizeButton = False
        Me.TbarM.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ee5")
        Me.TbarM.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance6.Image = Global.WELTEVIK.My.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesLarge.Appearance = Appearance6
        ButtonTool6.SharedPropsInternal.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d96")
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool6.SharedPropsInternal.ToolTipText = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d96")
        Appearance7.Image = Global.WELTEVIK.My.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesLarge.Appearance = Appearance7
        ButtonTool7.SharedPropsInternal.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d99")
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F2
        ButtonTool7.SharedPropsInternal.ToolTipText = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d99")
        Appearance8.Image = Global.WELTEVIK.My.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesLarge.Appearance = Appearance8
        ButtonTool8.SharedPropsInternal.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1da8")
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F3
        ButtonTool8.SharedPropsInternal.ToolTipText = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1da8")
        Appearance9.Image = Global.WELTEVIK.My.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesLarge.Appearance = Appearance9
        ButtonTool9.SharedPropsInternal.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1db7")
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F4
        ButtonTool9.SharedPropsInternal.ToolTipText = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1db7")
        Appearance10.Image = Global.WELTEVIK.My.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesLarge.Appearance = Appearance10
        ButtonTool10.SharedPropsInternal.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dc5")
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        ButtonTool10.SharedPropsInternal.ToolTipText = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dc5")
        Me.TbarM.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TbarM.UseLargeImagesOnToolbar = True
        '
        '_FrmPO_Toolbars_Dock_Area_Top
        '
        Me._FrmPO_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmPO_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmPO_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmPO_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmPO_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmPO_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me._FrmPO_Toolbars_Dock_Area_Top.Name = "_FrmPO_Toolbars_Dock_Area_Top"
        Me._FrmPO_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(716, 0)
        Me._FrmPO_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TbarM
        '
        '_FrmPO_Toolbars_Dock_Area_Bottom
        '
        Me._FrmPO_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmPO_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmPO_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmPO_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmPO_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 562)
        Me._FrmPO_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me._FrmPO_Toolbars_Dock_Area_Bottom.Name = "_FrmPO_Toolbars_Dock_Area_Bottom"
        Me._FrmPO_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(716, 0)
        Me._FrmPO_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TbarM
        '
        '_FrmPO_Toolbars_Dock_Area_Left
        '
        Me._FrmPO_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmPO_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmPO_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmPO_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmPO_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._FrmPO_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me._FrmPO_Toolbars_Dock_Area_Left.Name = "_FrmPO_Toolbars_Dock_Area_Left"
        Me._FrmPO_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 562)
        Me._FrmPO_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TbarM
        '
        '_FrmPO_Toolbars_Dock_Area_Right
        '
        Me._FrmPO_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmPO_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmPO_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmPO_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmPO_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(716, 0)
        Me._FrmPO_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me._FrmPO_Toolbars_Dock_Area_Right.Name = "_FrmPO_Toolbars_Dock_Area_Right"
        Me._FrmPO_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 562)
        Me._FrmPO_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TbarM
        '
        'FrmPerlunasanPO_Fill_Panel
        '
        '
        'FrmPerlunasanPO_Fill_Panel.ClientArea
        '
        Me.FrmPerlunasanPO_Fill_Panel.ClientArea.Controls.Add(Me.GrdAR)
        Me.FrmPerlunasanPO_Fill_Panel.ClientArea.Controls.Add(Me.Gbox1)
        Me.FrmPerlunasanPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPerlunasanPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPerlunasanPO_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmPerlunasanPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrmPerlunasanPO_Fill_Panel.Name = "FrmPerlunasanPO_Fill_Panel"
        Me.FrmPerlunasanPO_Fill_Panel.Size = New System.Drawing.Size(716, 562)
        Me.FrmPerlunasanPO_Fill_Panel.TabIndex = 4
        '
        'GrdAR
        '
        Me.GrdAR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GrdAR.DataMember = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1df4")
        Me.GrdAR.DataSource = Me.DSAr
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridColumn1.Width = 67
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance11.BackColor = System.Drawing.Color.LightGray
        UltraGridColumn3.CellAppearance = Appearance11
        UltraGridColumn3.Format = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1c57")
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.Width = 85
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn4.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn4.MaskInput = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1de5")
        UltraGridColumn4.Width = 101
        Appearance5.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn5.CellAppearance = Appearance5
        UltraGridColumn5.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn5.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn5.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn5.MaskInput = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1de5")
        UltraGridColumn5.Width = 73
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        Appearance12.BackColor = System.Drawing.Color.CornflowerBlue
        Appearance12.BackColor2 = System.Drawing.Color.DodgerBlue
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance12.FontData.BoldAsString = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1b8c")
        Appearance12.ForeColor = System.Drawing.Color.Yellow
        UltraGridColumn6.CellButtonAppearance = Appearance12
        UltraGridColumn6.Header.VisiblePosition = 7
        UltraGridColumn6.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn6.Width = 47
        UltraGridColumn8.Header.VisiblePosition = 8
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 9
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 10
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 11
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 12
        UltraGridColumn12.Hidden = True
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn7.Format = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1c57")
        UltraGridColumn7.Header.VisiblePosition = 13
        UltraGridColumn7.Width = 80
        UltraGridColumn13.Header.VisiblePosition = 14
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn7, UltraGridColumn13})
        Me.GrdAR.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GrdAR.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Appearance13.BackColor = System.Drawing.Color.LightGray
        Me.GrdAR.DisplayLayout.Override.CellAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.RoyalBlue
        Appearance14.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance14.FontData.BoldAsString = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1b8c")
        Appearance14.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.GrdAR.DisplayLayout.Override.HeaderAppearance = Appearance14
        Me.GrdAR.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.GrdAR.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdAR.Location = New System.Drawing.Point(39, 170)
        Me.GrdAR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GrdAR.Name = "GrdAR"
        Me.GrdAR.Size = New System.Drawing.Size(641, 260)
        Me.GrdAR.TabIndex = 16
        Me.GrdAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'DSAr
        '
        Me.DSAr.DataSetName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd4")
        Me.DSAr.Tables.AddRange(New System.Data.DataTable() {Me.DtAr})
        '
        'DtAr
        '
        Me.DtAr.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn13, Me.DataColumn7, Me.DataColumn12})
        Me.DtAr.TableName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1df4")
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d9d")
        Me.DataColumn1.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1ea2")
        Me.DataColumn1.DataType = GetType(Integer)
        Me.DataColumn1.DefaultValue = 0
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d74")
        Me.DataColumn2.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1df5")
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1c61")
        Me.DataColumn3.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dfc")
        Me.DataColumn3.DataType = GetType(Date)
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1b2b")
        Me.DataColumn4.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f198c")
        Me.DataColumn4.DataType = GetType(Decimal)
        Me.DataColumn4.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e03")
        Me.DataColumn5.DataType = GetType(Decimal)
        Me.DataColumn5.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e08")
        Me.DataColumn6.DefaultValue = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e14")
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e13")
        Me.DataColumn8.DataType = GetType(Decimal)
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d7a")
        Me.DataColumn9.DataType = GetType(Short)
        Me.DataColumn9.DefaultValue = CType(0, Short)
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d7f")
        Me.DataColumn10.DataType = GetType(Short)
        Me.DataColumn10.DefaultValue = CType(0, Short)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d84")
        Me.DataColumn11.DataType = GetType(Integer)
        Me.DataColumn11.DefaultValue = 0
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1df9")
        Me.DataColumn13.DataType = GetType(Decimal)
        Me.DataColumn13.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1bd2")
        Me.DataColumn7.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e02")
        Me.DataColumn7.DataType = GetType(Date)
        '
        'DataColumn12
        '
        Me.DataColumn12.Caption = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dfd")
        Me.DataColumn12.ColumnName = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1e2a")
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance15.BackColor = System.Drawing.Color.AliceBlue
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance15
        Me.Gbox1.Controls.Add(Me.CEdtBayar)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.CEdtTotal)
        Me.Gbox1.Controls.Add(Me.Label11)
        Me.Gbox1.Controls.Add(Me.CboSup)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxRem)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.DTPTgl)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance2.BackColor = System.Drawing.Color.AliceBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.FontData.SizeInPoints = 10.0!
        Me.Gbox1.HeaderAppearance = Appearance2
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Gbox1.Location = New System.Drawing.Point(39, 4)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(641, 153)
        Me.Gbox1.TabIndex = 20
        Me.Gbox1.Text = "PELUNASAN"
        '
        'CEdtBayar
        '
        Appearance3.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtBayar.Appearance = Appearance3
        Me.CEdtBayar.Enabled = False
        Me.CEdtBayar.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtBayar.Location = New System.Drawing.Point(128, 101)
        Me.CEdtBayar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CEdtBayar.MaskInput = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f08eb")
        Me.CEdtBayar.Name = "CEdtBayar"
        Me.CEdtBayar.Size = New System.Drawing.Size(171, 22)
        Me.CEdtBayar.TabIndex = 90
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(10, 106)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 14)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Nilai Pelunasan"
        '
        'CEdtTotal
        '
        Appearance4.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtTotal.Appearance = Appearance4
        Me.CEdtTotal.Enabled = False
        Me.CEdtTotal.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtTotal.Location = New System.Drawing.Point(128, 72)
        Me.CEdtTotal.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CEdtTotal.MaskInput = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f08eb")
        Me.CEdtTotal.Name = "CEdtTotal"
        Me.CEdtTotal.Size = New System.Drawing.Size(171, 22)
        Me.CEdtTotal.TabIndex = 74
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(10, 78)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 14)
        Me.Label11.TabIndex = 73
        Me.Label11.Text = "Nilai Invoice"
        '
        'CboSup
        '
        Appearance16.BackColor = System.Drawing.Color.Honeydew
        Me.CboSup.Appearance = Appearance16
        Me.CboSup.AutoCompleteIgnoreDiacritics = True
        Me.CboSup.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        Me.CboSup.Location = New System.Drawing.Point(205, 46)
        Me.CboSup.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboSup.Name = "CboSup"
        Me.CboSup.Size = New System.Drawing.Size(423, 22)
        Me.CboSup.TabIndex = 72
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(128, 16)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TBoxNo.Mask = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1b16")
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(171, 22)
        Me.TBoxNo.TabIndex = 65
        '
        'TBoxRem
        '
        Me.TBoxRem.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxRem.Location = New System.Drawing.Point(128, 131)
        Me.TBoxRem.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TBoxRem.Multiline = True
        Me.TBoxRem.Name = "TBoxRem"
        Me.TBoxRem.Size = New System.Drawing.Size(499, 14)
        Me.TBoxRem.TabIndex = 64
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(10, 135)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 14)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Keterangan"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(10, 49)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 14)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Supplier"
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(128, 44)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(64, 22)
        Me.TBoxCons.TabIndex = 58
        '
        'DTPTgl
        '
        Me.DTPTgl.CustomFormat = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1c57")
        Me.DTPTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPTgl.Location = New System.Drawing.Point(128, 16)
        Me.DTPTgl.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DTPTgl.Name = "DTPTgl"
        Me.DTPTgl.Size = New System.Drawing.Size(172, 22)
        Me.DTPTgl.TabIndex = 57
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font(ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dd3"), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(10, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 14)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Bukti"
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 10000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 300
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1dc0")
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmPerlunasanPO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(716, 562)
        Me.Controls.Add(Me.FrmPerlunasanPO_Fill_Panel)
        Me.Controls.Add(Me._FrmPO_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmPO_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmPO_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmPO_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmPerlunasanPO"
        Me.ShowIcon = False
        Me.Text = ResourceUtil.GetString("cc40b887a0099babbaab13803c89f1d80")
        CType(Me.TbarM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPerlunasanPO_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.FrmPerlunasanPO_Fill_Panel.ResumeLayout(False)
        CType(Me.GrdAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSAr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtAr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.CEdtBayar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboSup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
