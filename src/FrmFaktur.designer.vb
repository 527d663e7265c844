Partial Class FrmFaktur
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("TBar")
        Dim DesktopAlert19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdSimpan")
        Dim DesktopAlert20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdUbah")
        Dim DesktopAlert21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdHapus")
        Dim DesktopAlert22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdPrint")
        Dim DesktopAlert23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdBatal")
        Dim DesktopAlert24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdSimpan")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DesktopAlert25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdUbah")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DesktopAlert26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdHapus")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DesktopAlert27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdPrint")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DesktopAlert28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CmdBatal")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TFaktur", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("No")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kp")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tgl")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Total")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PostingP")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pajak")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("STAT")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nojurnal")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ket")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TglInput")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Konsumen")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("tglLunas")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sisabayar")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PPN")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PPNB")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdPO")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GTotal")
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
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel
        Me.GridFak = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DSFAK = New System.Data.DataSet
        Me.DTFak = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.CEdtPPNB = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.CEdtBayar = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label15 = New System.Windows.Forms.Label
        Me.CboCus = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.CEdtPPN = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.CEdtGTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label9 = New System.Windows.Forms.Label
        Me.CEdtDisc = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label13 = New System.Windows.Forms.Label
        Me.CEdtTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.CEdtDiscA = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.TBoxKet = New System.Windows.Forms.TextBox
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TBoxCons = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPO_Fill_Panel.SuspendLayout()
        CType(Me.GridFak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSFAK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTFak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.CEdtPPNB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtBayar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboCus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtPPN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtGTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtDisc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CEdtDiscA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(33, 25)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {DesktopAlert19, DesktopAlert20, DesktopAlert21, DesktopAlert22, DesktopAlert23})
        UltraToolbar1.Text = "TBar"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        DesktopAlert24.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        DesktopAlert24.SharedPropsInternal.Caption = "CmdSimpan"
        DesktopAlert24.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F2
        DesktopAlert24.SharedPropsInternal.ToolTipText = "| F2 |Simpan"
        Appearance3.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        DesktopAlert25.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        DesktopAlert25.SharedPropsInternal.Caption = "CmdUbah"
        DesktopAlert25.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F3
        DesktopAlert25.SharedPropsInternal.ToolTipText = "| F3 |Ubah"
        Appearance4.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        DesktopAlert26.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        DesktopAlert26.SharedPropsInternal.Caption = "CmdHapus"
        DesktopAlert26.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F4
        DesktopAlert26.SharedPropsInternal.ToolTipText = "| F4 |Hapus"
        Appearance5.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        DesktopAlert27.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        DesktopAlert27.SharedPropsInternal.Caption = "CmdPrint"
        DesktopAlert27.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        DesktopAlert27.SharedPropsInternal.ToolTipText = "| F5 |Cetak"
        Appearance6.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        DesktopAlert28.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        DesktopAlert28.SharedPropsInternal.Caption = "CmdBatal"
        DesktopAlert28.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F6
        DesktopAlert28.SharedPropsInternal.ToolTipText = "| F6 |Keluar"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {DesktopAlert24, DesktopAlert25, DesktopAlert26, DesktopAlert27, DesktopAlert28})
        Me.TBarMgr.UseLargeImagesOnMenu = False
        Me.TBarMgr.UseLargeImagesOnToolbar = False
        '
        '_FrmMasuk_Toolbars_Dock_Area_Top
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmMasuk_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(599, 39)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 414)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(599, 35)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 39)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(22, 375)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(577, 39)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(22, 375)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GridFak)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(22, 39)
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(2)
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(555, 375)
        Me.FrmPO_Fill_Panel.TabIndex = 0
        '
        'GridFak
        '
        Me.GridFak.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.GridFak.DataSource = Me.DSFAK
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridFak.DisplayLayout.Appearance = Appearance7
        UltraGridBand1.ColHeaderLines = 2
        Appearance8.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance8
        UltraGridColumn1.Header.Editor = Nothing
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 76
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance9
        UltraGridColumn2.Header.Editor = Nothing
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 51
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.Format = "dd MMM yyyy"
        Appearance10.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance10
        UltraGridColumn3.Header.Editor = Nothing
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 62
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance11
        UltraGridColumn4.Header.Editor = Nothing
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        UltraGridColumn4.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn4.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        UltraGridColumn4.Width = 98
        Appearance12.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn5.CellAppearance = Appearance12
        Appearance13.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance13
        UltraGridColumn5.Header.Editor = Nothing
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn6.Header.Editor = Nothing
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.Header.Editor = Nothing
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn8.Header.Editor = Nothing
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn9.Header.Editor = Nothing
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.Header.Editor = Nothing
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn11.Header.Editor = Nothing
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Format = "dd MMM yyyy"
        UltraGridColumn12.Header.Editor = Nothing
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn12.Width = 98
        Appearance14.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn13.CellAppearance = Appearance14
        UltraGridColumn13.Header.Editor = Nothing
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn13.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        UltraGridColumn13.Width = 98
        UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn14.Header.Editor = Nothing
        UltraGridColumn14.Header.VisiblePosition = 13
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn15.Header.Editor = Nothing
        UltraGridColumn15.Header.VisiblePosition = 14
        UltraGridColumn15.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn15.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        UltraGridColumn15.Width = 103
        UltraGridColumn16.Header.Editor = Nothing
        UltraGridColumn16.Header.VisiblePosition = 15
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn17.Header.Editor = Nothing
        UltraGridColumn17.Header.VisiblePosition = 16
        UltraGridColumn17.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn17.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        UltraGridColumn17.Width = 98
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17})
        Me.GridFak.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridFak.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded3
        Me.GridFak.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.BorderColor = System.Drawing.SystemColors.Window
        Me.GridFak.DisplayLayout.GroupByBox.Appearance = Appearance15
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridFak.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance16
        Me.GridFak.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridFak.DisplayLayout.GroupByBox.PromptAppearance = Appearance17
        Me.GridFak.DisplayLayout.MaxColScrollRegions = 1
        Me.GridFak.DisplayLayout.MaxRowScrollRegions = 1
        Appearance18.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridFak.DisplayLayout.Override.ActiveCellAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridFak.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.GridFak.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridFak.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Me.GridFak.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Appearance21.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridFak.DisplayLayout.Override.CellAppearance = Appearance21
        Me.GridFak.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.GridFak.DisplayLayout.Override.CellPadding = 0
        Appearance22.FontData.BoldAsString = "True"
        Me.GridFak.DisplayLayout.Override.EditCellAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.GridFak.DisplayLayout.Override.GroupByRowAppearance = Appearance23
        Appearance24.BackColor = System.Drawing.Color.RoyalBlue
        Appearance24.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance24.TextHAlignAsString = "Left"
        Me.GridFak.DisplayLayout.Override.HeaderAppearance = Appearance24
        Me.GridFak.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridFak.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Me.GridFak.DisplayLayout.Override.RowAppearance = Appearance25
        Me.GridFak.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GridFak.DisplayLayout.Override.SelectedRowAppearance = Appearance26
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridFak.DisplayLayout.Override.TemplateAddRowAppearance = Appearance27
        Me.GridFak.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridFak.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridFak.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridFak.Location = New System.Drawing.Point(13, 166)
        Me.GridFak.Margin = New System.Windows.Forms.Padding(2)
        Me.GridFak.Name = "GridFak"
        Me.GridFak.Size = New System.Drawing.Size(529, 190)
        Me.GridFak.TabIndex = 4
        '
        'DSFAK
        '
        Me.DSFAK.DataSetName = "DSAFAK"
        Me.DSFAK.Tables.AddRange(New System.Data.DataTable() {Me.DTFak})
        '
        'DTFak
        '
        Me.DTFak.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn13, Me.DataColumn12, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17})
        Me.DTFak.TableName = "TFaktur"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Nomor"
        Me.DataColumn1.ColumnName = "No"
        Me.DataColumn1.MaxLength = 10
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Kp"
        Me.DataColumn2.ColumnName = "Kp"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Date"
        Me.DataColumn3.ColumnName = "Tgl"
        Me.DataColumn3.DataType = GetType(Date)
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Total"
        Me.DataColumn4.ColumnName = "Total"
        Me.DataColumn4.DataType = GetType(Decimal)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "PostingP"
        Me.DataColumn5.DataType = GetType(Short)
        Me.DataColumn5.DefaultValue = CType(0, Short)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Pajak"
        Me.DataColumn6.DataType = GetType(Short)
        Me.DataColumn6.DefaultValue = CType(1, Short)
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "STAT"
        Me.DataColumn7.DataType = GetType(Short)
        Me.DataColumn7.DefaultValue = CType(1, Short)
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "No."
        Me.DataColumn8.ColumnName = "nojurnal"
        Me.DataColumn8.DataType = GetType(Integer)
        Me.DataColumn8.DefaultValue = 0
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Description"
        Me.DataColumn9.ColumnName = "ket"
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "tglInput"
        Me.DataColumn10.ColumnName = "TglInput"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "Konsumen"
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "tglLunas"
        Me.DataColumn13.ColumnName = "tglLunas"
        Me.DataColumn13.DataType = GetType(Date)
        '
        'DataColumn12
        '
        Me.DataColumn12.Caption = "Sisa Bayar"
        Me.DataColumn12.ColumnName = "Sisabayar"
        Me.DataColumn12.DataType = GetType(Decimal)
        Me.DataColumn12.DefaultValue = CType(0, Decimal)
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "PPN"
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = CType(0, Decimal)
        '
        'DataColumn15
        '
        Me.DataColumn15.Caption = "PPNB"
        Me.DataColumn15.ColumnName = "PPNB"
        Me.DataColumn15.DataType = GetType(Decimal)
        Me.DataColumn15.DefaultValue = CType(0, Decimal)
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "IdPO"
        Me.DataColumn16.DataType = GetType(Integer)
        Me.DataColumn16.DefaultValue = CType(0, Integer)
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "GTotal"
        Me.DataColumn17.DataType = GetType(Decimal)
        Me.DataColumn17.DefaultValue = CType(0, Decimal)
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Appearance28.BackColor = System.Drawing.Color.AliceBlue
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance28
        Me.Gbox1.Controls.Add(Me.CEdtPPNB)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.CEdtBayar)
        Me.Gbox1.Controls.Add(Me.Label15)
        Me.Gbox1.Controls.Add(Me.CboCus)
        Me.Gbox1.Controls.Add(Me.CEdtPPN)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.Label14)
        Me.Gbox1.Controls.Add(Me.CEdtGTotal)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.CEdtDisc)
        Me.Gbox1.Controls.Add(Me.Label13)
        Me.Gbox1.Controls.Add(Me.CEdtTotal)
        Me.Gbox1.Controls.Add(Me.CEdtDiscA)
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.Label12)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.Label11)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Controls.Add(Me.Label10)
        Appearance29.FontData.SizeInPoints = 8.25!
        Me.Gbox1.HeaderAppearance = Appearance29
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.Gbox1.Location = New System.Drawing.Point(13, 6)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(2)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(529, 159)
        Me.Gbox1.TabIndex = 3
        '
        'CEdtPPNB
        '
        Appearance30.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtPPNB.Appearance = Appearance30
        Me.CEdtPPNB.Enabled = False
        Me.CEdtPPNB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtPPNB.Location = New System.Drawing.Point(381, 112)
        Me.CEdtPPNB.Margin = New System.Windows.Forms.Padding(2)
        Me.CEdtPPNB.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        Me.CEdtPPNB.Name = "CEdtPPNB"
        Me.CEdtPPNB.Size = New System.Drawing.Size(135, 21)
        Me.CEdtPPNB.TabIndex = 44
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(300, 116)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 12)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "PPNB"
        '
        'CEdtBayar
        '
        Appearance31.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtBayar.Appearance = Appearance31
        Me.CEdtBayar.Enabled = False
        Me.CEdtBayar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtBayar.Location = New System.Drawing.Point(381, 134)
        Me.CEdtBayar.Margin = New System.Windows.Forms.Padding(2)
        Me.CEdtBayar.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        Me.CEdtBayar.Name = "CEdtBayar"
        Me.CEdtBayar.Size = New System.Drawing.Size(135, 21)
        Me.CEdtBayar.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label15.Location = New System.Drawing.Point(300, 139)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 12)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "Sisa B"
        '
        'CboCus
        '
        Appearance32.BackColor = System.Drawing.Color.Honeydew
        Me.CboCus.Appearance = Appearance32
        Me.CboCus.AutoCompleteIgnoreDiacritics = True
        Me.CboCus.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Appearance33.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CboCus.DisplayLayout.Appearance = Appearance33
        Me.CboCus.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded3
        Me.CboCus.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance34.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance34.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.BorderColor = System.Drawing.SystemColors.Window
        Me.CboCus.DisplayLayout.GroupByBox.Appearance = Appearance34
        Appearance35.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboCus.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance35
        Me.CboCus.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance36.BackColor2 = System.Drawing.SystemColors.Control
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance36.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboCus.DisplayLayout.GroupByBox.PromptAppearance = Appearance36
        Me.CboCus.DisplayLayout.MaxColScrollRegions = 1
        Me.CboCus.DisplayLayout.MaxRowScrollRegions = 1
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CboCus.DisplayLayout.Override.ActiveCellAppearance = Appearance37
        Appearance38.BackColor = System.Drawing.SystemColors.Highlight
        Appearance38.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CboCus.DisplayLayout.Override.ActiveRowAppearance = Appearance38
        Me.CboCus.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboCus.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Me.CboCus.DisplayLayout.Override.CardAreaAppearance = Appearance39
        Appearance40.BorderColor = System.Drawing.Color.Silver
        Appearance40.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CboCus.DisplayLayout.Override.CellAppearance = Appearance40
        Me.CboCus.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CboCus.DisplayLayout.Override.CellPadding = 0
        Appearance41.BackColor = System.Drawing.SystemColors.Control
        Appearance41.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance41.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.BorderColor = System.Drawing.SystemColors.Window
        Me.CboCus.DisplayLayout.Override.GroupByRowAppearance = Appearance41
        Appearance42.TextHAlignAsString = "Left"
        Me.CboCus.DisplayLayout.Override.HeaderAppearance = Appearance42
        Me.CboCus.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CboCus.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance43.BackColor = System.Drawing.SystemColors.Window
        Appearance43.BorderColor = System.Drawing.Color.Silver
        Me.CboCus.DisplayLayout.Override.RowAppearance = Appearance43
        Me.CboCus.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance44.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CboCus.DisplayLayout.Override.TemplateAddRowAppearance = Appearance44
        Me.CboCus.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CboCus.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CboCus.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CboCus.Location = New System.Drawing.Point(89, 114)
        Me.CboCus.Margin = New System.Windows.Forms.Padding(2)
        Me.CboCus.Name = "CboCus"
        Me.CboCus.Size = New System.Drawing.Size(202, 21)
        Me.CboCus.TabIndex = 20
        '
        'CEdtPPN
        '
        Appearance45.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtPPN.Appearance = Appearance45
        Me.CEdtPPN.Enabled = False
        Me.CEdtPPN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtPPN.Location = New System.Drawing.Point(381, 91)
        Me.CEdtPPN.Margin = New System.Windows.Forms.Padding(2)
        Me.CEdtPPN.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        Me.CEdtPPN.Name = "CEdtPPN"
        Me.CEdtPPN.Size = New System.Drawing.Size(135, 21)
        Me.CEdtPPN.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(300, 96)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 12)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "PPN"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label14.Location = New System.Drawing.Point(300, 74)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 12)
        Me.Label14.TabIndex = 63
        Me.Label14.Text = "Grand Total"
        '
        'CEdtGTotal
        '
        Appearance46.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtGTotal.Appearance = Appearance46
        Me.CEdtGTotal.Enabled = False
        Me.CEdtGTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtGTotal.Location = New System.Drawing.Point(381, 69)
        Me.CEdtGTotal.Margin = New System.Windows.Forms.Padding(2)
        Me.CEdtGTotal.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        Me.CEdtGTotal.Name = "CEdtGTotal"
        Me.CEdtGTotal.Size = New System.Drawing.Size(135, 21)
        Me.CEdtGTotal.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(300, 55)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 12)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "Discount (%)"
        '
        'CEdtDisc
        '
        Appearance47.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDisc.Appearance = Appearance47
        Me.CEdtDisc.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDisc.Enabled = False
        Me.CEdtDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtDisc.Location = New System.Drawing.Point(381, 49)
        Me.CEdtDisc.Margin = New System.Windows.Forms.Padding(2)
        Me.CEdtDisc.MaskInput = "nn"
        Me.CEdtDisc.Name = "CEdtDisc"
        Me.CEdtDisc.Size = New System.Drawing.Size(135, 21)
        Me.CEdtDisc.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label13.Location = New System.Drawing.Point(300, 31)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 12)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "Description"
        '
        'CEdtTotal
        '
        Appearance48.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtTotal.Appearance = Appearance48
        Me.CEdtTotal.Enabled = False
        Me.CEdtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtTotal.Location = New System.Drawing.Point(381, 26)
        Me.CEdtTotal.Margin = New System.Windows.Forms.Padding(2)
        Me.CEdtTotal.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        Me.CEdtTotal.Name = "CEdtTotal"
        Me.CEdtTotal.Size = New System.Drawing.Size(135, 21)
        Me.CEdtTotal.TabIndex = 8
        '
        'CEdtDiscA
        '
        Appearance49.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDiscA.Appearance = Appearance49
        Me.CEdtDiscA.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDiscA.Enabled = False
        Me.CEdtDiscA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtDiscA.Location = New System.Drawing.Point(381, 4)
        Me.CEdtDiscA.Margin = New System.Windows.Forms.Padding(2)
        Me.CEdtDiscA.MaskInput = "{LOC}nnn,nnn,nnn,nnn.nn"
        Me.CEdtDiscA.Name = "CEdtDiscA"
        Me.CEdtDiscA.Size = New System.Drawing.Size(135, 21)
        Me.CEdtDiscA.TabIndex = 8
        '
        'TBoxKet
        '
        Me.TBoxKet.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKet.Location = New System.Drawing.Point(89, 49)
        Me.TBoxKet.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxKet.Multiline = True
        Me.TBoxKet.Name = "TBoxKet"
        Me.TBoxKet.Size = New System.Drawing.Size(202, 86)
        Me.TBoxKet.TabIndex = 5
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd MMM yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(89, 15)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(2)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(104, 20)
        Me.DtpTgl.TabIndex = 2
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(89, 136)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxNo.Mask = "L--99/999-99/9999"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(202, 21)
        Me.TBoxNo.TabIndex = 21
        Me.TBoxNo.Tag = "6217"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(8, 139)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 12)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "No TRS"
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(89, 92)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(202, 21)
        Me.TBoxCons.TabIndex = 18
        Me.TBoxCons.Tag = "6217"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(7, 117)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Konsumen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(9, 53)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 12)
        Me.Label1.TabIndex = 45
        Me.Label1.Tag = "6217"
        Me.Label1.Text = "Perihal"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(8, 20)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 12)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Total"
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 5000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 500
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Info"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'InvFaktur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 449)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "InvFaktur"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = " Sales Order"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPO_Fill_Panel.ResumeLayout(False)
        CType(Me.GridFak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSFAK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTFak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.CEdtPPNB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtBayar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboCus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtPPN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtGTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtDisc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CEdtDiscA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
