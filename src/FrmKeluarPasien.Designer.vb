Partial Class FrmKeluar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbarsManager1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbarsManager1_Toolbars_Dock_Area_Left")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("new")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("save")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("delete")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("print")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("exit")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("new")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("save")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("delete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("print")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("exit")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("print", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nomor")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("JenisCustomerId")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartemenId")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CustomerId")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Alamat")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuplierId")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Suplier")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoOrder")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Konsinyasi")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Keterangan")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tanggal Keluar")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Jam")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTerima")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TerimaId")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tanggal Terima")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TerimaDetailId")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BarangId")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Barang")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Satuan")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Jumlah Masuk")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Harga Masuk")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HargaSatuanId")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TotalNilaiPakai")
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
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me.GridKeluar = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DSKeluar = New System.Data.DataSet()
        Me.DTKeluar = New System.Data.DataTable()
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
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBoxPO = New System.Windows.Forms.MaskedTextBox()
        Me.CBoKe1 = New System.Windows.Forms.ComboBox()
        Me.CBoJenis = New System.Windows.Forms.ComboBox()
        Me.CboKe = New Infragistics.Win.UltraWinGrid.UltraCombo()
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
        Me.DataColumn25 = New System.Data.DataColumn()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPO_Fill_Panel.SuspendLayout()
        CType(Me.GridKeluar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSKeluar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTKeluar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.CboKe, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(856, 31)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(20, 20)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = False
        UltraToolbarsManager1_Toolbars_Dock_Area_Left.DockedColumn = 0
        UltraToolbarsManager1_Toolbars_Dock_Area_Left.DockedRow = 0
        UltraToolbarsManager1_Toolbars_Dock_Area_Left.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6})
        UltraToolbarsManager1_Toolbars_Dock_Area_Left.Text = "UltraToolbarsManager1_Toolbars_Dock_Area_Left"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbarsManager1_Toolbars_Dock_Area_Left})
        Appearance10.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        ButtonTool1.SharedPropsInternal.Caption = "New"
        ButtonTool1.SharedPropsInternal.Shortcut = CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N, System.Windows.Forms.Shortcut)
        ButtonTool1.SharedPropsInternal.ToolTipText = "New (Alt+N)"
        Appearance2.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool7.SharedPropsInternal.Caption = "Save"
        ButtonTool7.SharedPropsInternal.Shortcut = CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S, System.Windows.Forms.Shortcut)
        ButtonTool7.SharedPropsInternal.ToolTipText = "Save (Alt+S)"
        Appearance3.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool8.SharedPropsInternal.Caption = "Delete"
        ButtonTool8.SharedPropsInternal.Shortcut = CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D, System.Windows.Forms.Shortcut)
        ButtonTool8.SharedPropsInternal.ToolTipText = "Delete (Alt+D)"
        Appearance4.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool9.SharedPropsInternal.Caption = "Print"
        ButtonTool9.SharedPropsInternal.Shortcut = CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P, System.Windows.Forms.Shortcut)
        ButtonTool9.SharedPropsInternal.ToolTipText = "Print (Alt+P)"
        Appearance5.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool10.SharedPropsInternal.Caption = "Exit"
        ButtonTool10.SharedPropsInternal.Shortcut = CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E, System.Windows.Forms.Shortcut)
        ButtonTool10.SharedPropsInternal.ToolTipText = "Exit (Alt+E)"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarMgr.UseLargeImagesOnMenu = True
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 389)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(856, 10)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 358)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(856, 31)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 358)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GridKeluar)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(0, 31)
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(856, 358)
        Me.FrmPO_Fill_Panel.TabIndex = 3
        '
        'GridKeluar
        '
        Me.GridKeluar.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GridKeluar.ContextMenuStrip = Me.CMnProduk
        Me.GridKeluar.DataMember = "print"
        Me.GridKeluar.DataSource = Me.DSKeluar
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance6.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridKeluar.DisplayLayout.Appearance = Appearance6
        UltraGridBand1.ColHeaderLines = 2
        Appearance7.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance7
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 111
        UltraGridColumn2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Appearance8.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance8
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = 125
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance9
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 102
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance11
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 109
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        UltraGridColumn5.CellAppearance = Appearance13
        Appearance12.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance12
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn5.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn5.MaskInput = "nnnnnnnnnn"
        UltraGridColumn5.Width = 121
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        UltraGridColumn6.CellAppearance = Appearance15
        Appearance14.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance14
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn6.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn6.MaskInput = "nnnnnnnnnn"
        UltraGridColumn6.Width = 131
        Appearance16.TextHAlignAsString = "Left"
        UltraGridColumn7.Header.Appearance = Appearance16
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn7.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn7.MaskInput = "nnnnnnnnnn"
        UltraGridColumn7.Width = 116
        Appearance17.TextHAlignAsString = "Left"
        UltraGridColumn8.Header.Appearance = Appearance17
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn8.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn8.MaskInput = "nnnnnnnnnn"
        UltraGridColumn8.Width = 90
        Appearance18.TextHAlignAsString = "Left"
        UltraGridColumn9.Header.Appearance = Appearance18
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Width = 75
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        UltraGridColumn10.CellAppearance = Appearance19
        Appearance20.TextHAlignAsString = "Left"
        UltraGridColumn10.Header.Appearance = Appearance20
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Width = 60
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
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        UltraGridColumn21.CellAppearance = Appearance21
        Appearance22.TextHAlignAsString = "Left"
        UltraGridColumn21.Header.Appearance = Appearance22
        UltraGridColumn21.Header.VisiblePosition = 20
        UltraGridColumn21.Width = 62
        UltraGridColumn22.Header.VisiblePosition = 21
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 22
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.VisiblePosition = 23
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.Header.VisiblePosition = 24
        UltraGridColumn25.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25})
        Me.GridKeluar.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridKeluar.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridKeluar.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance23.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.GridKeluar.DisplayLayout.GroupByBox.Appearance = Appearance23
        Appearance24.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridKeluar.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance24
        Me.GridKeluar.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance25.BackColor2 = System.Drawing.SystemColors.Control
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridKeluar.DisplayLayout.GroupByBox.PromptAppearance = Appearance25
        Me.GridKeluar.DisplayLayout.MaxColScrollRegions = 1
        Me.GridKeluar.DisplayLayout.MaxRowScrollRegions = 1
        Appearance26.BackColor = System.Drawing.SystemColors.Window
        Appearance26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridKeluar.DisplayLayout.Override.ActiveCellAppearance = Appearance26
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridKeluar.DisplayLayout.Override.ActiveRowAppearance = Appearance27
        Me.GridKeluar.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridKeluar.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Me.GridKeluar.DisplayLayout.Override.CardAreaAppearance = Appearance28
        Appearance29.BackColor = System.Drawing.Color.Honeydew
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Appearance29.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridKeluar.DisplayLayout.Override.CellAppearance = Appearance29
        Me.GridKeluar.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GridKeluar.DisplayLayout.Override.CellPadding = 1
        Appearance30.FontData.BoldAsString = "True"
        Me.GridKeluar.DisplayLayout.Override.EditCellAppearance = Appearance30
        Appearance31.BackColor = System.Drawing.SystemColors.Control
        Appearance31.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance31.BorderColor = System.Drawing.SystemColors.Window
        Me.GridKeluar.DisplayLayout.Override.GroupByRowAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.Color.RoyalBlue
        Appearance32.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance32.TextHAlignAsString = "Left"
        Me.GridKeluar.DisplayLayout.Override.HeaderAppearance = Appearance32
        Me.GridKeluar.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridKeluar.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Standard
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Appearance33.BorderColor = System.Drawing.Color.Silver
        Me.GridKeluar.DisplayLayout.Override.RowAppearance = Appearance33
        Me.GridKeluar.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance34.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridKeluar.DisplayLayout.Override.SelectedRowAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridKeluar.DisplayLayout.Override.TemplateAddRowAppearance = Appearance35
        Me.GridKeluar.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridKeluar.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridKeluar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridKeluar.Location = New System.Drawing.Point(12, 156)
        Me.GridKeluar.Margin = New System.Windows.Forms.Padding(0)
        Me.GridKeluar.Name = "GridKeluar"
        Me.GridKeluar.Size = New System.Drawing.Size(829, 201)
        Me.GridKeluar.TabIndex = 6
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)
        '
        'DSKeluar
        '
        Me.DSKeluar.DataSetName = "NewDataSet"
        Me.DSKeluar.Tables.AddRange(New System.Data.DataTable() {Me.DTKeluar})
        '
        'DTKeluar
        '
        ' After the designer's 25: the columns the form's code reads by key.
        Me.DTKeluar.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn13, Me.DataColumn6, Me.DataColumn5, Me.DataColumn7, Me.DataColumn11, Me.DataColumn12, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25,
            New System.Data.DataColumn("nm_id") With {.DefaultValue = ""}, New System.Data.DataColumn("Op") With {.DefaultValue = ""}, New System.Data.DataColumn("Qty") With {.DefaultValue = "0"}, New System.Data.DataColumn("ke_id") With {.DefaultValue = ""},
            New System.Data.DataColumn("noselect") With {.DefaultValue = "0"}, New System.Data.DataColumn("nmr") With {.DefaultValue = ""}, New System.Data.DataColumn("kdbrg") With {.DefaultValue = ""}, New System.Data.DataColumn("nmbrg") With {.DefaultValue = ""},
            New System.Data.DataColumn("harga") With {.DefaultValue = "0"}, New System.Data.DataColumn("nmsat") With {.DefaultValue = ""}, New System.Data.DataColumn("qout") With {.DefaultValue = "0"}, New System.Data.DataColumn("qxout") With {.DefaultValue = "0"},
            New System.Data.DataColumn("kdrak") With {.DefaultValue = ""}, New System.Data.DataColumn("qty0") With {.DefaultValue = "0"}, New System.Data.DataColumn("qty1") With {.DefaultValue = "0"}, New System.Data.DataColumn("qty2") With {.DefaultValue = "0"},
            New System.Data.DataColumn("qty3") With {.DefaultValue = "0"}, New System.Data.DataColumn("jumlah") With {.DefaultValue = "0"}, New System.Data.DataColumn("harga_r") With {.DefaultValue = ""}, New System.Data.DataColumn("masa") With {.DefaultValue = "0"},
            New System.Data.DataColumn("nilai_r") With {.DefaultValue = "0"}, New System.Data.DataColumn("fvchnama") With {.DefaultValue = ""}, New System.Data.DataColumn("kode_item") With {.DefaultValue = ""}, New System.Data.DataColumn("terima") With {.DefaultValue = "0"},
            New System.Data.DataColumn("qtysj") With {.DefaultValue = "0"}, New System.Data.DataColumn("terimax") With {.DefaultValue = "0"}, New System.Data.DataColumn("qtyx") With {.DefaultValue = "0"}, New System.Data.DataColumn("noref") With {.DefaultValue = ""},
            New System.Data.DataColumn("nmgudang") With {.DefaultValue = ""}, New System.Data.DataColumn("nmcustomer") With {.DefaultValue = ""}, New System.Data.DataColumn("qtystk") With {.DefaultValue = "0"}, New System.Data.DataColumn("stok") With {.DefaultValue = "0"},
            New System.Data.DataColumn("t_pengiriman") With {.DefaultValue = ""}, New System.Data.DataColumn("qty_v") With {.DefaultValue = "0"}, New System.Data.DataColumn("terima_v") With {.DefaultValue = "0"}, New System.Data.DataColumn("keno") With {.DefaultValue = "0"},
            New System.Data.DataColumn("No.PO") With {.DefaultValue = ""}, New System.Data.DataColumn("kdbarang") With {.DefaultValue = ""}, New System.Data.DataColumn("banyak") With {.DefaultValue = "0"}, New System.Data.DataColumn("unit") With {.DefaultValue = ""},
            New System.Data.DataColumn("faktor") With {.DefaultValue = "0"}, New System.Data.DataColumn("banyakasli") With {.DefaultValue = "0"}, New System.Data.DataColumn("unitasli") With {.DefaultValue = ""}, New System.Data.DataColumn("jml") With {.DefaultValue = "0"},
            New System.Data.DataColumn("isjudul") With {.DefaultValue = ""}, New System.Data.DataColumn("isupplier") With {.DefaultValue = ""}, New System.Data.DataColumn("ctr") With {.DefaultValue = "0"}})
        Me.DTKeluar.TableName = "print"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Nomor"
        Me.DataColumn1.ColumnName = "Nomor"
        Me.DataColumn1.MaxLength = 20
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "JenisCustomerId"
        Me.DataColumn2.ColumnName = "JenisCustomerId"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "DepartemenId"
        Me.DataColumn3.ColumnName = "DepartemenId"
        Me.DataColumn3.DefaultValue = ""
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "CustomerId"
        Me.DataColumn4.ColumnName = "CustomerId"
        Me.DataColumn4.DefaultValue = ""
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Nama"
        Me.DataColumn8.ColumnName = "Nama"
        Me.DataColumn8.DataType = GetType(Decimal)
        Me.DataColumn8.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Alamat"
        Me.DataColumn9.ColumnName = "Alamat"
        Me.DataColumn9.DataType = GetType(Decimal)
        Me.DataColumn9.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "SuplierId"
        Me.DataColumn10.ColumnName = "SuplierId"
        Me.DataColumn10.DataType = GetType(Decimal)
        Me.DataColumn10.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "Suplier"
        Me.DataColumn13.ColumnName = "Suplier"
        Me.DataColumn13.DataType = GetType(Decimal)
        Me.DataColumn13.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "NoOrder"
        Me.DataColumn6.DefaultValue = ""
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Konsinyasi"
        Me.DataColumn5.DefaultValue = ""
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Keterangan"
        Me.DataColumn7.DefaultValue = ""
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "Tanggal Keluar"
        Me.DataColumn11.DefaultValue = ""
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "Jam"
        Me.DataColumn12.DataType = GetType(Decimal)
        Me.DataColumn12.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "NoTerima"
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "TerimaId"
        Me.DataColumn15.DefaultValue = ""
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "Tanggal Terima"
        Me.DataColumn16.DefaultValue = ""
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "TerimaDetailId"
        Me.DataColumn17.DataType = GetType(Short)
        Me.DataColumn17.DefaultValue = CType(0, Short)
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "BarangId"
        Me.DataColumn18.DataType = GetType(Short)
        Me.DataColumn18.DefaultValue = CType(0, Short)
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "Kode"
        Me.DataColumn19.DataType = GetType(Short)
        Me.DataColumn19.DefaultValue = CType(0, Short)
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "Barang"
        Me.DataColumn20.DataType = GetType(Decimal)
        Me.DataColumn20.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn21
        '
        Me.DataColumn21.Caption = "Satuan"
        Me.DataColumn21.ColumnName = "Satuan"
        Me.DataColumn21.DefaultValue = ""
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "Jumlah Masuk"
        Me.DataColumn22.DefaultValue = ""
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "Harga Masuk"
        Me.DataColumn23.DataType = GetType(Decimal)
        Me.DataColumn23.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "HargaSatuanId"
        Me.DataColumn24.DataType = GetType(Decimal)
        Me.DataColumn24.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance36.BackColor = System.Drawing.Color.AliceBlue
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Gbox1.Appearance = Appearance36
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.TBoxPO)
        Me.Gbox1.Controls.Add(Me.CBoKe1)
        Me.Gbox1.Controls.Add(Me.CBoJenis)
        Me.Gbox1.Controls.Add(Me.CboKe)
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
        Appearance37.FontData.SizeInPoints = 9.0!
        Me.Gbox1.HeaderAppearance = Appearance37
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Gbox1.Location = New System.Drawing.Point(12, 23)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(0)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(829, 127)
        Me.Gbox1.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(468, 11)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 102
        Me.Label5.Tag = "1"
        Me.Label5.Text = "PO "
        '
        'TBoxPO
        '
        Me.TBoxPO.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxPO.Enabled = False
        Me.TBoxPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxPO.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxPO.Location = New System.Drawing.Point(607, 8)
        Me.TBoxPO.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxPO.Mask = "AAAAAAAAAAAAAAAAAAAA"
        Me.TBoxPO.Name = "TBoxPO"
        Me.TBoxPO.Size = New System.Drawing.Size(121, 21)
        Me.TBoxPO.TabIndex = 2
        Me.TBoxPO.Tag = "1"
        '
        'CBoKe1
        '
        Me.CBoKe1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBoKe1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBoKe1.BackColor = System.Drawing.Color.Honeydew
        Me.CBoKe1.Enabled = False
        Me.CBoKe1.FormattingEnabled = False
        Me.CBoKe1.Items.AddRange(New Object() {"Gudang", "Sterilisasi", "Gudang Diet"})
        Me.CBoKe1.Location = New System.Drawing.Point(98, 100)
        Me.CBoKe1.Margin = New System.Windows.Forms.Padding(1)
        Me.CBoKe1.Name = "CBoKe1"
        Me.CBoKe1.Size = New System.Drawing.Size(121, 21)
        Me.CBoKe1.TabIndex = 6
        Me.CBoKe1.Text = "Gudang"
        '
        'CBoJenis
        '
        Me.CBoJenis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CBoJenis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBoJenis.BackColor = System.Drawing.Color.Honeydew
        Me.CBoJenis.FormattingEnabled = False
        Me.CBoJenis.Items.AddRange(New Object() {"RJ", "MI", "IPD", "IPO"})
        Me.CBoJenis.Location = New System.Drawing.Point(461, 31)
        Me.CBoJenis.Margin = New System.Windows.Forms.Padding(1)
        Me.CBoJenis.Name = "CBoJenis"
        Me.CBoJenis.Size = New System.Drawing.Size(121, 21)
        Me.CBoJenis.TabIndex = 5
        Me.CBoJenis.Text = "RJ"
        '
        'CboKe
        '
        Appearance38.BackColor = System.Drawing.Color.Honeydew
        Me.CboKe.Appearance = Appearance38
        Me.CboKe.AutoCompleteIgnoreDiacritics = False
        Me.CboKe.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Appearance39.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CboKe.DisplayLayout.Appearance = Appearance39
        Me.CboKe.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboKe.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance40.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance40.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance40.BorderColor = System.Drawing.SystemColors.Window
        Me.CboKe.DisplayLayout.GroupByBox.Appearance = Appearance40
        Appearance41.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboKe.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance41
        Me.CboKe.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance42.BackColor2 = System.Drawing.SystemColors.Control
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboKe.DisplayLayout.GroupByBox.PromptAppearance = Appearance42
        Me.CboKe.DisplayLayout.MaxColScrollRegions = 1
        Me.CboKe.DisplayLayout.MaxRowScrollRegions = 1
        Appearance43.BackColor = System.Drawing.SystemColors.Window
        Appearance43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CboKe.DisplayLayout.Override.ActiveCellAppearance = Appearance43
        Appearance44.BackColor = System.Drawing.SystemColors.Highlight
        Appearance44.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CboKe.DisplayLayout.Override.ActiveRowAppearance = Appearance44
        Me.CboKe.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboKe.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance45.BackColor = System.Drawing.SystemColors.Window
        Me.CboKe.DisplayLayout.Override.CardAreaAppearance = Appearance45
        Appearance46.BorderColor = System.Drawing.Color.Silver
        Appearance46.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CboKe.DisplayLayout.Override.CellAppearance = Appearance46
        Me.CboKe.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CboKe.DisplayLayout.Override.CellPadding = 0
        Appearance47.BackColor = System.Drawing.SystemColors.Control
        Appearance47.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance47.BorderColor = System.Drawing.SystemColors.Window
        Me.CboKe.DisplayLayout.Override.GroupByRowAppearance = Appearance47
        Appearance48.TextHAlignAsString = "Left"
        Me.CboKe.DisplayLayout.Override.HeaderAppearance = Appearance48
        Me.CboKe.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CboKe.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Standard
        Appearance49.BackColor = System.Drawing.SystemColors.Window
        Appearance49.BorderColor = System.Drawing.Color.Silver
        Me.CboKe.DisplayLayout.Override.RowAppearance = Appearance49
        Me.CboKe.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance50.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CboKe.DisplayLayout.Override.TemplateAddRowAppearance = Appearance50
        Me.CboKe.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CboKe.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CboKe.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
        Me.CboKe.Location = New System.Drawing.Point(461, 8)
        Me.CboKe.Margin = New System.Windows.Forms.Padding(0)
        Me.CboKe.Name = "CboKe"
        Me.CboKe.Size = New System.Drawing.Size(121, 21)
        Me.CboKe.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(608, 34)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Tag = "1"
        Me.Label4.Text = "No."
        '
        'TBoxNo1
        '
        Me.TBoxNo1.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo1.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo1.Location = New System.Drawing.Point(640, 31)
        Me.TBoxNo1.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxNo1.Mask = "AAAAAAAAAA"
        Me.TBoxNo1.Name = "TBoxNo1"
        Me.TBoxNo1.Size = New System.Drawing.Size(96, 21)
        Me.TBoxNo1.TabIndex = 7
        Me.TBoxNo1.Tag = "1"
        '
        'TBoxCons1
        '
        Me.TBoxCons1.Enabled = False
        Me.TBoxCons1.Location = New System.Drawing.Point(736, 31)
        Me.TBoxCons1.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxCons1.Name = "TBoxCons1"
        Me.TBoxCons1.Size = New System.Drawing.Size(80, 21)
        Me.TBoxCons1.TabIndex = 8
        Me.TBoxCons1.Tag = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(15, 101)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 97
        Me.Label3.Tag = "1"
        Me.Label3.Text = "Ke"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(15, 123)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "Keterangan"
        '
        'TBoxKet
        '
        Me.TBoxKet.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKet.Location = New System.Drawing.Point(98, 120)
        Me.TBoxKet.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxKet.Multiline = True
        Me.TBoxKet.Name = "TBoxKet"
        Me.TBoxKet.Size = New System.Drawing.Size(717, 21)
        Me.TBoxKet.TabIndex = 10
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd-MM-yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(98, 31)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(0)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(121, 21)
        Me.DtpTgl.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(15, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Tgl."
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(98, 8)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxNo.Mask = "AAAAAAAAAA"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(96, 21)
        Me.TBoxNo.TabIndex = 0
        Me.TBoxNo.Tag = "1"
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(194, 8)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(24, 21)
        Me.TBoxCons.TabIndex = 1
        Me.TBoxCons.Tag = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(15, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 89
        Me.Label1.Tag = "1"
        Me.Label1.Text = "No. Bukti"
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
        Me.TTips.ToolTipTitle = "Information"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "TotalNilaiPakai"
        Me.DataColumn25.DataType = GetType(Decimal)
        Me.DataColumn25.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'FrmKeluar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(856, 399)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmKeluar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Barang Keluar"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPO_Fill_Panel.ResumeLayout(False)
        CType(Me.GridKeluar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSKeluar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTKeluar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.CboKe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
