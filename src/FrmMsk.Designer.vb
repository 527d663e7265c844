Partial Class FrmMsk
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("FrmMasuk_Toolbars_Dock_Area_Left")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cari")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cari")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblItemMasuk", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NamaBahanH")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KodeH")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BKHGOL")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Stok")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Total")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sisa")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nilai")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KeteranganBahan")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KodeSatuan")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NamaSatuan")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Noref")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyAsal")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("QtyNIEK")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoteBahan")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoteUniq")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PO")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LvCod")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FgAutoM")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Value_So")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JmlMinta")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KonversiM")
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
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me.GridMasuk = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DSMasuk = New System.Data.DataSet()
        Me.DTMasuk = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxSPK = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CBoDari1 = New System.Windows.Forms.ComboBox()
        Me.TBoxSj = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CBoJenis = New System.Windows.Forms.ComboBox()
        Me.CboLokasi = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CBoDari = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBoxNo1 = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBoxKet = New System.Windows.Forms.TextBox()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Btnstok = New System.Windows.Forms.Button()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPO_Fill_Panel.SuspendLayout()
        CType(Me.GridMasuk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSMasuk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTMasuk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.CboLokasi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CBoDari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_FrmMasuk_Toolbars_Dock_Area_Top
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmMasuk_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(768, 29)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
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
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(24, 24)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "FrmMasuk_Toolbars_Dock_Area_Left"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = My.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedPropsInternal.Caption = "Cari"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool6.SharedPropsInternal.ToolTipText = "Tambah Kata Sandi"
        Appearance3.Image = My.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedPropsInternal.Caption = "Save"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool7.SharedPropsInternal.ToolTipText = "Simpan"
        Appearance4.Image = My.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedPropsInternal.Caption = "Delete"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool8.SharedPropsInternal.ToolTipText = "Hapus "
        Appearance5.Image = My.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool9.SharedPropsInternal.Caption = "Print"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool9.SharedPropsInternal.ToolTipText = "Cetak"
        Appearance6.Image = My.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool10.SharedPropsInternal.Caption = "Exit"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        ButtonTool10.SharedPropsInternal.ToolTipText = "Keluar"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarMgr.UseLargeImagesOnMenu = True
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 470)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(768, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 29)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 441)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(768, 29)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 441)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GridMasuk)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(0, 29)
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(768, 441)
        Me.FrmPO_Fill_Panel.TabIndex = 4
        '
        'GridMasuk
        '
        Me.GridMasuk.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridMasuk.ContextMenuStrip = Me.CMnProduk
        Me.GridMasuk.DataMember = "TblItemMasuk"
        Me.GridMasuk.DataSource = Me.DSMasuk
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridMasuk.DisplayLayout.Appearance = Appearance7
        UltraGridBand1.ColHeaderLines = 2
        Appearance8.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance8
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 160
        UltraGridColumn2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance9
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = 1
        Appearance10.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance10
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 224
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance11
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 92
        Appearance12.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        UltraGridColumn5.CellAppearance = Appearance12
        Appearance13.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance13
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn5.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn5.MaskInput = "00"
        UltraGridColumn5.Width = 96
        Appearance14.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        UltraGridColumn6.CellAppearance = Appearance14
        Appearance15.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance15
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn6.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn6.MaskInput = "00"
        UltraGridColumn6.Width = 98
        Appearance16.TextHAlignAsString = "Left"
        UltraGridColumn7.Header.Appearance = Appearance16
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn7.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn7.MaskInput = "00"
        UltraGridColumn7.Width = 147
        Appearance17.TextHAlignAsString = "Left"
        UltraGridColumn8.Header.Appearance = Appearance17
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn8.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn8.MaskInput = "00"
        UltraGridColumn8.Width = 83
        Appearance18.TextHAlignAsString = "Left"
        UltraGridColumn9.Header.Appearance = Appearance18
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Width = 105
        Appearance19.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        UltraGridColumn10.CellAppearance = Appearance19
        Appearance20.TextHAlignAsString = "Left"
        UltraGridColumn10.Header.Appearance = Appearance20
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Width = 46
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 13
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 14
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.Header.VisiblePosition = 15
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.Header.VisiblePosition = 16
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.Header.VisiblePosition = 17
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 18
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.Header.VisiblePosition = 19
        UltraGridColumn20.Hidden = True
        Appearance21.TextHAlignAsString = "Left"
        UltraGridColumn21.Header.Appearance = Appearance21
        UltraGridColumn21.Header.VisiblePosition = 20
        UltraGridColumn21.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn21.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
        UltraGridColumn21.MaskInput = "nnn,nnn,nnn.nn"
        UltraGridColumn21.Width = 101
        UltraGridColumn22.Header.VisiblePosition = 21
        UltraGridColumn22.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22})
        Me.GridMasuk.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridMasuk.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridMasuk.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance22.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.GridMasuk.DisplayLayout.GroupByBox.Appearance = Appearance22
        Appearance23.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridMasuk.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance23
        Me.GridMasuk.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackColor2 = System.Drawing.SystemColors.Control
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridMasuk.DisplayLayout.GroupByBox.PromptAppearance = Appearance24
        Me.GridMasuk.DisplayLayout.MaxColScrollRegions = 1
        Me.GridMasuk.DisplayLayout.MaxRowScrollRegions = 1
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridMasuk.DisplayLayout.Override.ActiveCellAppearance = Appearance25
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridMasuk.DisplayLayout.Override.ActiveRowAppearance = Appearance26
        Me.GridMasuk.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridMasuk.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Me.GridMasuk.DisplayLayout.Override.CardAreaAppearance = Appearance27
        Appearance28.BackColor = System.Drawing.Color.Honeydew
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Appearance28.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridMasuk.DisplayLayout.Override.CellAppearance = Appearance28
        Me.GridMasuk.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.GridMasuk.DisplayLayout.Override.CellPadding = 0
        Appearance29.FontData.BoldAsString = "True"
        Me.GridMasuk.DisplayLayout.Override.EditCellAppearance = Appearance29
        Appearance30.BackColor = System.Drawing.SystemColors.Control
        Appearance30.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance30.BorderColor = System.Drawing.SystemColors.Window
        Me.GridMasuk.DisplayLayout.Override.GroupByRowAppearance = Appearance30
        Appearance31.BackColor = System.Drawing.Color.RoyalBlue
        Appearance31.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance31.TextHAlignAsString = "Center"
        Me.GridMasuk.DisplayLayout.Override.HeaderAppearance = Appearance31
        Me.GridMasuk.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridMasuk.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.BorderColor = System.Drawing.Color.Silver
        Me.GridMasuk.DisplayLayout.Override.RowAppearance = Appearance32
        Me.GridMasuk.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridMasuk.DisplayLayout.Override.TemplateAddRowAppearance = Appearance33
        Me.GridMasuk.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridMasuk.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridMasuk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMasuk.Location = New System.Drawing.Point(0, 181)
        Me.GridMasuk.Margin = New System.Windows.Forms.Padding(0)
        Me.GridMasuk.Name = "GridMasuk"
        Me.GridMasuk.Size = New System.Drawing.Size(768, 260)
        Me.GridMasuk.TabIndex = 1
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)
        '
        'DSMasuk
        '
        Me.DSMasuk.DataSetName = "TBKMasuk"
        Me.DSMasuk.Tables.AddRange(New System.Data.DataTable() {Me.DTMasuk})
        '
        'DTMasuk
        '
        Me.DTMasuk.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn13, Me.DataColumn6, Me.DataColumn5, Me.DataColumn7, Me.DataColumn11, Me.DataColumn12, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22})
        Me.DTMasuk.TableName = "TblItemMasuk"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "KODE"
        Me.DataColumn1.ColumnName = "Kode"
        Me.DataColumn1.DefaultValue = ""
        Me.DataColumn1.MaxLength = 20
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "NAMA BahanH"
        Me.DataColumn2.ColumnName = "NamaBahanH"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "KODEH"
        Me.DataColumn3.ColumnName = "KodeH"
        Me.DataColumn3.DefaultValue = ""
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "BKHGOL"
        Me.DataColumn4.ColumnName = "BKHGOL"
        Me.DataColumn4.DefaultValue = ""
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Stok"
        Me.DataColumn8.ColumnName = "Stok"
        Me.DataColumn8.DataType = GetType(Decimal)
        Me.DataColumn8.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Total"
        Me.DataColumn9.ColumnName = "Total"
        Me.DataColumn9.DataType = GetType(Decimal)
        Me.DataColumn9.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Sisa"
        Me.DataColumn10.ColumnName = "Sisa"
        Me.DataColumn10.DataType = GetType(Decimal)
        Me.DataColumn10.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "NILAI"
        Me.DataColumn13.ColumnName = "Nilai"
        Me.DataColumn13.DataType = GetType(Decimal)
        Me.DataColumn13.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "KeteranganBahan"
        Me.DataColumn6.DefaultValue = ""
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "KodeSatuan"
        Me.DataColumn5.DefaultValue = ""
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "NamaSatuan"
        Me.DataColumn7.DefaultValue = ""
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "Noref"
        Me.DataColumn11.DefaultValue = ""
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "QtyAsal"
        Me.DataColumn12.DataType = GetType(Decimal)
        Me.DataColumn12.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "QtyNIEK"
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "NoteBahan"
        Me.DataColumn15.DefaultValue = ""
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "NoteUniq"
        Me.DataColumn16.DefaultValue = ""
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "PO"
        Me.DataColumn17.DataType = GetType(Short)
        Me.DataColumn17.DefaultValue = CType(2, Short)
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "LvCod"
        Me.DataColumn18.DataType = GetType(Short)
        Me.DataColumn18.DefaultValue = CType(1, Short)
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "FgAutoM"
        Me.DataColumn19.DataType = GetType(Short)
        Me.DataColumn19.DefaultValue = CType(0, Short)
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "Value_So"
        Me.DataColumn20.DataType = GetType(Decimal)
        Me.DataColumn20.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn21
        '
        Me.DataColumn21.Caption = "Qty PO"
        Me.DataColumn21.ColumnName = "JmlMinta"
        Me.DataColumn21.DataType = GetType(Decimal)
        Me.DataColumn21.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "KonversiM"
        Me.DataColumn22.DataType = GetType(Decimal)
        Me.DataColumn22.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.AliceBlue
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance34
        Me.Gbox1.Controls.Add(Me.TBoxSPK)
        Me.Gbox1.Controls.Add(Me.Label16)
        Me.Gbox1.Controls.Add(Me.CBoDari1)
        Me.Gbox1.Controls.Add(Me.TBoxSj)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.CBoJenis)
        Me.Gbox1.Controls.Add(Me.CboLokasi)
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.CBoDari)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.TBoxNo1)
        Me.Gbox1.Controls.Add(Me.TBoxCons1)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance35.FontData.SizeInPoints = 10.0!
        Me.Gbox1.HeaderAppearance = Appearance35
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Gbox1.Location = New System.Drawing.Point(0, 0)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(0)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(768, 178)
        Me.Gbox1.TabIndex = 0
        '
        'TBoxSPK
        '
        Me.TBoxSPK.Enabled = False
        Me.TBoxSPK.Location = New System.Drawing.Point(107, 95)
        Me.TBoxSPK.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxSPK.MaxLength = 30
        Me.TBoxSPK.Name = "TBoxSPK"
        Me.TBoxSPK.Size = New System.Drawing.Size(149, 20)
        Me.TBoxSPK.TabIndex = 4
        Me.TBoxSPK.Tag = "1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label16.Location = New System.Drawing.Point(3, 95)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 18)
        Me.Label16.TabIndex = 29
        Me.Label16.Tag = "1"
        Me.Label16.Text = "SPK"
        '
        'CBoDari1
        '
        Me.CBoDari1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBoDari1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBoDari1.BackColor = System.Drawing.Color.Honeydew
        Me.CBoDari1.Enabled = False
        Me.CBoDari1.FormattingEnabled = True
        Me.CBoDari1.Items.AddRange(New Object() {"ARSIP", "KANTOR", "PABRIK"})
        Me.CBoDari1.Location = New System.Drawing.Point(630, 27)
        Me.CBoDari1.Margin = New System.Windows.Forms.Padding(0)
        Me.CBoDari1.Name = "CBoDari1"
        Me.CBoDari1.Size = New System.Drawing.Size(126, 21)
        Me.CBoDari1.TabIndex = 14
        Me.CBoDari1.Text = "ARSIP"
        '
        'TBoxSj
        '
        Me.TBoxSj.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxSj.Location = New System.Drawing.Point(107, 70)
        Me.TBoxSj.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxSj.Name = "TBoxSj"
        Me.TBoxSj.Size = New System.Drawing.Size(149, 20)
        Me.TBoxSj.TabIndex = 3
        Me.TBoxSj.Tag = "1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(3, 71)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 18)
        Me.Label6.TabIndex = 26
        Me.Label6.Tag = "1"
        Me.Label6.Text = "Nomor SJ"
        '
        'CBoJenis
        '
        Me.CBoJenis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBoJenis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBoJenis.BackColor = System.Drawing.Color.Honeydew
        Me.CBoJenis.FormattingEnabled = True
        Me.CBoJenis.Items.AddRange(New Object() {"FULL", "KONVERSI", "HIDENNIE", "MAGIC"})
        Me.CBoJenis.Location = New System.Drawing.Point(310, 72)
        Me.CBoJenis.Margin = New System.Windows.Forms.Padding(0)
        Me.CBoJenis.Name = "CBoJenis"
        Me.CBoJenis.Size = New System.Drawing.Size(127, 21)
        Me.CBoJenis.TabIndex = 13
        Me.CBoJenis.Text = "FULL"
        '
        'CboLokasi
        '
        Appearance36.BackColor = System.Drawing.Color.Honeydew
        Me.CboLokasi.Appearance = Appearance36
        Me.CboLokasi.AutoCompleteIgnoreDiacritics = False
        Me.CboLokasi.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CboLokasi.DisplayLayout.Appearance = Appearance37
        Me.CboLokasi.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboLokasi.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance38.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance38.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.BorderColor = System.Drawing.SystemColors.Window
        Me.CboLokasi.DisplayLayout.GroupByBox.Appearance = Appearance38
        Appearance39.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboLokasi.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance39
        Me.CboLokasi.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance40.BackColor2 = System.Drawing.SystemColors.Control
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboLokasi.DisplayLayout.GroupByBox.PromptAppearance = Appearance40
        Me.CboLokasi.DisplayLayout.MaxColScrollRegions = 1
        Me.CboLokasi.DisplayLayout.MaxRowScrollRegions = 1
        Appearance41.BackColor = System.Drawing.SystemColors.Window
        Appearance41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CboLokasi.DisplayLayout.Override.ActiveCellAppearance = Appearance41
        Appearance42.BackColor = System.Drawing.SystemColors.Highlight
        Appearance42.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CboLokasi.DisplayLayout.Override.ActiveRowAppearance = Appearance42
        Me.CboLokasi.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboLokasi.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance43.BackColor = System.Drawing.SystemColors.Window
        Me.CboLokasi.DisplayLayout.Override.CardAreaAppearance = Appearance43
        Appearance44.BorderColor = System.Drawing.Color.Silver
        Appearance44.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CboLokasi.DisplayLayout.Override.CellAppearance = Appearance44
        Me.CboLokasi.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.CboLokasi.DisplayLayout.Override.CellPadding = 0
        Appearance45.BackColor = System.Drawing.SystemColors.Control
        Appearance45.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance45.BorderColor = System.Drawing.SystemColors.Window
        Me.CboLokasi.DisplayLayout.Override.GroupByRowAppearance = Appearance45
        Appearance46.TextHAlignAsString = "Center"
        Me.CboLokasi.DisplayLayout.Override.HeaderAppearance = Appearance46
        Me.CboLokasi.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CboLokasi.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance47.BackColor = System.Drawing.SystemColors.Window
        Appearance47.BorderColor = System.Drawing.Color.Silver
        Me.CboLokasi.DisplayLayout.Override.RowAppearance = Appearance47
        Me.CboLokasi.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance48.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CboLokasi.DisplayLayout.Override.TemplateAddRowAppearance = Appearance48
        Me.CboLokasi.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CboLokasi.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CboLokasi.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CboLokasi.Location = New System.Drawing.Point(628, 72)
        Me.CboLokasi.Margin = New System.Windows.Forms.Padding(0)
        Me.CboLokasi.Name = "CboLokasi"
        Me.CboLokasi.Size = New System.Drawing.Size(128, 20)
        Me.CboLokasi.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(521, 72)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 18)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Lokasi"
        '
        'CBoDari
        '
        Appearance49.BackColor = System.Drawing.Color.Honeydew
        Me.CBoDari.Appearance = Appearance49
        Me.CBoDari.AutoCompleteIgnoreDiacritics = False
        Me.CBoDari.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Appearance50.BackColor = System.Drawing.SystemColors.Window
        Appearance50.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoDari.DisplayLayout.Appearance = Appearance50
        Me.CBoDari.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CBoDari.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance51.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance51.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance51.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoDari.DisplayLayout.GroupByBox.Appearance = Appearance51
        Appearance52.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoDari.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance52
        Me.CBoDari.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance53.BackColor2 = System.Drawing.SystemColors.Control
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance53.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoDari.DisplayLayout.GroupByBox.PromptAppearance = Appearance53
        Me.CBoDari.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoDari.DisplayLayout.MaxRowScrollRegions = 1
        Appearance54.BackColor = System.Drawing.SystemColors.Window
        Appearance54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoDari.DisplayLayout.Override.ActiveCellAppearance = Appearance54
        Appearance55.BackColor = System.Drawing.SystemColors.Highlight
        Appearance55.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoDari.DisplayLayout.Override.ActiveRowAppearance = Appearance55
        Me.CBoDari.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CBoDari.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance56.BackColor = System.Drawing.SystemColors.Window
        Me.CBoDari.DisplayLayout.Override.CardAreaAppearance = Appearance56
        Appearance57.BorderColor = System.Drawing.Color.Silver
        Appearance57.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CBoDari.DisplayLayout.Override.CellAppearance = Appearance57
        Me.CBoDari.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.CBoDari.DisplayLayout.Override.CellPadding = 0
        Appearance58.BackColor = System.Drawing.SystemColors.Control
        Appearance58.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance58.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance58.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoDari.DisplayLayout.Override.GroupByRowAppearance = Appearance58
        Appearance59.TextHAlignAsString = "Center"
        Me.CBoDari.DisplayLayout.Override.HeaderAppearance = Appearance59
        Me.CBoDari.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CBoDari.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance60.BackColor = System.Drawing.SystemColors.Window
        Appearance60.BorderColor = System.Drawing.Color.Silver
        Me.CBoDari.DisplayLayout.Override.RowAppearance = Appearance60
        Me.CBoDari.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance61.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoDari.DisplayLayout.Override.TemplateAddRowAppearance = Appearance61
        Me.CBoDari.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoDari.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoDari.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoDari.Enabled = False
        Me.CBoDari.Location = New System.Drawing.Point(310, 95)
        Me.CBoDari.Margin = New System.Windows.Forms.Padding(0)
        Me.CBoDari.Name = "CBoDari"
        Me.CBoDari.Size = New System.Drawing.Size(127, 20)
        Me.CBoDari.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(523, 95)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 18)
        Me.Label4.TabIndex = 23
        Me.Label4.Tag = "1"
        Me.Label4.Text = "Dari"
        '
        'TBoxNo1
        '
        Me.TBoxNo1.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo1.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo1.Location = New System.Drawing.Point(383, 48)
        Me.TBoxNo1.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxNo1.Mask = "00.000.000/PO/00/0000"
        Me.TBoxNo1.Name = "TBoxNo1"
        Me.TBoxNo1.Size = New System.Drawing.Size(153, 20)
        Me.TBoxNo1.TabIndex = 11
        Me.TBoxNo1.Tag = "1"
        '
        'TBoxCons1
        '
        Me.TBoxCons1.Enabled = False
        Me.TBoxCons1.Location = New System.Drawing.Point(319, 48)
        Me.TBoxCons1.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxCons1.Name = "TBoxCons1"
        Me.TBoxCons1.Size = New System.Drawing.Size(62, 20)
        Me.TBoxCons1.TabIndex = 10
        Me.TBoxCons1.Tag = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(3, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 18)
        Me.Label3.TabIndex = 19
        Me.Label3.Tag = "1"
        Me.Label3.Text = "Nomor PO"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(521, 136)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 18)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Keterangan"
        '
        'TBoxKet
        '
        Me.TBoxKet.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKet.Location = New System.Drawing.Point(628, 97)
        Me.TBoxKet.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxKet.Multiline = True
        Me.TBoxKet.Name = "TBoxKet"
        Me.TBoxKet.Size = New System.Drawing.Size(128, 70)
        Me.TBoxKet.TabIndex = 18
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd/MM/yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(107, 117)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(0)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(149, 20)
        Me.DtpTgl.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(3, 117)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 18)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Tanggal Masuk"
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(383, 24)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxNo.Mask = "00.000.000/PO/00/0000"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(153, 20)
        Me.TBoxNo.TabIndex = 2
        Me.TBoxNo.Tag = "1"
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(319, 25)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(62, 20)
        Me.TBoxCons.TabIndex = 1
        Me.TBoxCons.Tag = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(3, 49)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 18)
        Me.Label1.TabIndex = 7
        Me.Label1.Tag = "1"
        Me.Label1.Text = "Nomor SO"
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 10000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 0
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "FORM MASUK : "
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'Btnstok
        '
        Me.Btnstok.Location = New System.Drawing.Point(161, 116)
        Me.Btnstok.Margin = New System.Windows.Forms.Padding(0)
        Me.Btnstok.Name = "Btnstok"
        Me.Btnstok.Size = New System.Drawing.Size(40, 26)
        Me.Btnstok.TabIndex = 32
        Me.Btnstok.Text = "&STOK"
        Me.Btnstok.UseVisualStyleBackColor = True
        '
        'FrmMsk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(768, 470)
        Me.Controls.Add(Me.Btnstok)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "FrmMsk"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "PEMBAYARAN"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPO_Fill_Panel.ResumeLayout(False)
        CType(Me.GridMasuk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSMasuk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTMasuk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.CboLokasi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CBoDari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
