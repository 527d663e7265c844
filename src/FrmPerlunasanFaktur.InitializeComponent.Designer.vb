Partial Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar")
        Dim BtnBaru As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnBaru")
        Dim BtnSave As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnSave")
        Dim BtnDel As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnDel")
        Dim BtnPrint As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnPrint")
        Dim BtnExit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnExit")
        Dim BtnBaru1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnBaru")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnSave1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnSave")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnDel1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnDel")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnPrint1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnPrint")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnExit1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnExit")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Ar", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nomor")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pembayaran")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Faktur")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Jumlah")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Keterangan")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Mutasi")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CusId")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KasId")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cus")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Bayar")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TbarM = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmPO_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmPO_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmPO_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmPO_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.FrmPerlunasanFaktur_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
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
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.CEdtBayar = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.CEdtTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label11 = New System.Windows.Forms.Label
        Me.CboCus = New Infragistics.Win.UltraWinGrid.UltraCombo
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
        Me.FrmPerlunasanFaktur_Fill_Panel.ClientArea.SuspendLayout()
        Me.FrmPerlunasanFaktur_Fill_Panel.SuspendLayout()
        CType(Me.GrdAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSAr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtAr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.CEdtBayar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboCus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        'CMnProduk
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)

        'TbarM
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.TbarM.Appearance = Appearance1
        Me.TbarM.DesignerFlags = 1
        Me.TbarM.DockWithinContainer = Me
        Me.TbarM.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TbarM.ImageSizeLarge = New System.Drawing.Size(37, 34)
        Me.TbarM.LockToolbars = True
        Me.TbarM.MdiMergeable = False
        Me.TbarM.ShowFullMenusDelay = 500
        Me.TbarM.ShowQuickCustomizeButton = False
        Me.TbarM.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {BtnBaru, BtnSave, BtnDel, BtnPrint, BtnExit})
        UltraToolbar1.Text = "Toolbar"
        Me.TbarM.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        BtnBaru1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance2
        BtnBaru1.SharedPropsInternal.Caption = "Baru"
        BtnBaru1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        BtnBaru1.SharedPropsInternal.ToolTipText = "Baru"
        Appearance3.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        BtnSave1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance3
        BtnSave1.SharedPropsInternal.Caption = "Simpan"
        BtnSave1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        BtnSave1.SharedPropsInternal.ToolTipText = "Simpan"
        Appearance4.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        BtnDel1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance4
        BtnDel1.SharedPropsInternal.Caption = "Hapus"
        BtnDel1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        BtnDel1.SharedPropsInternal.ToolTipText = "Hapus"
        Appearance5.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        BtnPrint1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance5
        BtnPrint1.SharedPropsInternal.Caption = "Cetak"
        BtnPrint1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        BtnPrint1.SharedPropsInternal.ToolTipText = "Cetak"
        Appearance6.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        BtnExit1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance6
        BtnExit1.SharedPropsInternal.Caption = "Keluar"
        BtnExit1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        BtnExit1.SharedPropsInternal.ToolTipText = "Keluar"
        Me.TbarM.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {BtnBaru1, BtnSave1, BtnDel1, BtnPrint1, BtnExit1})
        Me.TbarM.UseLargeImagesOnToolbar = True

        '_FrmPO_Toolbars_Dock_Area_Top
        Me._FrmPO_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmPO_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmPO_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmPO_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmPO_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmPO_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmPO_Toolbars_Dock_Area_Top.Name = "_FrmPO_Toolbars_Dock_Area_Top"
        Me._FrmPO_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(725, 41)
        Me._FrmPO_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TbarM

        '_FrmPO_Toolbars_Dock_Area_Bottom
        Me._FrmPO_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmPO_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmPO_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmPO_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmPO_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 472)
        Me._FrmPO_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmPO_Toolbars_Dock_Area_Bottom.Name = "_FrmPO_Toolbars_Dock_Area_Bottom"
        Me._FrmPO_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(725, 0)
        Me._FrmPO_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TbarM

        '_FrmPO_Toolbars_Dock_Area_Left
        Me._FrmPO_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmPO_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmPO_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmPO_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmPO_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 41)
        Me._FrmPO_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmPO_Toolbars_Dock_Area_Left.Name = "_FrmPO_Toolbars_Dock_Area_Left"
        Me._FrmPO_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 431)
        Me._FrmPO_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TbarM

        '_FrmPO_Toolbars_Dock_Area_Right
        Me._FrmPO_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmPO_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmPO_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmPO_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmPO_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(725, 41)
        Me._FrmPO_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmPO_Toolbars_Dock_Area_Right.Name = "_FrmPO_Toolbars_Dock_Area_Right"
        Me._FrmPO_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 431)
        Me._FrmPO_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TbarM

        'FrmPerlunasanFaktur_Fill_Panel

        'FrmPerlunasanFaktur_Fill_Panel.ClientArea
        Me.FrmPerlunasanFaktur_Fill_Panel.ClientArea.Controls.Add(Me.GrdAR)
        Me.FrmPerlunasanFaktur_Fill_Panel.ClientArea.Controls.Add(Me.Gbox1)
        Me.FrmPerlunasanFaktur_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPerlunasanFaktur_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPerlunasanFaktur_Fill_Panel.Location = New System.Drawing.Point(0, 41)
        Me.FrmPerlunasanFaktur_Fill_Panel.Margin = New System.Windows.Forms.Padding(2)
        Me.FrmPerlunasanFaktur_Fill_Panel.Name = "FrmPerlunasanFaktur_Fill_Panel"
        Me.FrmPerlunasanFaktur_Fill_Panel.Size = New System.Drawing.Size(725, 431)
        Me.FrmPerlunasanFaktur_Fill_Panel.TabIndex = 4

        'GrdAR
        Me.GrdAR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrdAR.DataMember = "Ar"
        Me.GrdAR.DataSource = Me.DSAr
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 11
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.[AllowEdit]
        Appearance7.BackColor = System.Drawing.Color.LightGray
        UltraGridColumn2.CellAppearance = Appearance7
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 96
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        Appearance8.BackColor = System.Drawing.Color.LightGray
        UltraGridColumn3.CellAppearance = Appearance8
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 92
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.[AllowEdit]
        Appearance9.BackColor = System.Drawing.Color.LightGray
        UltraGridColumn4.CellAppearance = Appearance9
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn4.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn4.MaskInput = "nnnnnnnnn.nn"
        UltraGridColumn4.Width = 136
        UltraGridColumn5.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn5.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn5.MaskInput = "nnnnnnnnn.nn"
        UltraGridColumn5.Width = 113
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.WhenSelected
        Appearance10.BackColor = System.Drawing.Color.CornflowerBlue
        Appearance10.BackColor2 = System.Drawing.Color.DodgerBlue
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.ForeColor = System.Drawing.Color.Red
        UltraGridColumn6.CellButtonAppearance = Appearance10
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn6.Width = 84
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11})
        Me.GrdAR.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.BorderColor = System.Drawing.Color.White
        Me.GrdAR.DisplayLayout.Override.CellAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.RoyalBlue
        Appearance12.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.ForeColor = System.Drawing.Color.PaleGoldenrod
        Me.GrdAR.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.GrdAR.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.GrdAR.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdAR.Location = New System.Drawing.Point(2, 149)
        Me.GrdAR.Margin = New System.Windows.Forms.Padding(2)
        Me.GrdAR.Name = "GrdAR"
        Me.GrdAR.Size = New System.Drawing.Size(721, 279)
        Me.GrdAR.TabIndex = 1
        Me.GrdAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]

        'DSAr
        Me.DSAr.DataSetName = "DsAR"
        Me.DSAr.Tables.AddRange(New System.Data.DataTable() {Me.DtAr})

        'DtAr
        Me.DtAr.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn13})
        Me.DtAr.TableName = "Ar"

        'DataColumn1
        Me.DataColumn1.Caption = "No."
        Me.DataColumn1.ColumnName = "Nomor"
        Me.DataColumn1.DataType = GetType(System.Int32)
        Me.DataColumn1.DefaultValue = 0

        'DataColumn2
        Me.DataColumn2.Caption = "Pembayaran"
        Me.DataColumn2.ColumnName = "Pembayaran"

        'DataColumn3
        Me.DataColumn3.Caption = "Tanggal"
        Me.DataColumn3.ColumnName = "Faktur"
        Me.DataColumn3.DataType = GetType(System.DateTime)

        'DataColumn4
        Me.DataColumn4.Caption = "Kode"
        Me.DataColumn4.ColumnName = "Kode"
        Me.DataColumn4.DataType = GetType(Decimal)
        Me.DataColumn4.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})

        'DataColumn5
        Me.DataColumn5.ColumnName = "Jumlah"
        Me.DataColumn5.DataType = GetType(Decimal)
        Me.DataColumn5.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})

        'DataColumn6
        Me.DataColumn6.ColumnName = "Keterangan"
        Me.DataColumn6.DefaultValue = ""

        'DataColumn8
        Me.DataColumn8.ColumnName = "Mutasi"
        Me.DataColumn8.DataType = GetType(Decimal)

        'DataColumn9
        Me.DataColumn9.ColumnName = "CusId"
        Me.DataColumn9.DataType = GetType(Short)
        Me.DataColumn9.DefaultValue = CType(0, Short)

        'DataColumn10
        Me.DataColumn10.ColumnName = "KasId"
        Me.DataColumn10.DataType = GetType(Short)
        Me.DataColumn10.DefaultValue = CType(0, Short)

        'DataColumn11
        Me.DataColumn11.ColumnName = "Cus"
        Me.DataColumn11.DataType = GetType(Integer)
        Me.DataColumn11.DefaultValue = 0

        'DataColumn13
        Me.DataColumn13.ColumnName = "Bayar"
        Me.DataColumn13.DataType = GetType(Decimal)
        Me.DataColumn13.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})

        'Gbox1
        Me.Gbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.AliceBlue
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance13
        Me.Gbox1.Controls.Add(Me.CEdtBayar)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.CEdtTotal)
        Me.Gbox1.Controls.Add(Me.Label11)
        Me.Gbox1.Controls.Add(Me.CboCus)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxRem)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.DTPTgl)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance14.BackColor = System.Drawing.Color.AliceBlue
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.FontData.SizeInPoints = 11.0!
        Me.Gbox1.HeaderAppearance = Appearance14
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Gbox1.Location = New System.Drawing.Point(10, 11)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(2)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(697, 134)
        Me.Gbox1.TabIndex = 0
        Me.Gbox1.Text = "Data Pelunasan Piutang"

        'CEdtBayar
        Appearance15.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtBayar.Appearance = Appearance15
        Me.CEdtBayar.Enabled = False
        Me.CEdtBayar.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtBayar.Location = New System.Drawing.Point(514, 74)
        Me.CEdtBayar.Margin = New System.Windows.Forms.Padding(4)
        Me.CEdtBayar.MaskInput = "nnnnnnnnn.nn"
        Me.CEdtBayar.Name = "CEdtBayar"
        Me.CEdtBayar.Size = New System.Drawing.Size(125, 22)
        Me.CEdtBayar.TabIndex = 6

        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(479, 75)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 19)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Nilai"

        'CEdtTotal
        Appearance16.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtTotal.Appearance = Appearance16
        Me.CEdtTotal.Enabled = False
        Me.CEdtTotal.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtTotal.Location = New System.Drawing.Point(514, 105)
        Me.CEdtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.CEdtTotal.MaskInput = "nnnnnnnnn.nn"
        Me.CEdtTotal.Name = "CEdtTotal"
        Me.CEdtTotal.Size = New System.Drawing.Size(125, 22)
        Me.CEdtTotal.TabIndex = 9

        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(479, 106)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 19)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Saldo"

        'CboCus
        Appearance17.BackColor = System.Drawing.Color.Honeydew
        Me.CboCus.Appearance = Appearance17
        Me.CboCus.AutoCompleteIgnoreDiacritics = True
        Me.CboCus.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.CboCus.Location = New System.Drawing.Point(99, 42)
        Me.CboCus.Margin = New System.Windows.Forms.Padding(2)
        Me.CboCus.Name = "CboCus"
        Me.CboCus.Size = New System.Drawing.Size(241, 21)
        Me.CboCus.TabIndex = 2

        'TBoxNo
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(98, 106)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxNo.Mask = "AAAA-00000-00"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(141, 23)
        Me.TBoxNo.TabIndex = 7

        'TBoxRem
        Me.TBoxRem.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxRem.Location = New System.Drawing.Point(98, 74)
        Me.TBoxRem.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxRem.Multiline = True
        Me.TBoxRem.Name = "TBoxRem"
        Me.TBoxRem.Size = New System.Drawing.Size(367, 22)
        Me.TBoxRem.TabIndex = 5

        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(14, 44)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 19)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Pelanggan"

        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(14, 77)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 19)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Keterangan"

        'TBoxCons
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(349, 42)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(125, 21)
        Me.TBoxCons.TabIndex = 3

        'DTPTgl
        Me.DTPTgl.CustomFormat = "dd-MMM-yyyy"
        Me.DTPTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPTgl.Location = New System.Drawing.Point(99, 10)
        Me.DTPTgl.Margin = New System.Windows.Forms.Padding(2)
        Me.DTPTgl.Name = "DTPTgl"
        Me.DTPTgl.Size = New System.Drawing.Size(141, 21)
        Me.DTPTgl.TabIndex = 1

        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(14, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tgl.."

        'TTips
        Me.TTips.AutoPopDelay = 5000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 500
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Info"

        'ErrProv
        Me.ErrProv.ContainerControl = Me

        'FrmPerlunasanFaktur
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 472)
        Me.Controls.Add(Me.FrmPerlunasanFaktur_Fill_Panel)
        Me.Controls.Add(Me._FrmPO_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmPO_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmPO_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmPO_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmPerlunasanFaktur"
        Me.ShowIcon = False
        Me.Text = "Perlunasan  Piutang"
        CType(Me.TbarM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPerlunasanFaktur_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.FrmPerlunasanFaktur_Fill_Panel.ResumeLayout(False)
        CType(Me.GrdAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSAr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtAr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.CEdtBayar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboCus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
