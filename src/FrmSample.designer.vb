Partial Class FrmSample
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("TbA")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PO")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TbUpdate")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TbDelete")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TbPrint")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TbExit")
        Dim BtnSave As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PO")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim BtnDel As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TbUpdate")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim BtnPrint As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TbDelete")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim BtnExit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TbPrint")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TbExit")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxD1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxD2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxD3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxD4 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxD5 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxD6 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxD7 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxD8 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxT2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxT1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxJ5 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxJ1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxJ2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxJ3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxJ4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxFlute6 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxFlute3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxFlute4 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxFlute5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxFlute2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxFlute1 = New System.Windows.Forms.CheckBox()
        Me.CboCus = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.TBoxProdukNama = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TBoxKeterangan = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TboxPeraturan = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TboxMasalah = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBoxKelengkapan = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBoxWarna = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CBoxProses = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBoxJlh = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBoxUkuran = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBoxMaterial = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBoxProduk = New System.Windows.Forms.TextBox()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CBoJenis = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DtpDel = New System.Windows.Forms.DateTimePicker()
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DSCO = New System.Data.DataSet()
        Me.DTCO = New System.Data.DataTable()
        Me.DataColumn40 = New System.Data.DataColumn()
        Me.DataColumn41 = New System.Data.DataColumn()
        Me.DataColumn42 = New System.Data.DataColumn()
        Me.DataColumn43 = New System.Data.DataColumn()
        Me.DataColumn44 = New System.Data.DataColumn()
        Me.DataColumn45 = New System.Data.DataColumn()
        Me.DataColumn46 = New System.Data.DataColumn()
        Me.DataColumn47 = New System.Data.DataColumn()
        Me.DataColumn48 = New System.Data.DataColumn()
        Me.DataColumn49 = New System.Data.DataColumn()
        Me.DataColumn50 = New System.Data.DataColumn()
        Me.DataColumn51 = New System.Data.DataColumn()
        Me.DataColumn52 = New System.Data.DataColumn()
        Me.DataColumn53 = New System.Data.DataColumn()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TBoxMaterialNama = New System.Windows.Forms.TextBox()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPO_Fill_Panel.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.CboCus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSCO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTCO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Rounded
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(30, 30)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 1
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12})
        UltraToolbar1.Text = "TbA"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = My.Resources.gbrnew
        BtnSave.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        BtnSave.SharedPropsInternal.Caption = "PO"
        BtnSave.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        BtnSave.SharedPropsInternal.ToolTipText = "Simpan Transaksi Master (Ctrl+N)"
        Appearance7.Image = My.Resources.gbrsave
        BtnDel.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        BtnDel.SharedPropsInternal.Caption = "TbUpdate"
        BtnDel.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        BtnDel.SharedPropsInternal.ToolTipText = "Hapus Transaksi Fresh Market"
        Appearance5.Image = My.Resources.gbrdelete
        BtnPrint.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        BtnPrint.SharedPropsInternal.Caption = "TbDelete"
        BtnPrint.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        BtnPrint.SharedPropsInternal.ToolTipText = "Cetak Data Fresh Market"
        Appearance3.Image = My.Resources.gbrPrint
        BtnExit.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        BtnExit.SharedPropsInternal.Caption = "TbPrint"
        BtnExit.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        BtnExit.SharedPropsInternal.ToolTipText = "Export ke Excel (Ctrl+E)"
        Appearance4.Image = My.Resources.gbrexit
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool13.SharedPropsInternal.Caption = "TbExit"
        ButtonTool13.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        ButtonTool13.SharedPropsInternal.ToolTipText = "Keluar Form    (Ctrl+X)"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {BtnSave, BtnDel, BtnPrint, BtnExit, ButtonTool13})
        Me.TBarMgr.UseLargeImagesOnMenu = True
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmMasuk_Toolbars_Dock_Area_Top
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._FrmMasuk_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1016, 50)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 484)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1016, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 434)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1016, 50)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 434)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(1016, 434)
        Me.FrmPO_Fill_Panel.TabIndex = 0
        '
        'Gbox1
        '
        Appearance9.BackColor = System.Drawing.Color.AliceBlue
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Rounded
        Me.Gbox1.Appearance = Appearance9
        Me.Gbox1.Controls.Add(Me.TBoxMaterialNama)
        Me.Gbox1.Controls.Add(Me.GroupBox5)
        Me.Gbox1.Controls.Add(Me.GroupBox4)
        Me.Gbox1.Controls.Add(Me.GroupBox3)
        Me.Gbox1.Controls.Add(Me.GroupBox2)
        Me.Gbox1.Controls.Add(Me.GroupBox1)
        Me.Gbox1.Controls.Add(Me.CboCus)
        Me.Gbox1.Controls.Add(Me.TBoxProdukNama)
        Me.Gbox1.Controls.Add(Me.Label18)
        Me.Gbox1.Controls.Add(Me.TBoxKeterangan)
        Me.Gbox1.Controls.Add(Me.Label16)
        Me.Gbox1.Controls.Add(Me.TboxPeraturan)
        Me.Gbox1.Controls.Add(Me.Label15)
        Me.Gbox1.Controls.Add(Me.TboxMasalah)
        Me.Gbox1.Controls.Add(Me.Label8)
        Me.Gbox1.Controls.Add(Me.TBoxKelengkapan)
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.TBoxWarna)
        Me.Gbox1.Controls.Add(Me.Label14)
        Me.Gbox1.Controls.Add(Me.Label13)
        Me.Gbox1.Controls.Add(Me.CBoxProses)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.Label12)
        Me.Gbox1.Controls.Add(Me.TBoxJlh)
        Me.Gbox1.Controls.Add(Me.Label10)
        Me.Gbox1.Controls.Add(Me.TBoxUkuran)
        Me.Gbox1.Controls.Add(Me.Label11)
        Me.Gbox1.Controls.Add(Me.TBoxMaterial)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.TBoxProduk)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Controls.Add(Me.CBoJenis)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.Label7)
        Me.Gbox1.Controls.Add(Me.Label17)
        Me.Gbox1.Controls.Add(Me.DtpDel)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance28.FontData.SizeInPoints = 10.0!
        Me.Gbox1.HeaderAppearance = Appearance28
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.[Default]
        Me.Gbox1.Location = New System.Drawing.Point(0, 0)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(0)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(1016, 434)
        Me.Gbox1.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChkBoxD1)
        Me.GroupBox5.Controls.Add(Me.ChkBoxD2)
        Me.GroupBox5.Controls.Add(Me.ChkBoxD3)
        Me.GroupBox5.Controls.Add(Me.ChkBoxD4)
        Me.GroupBox5.Controls.Add(Me.ChkBoxD5)
        Me.GroupBox5.Controls.Add(Me.ChkBoxD6)
        Me.GroupBox5.Controls.Add(Me.ChkBoxD7)
        Me.GroupBox5.Controls.Add(Me.ChkBoxD8)
        Me.GroupBox5.Location = New System.Drawing.Point(714, 63)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(131, 127)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        '
        'ChkBoxD1
        '
        Me.ChkBoxD1.AutoSize = True
        Me.ChkBoxD1.Location = New System.Drawing.Point(7, 7)
        Me.ChkBoxD1.Name = "ChkBoxD1"
        Me.ChkBoxD1.Size = New System.Drawing.Size(41, 16)
        Me.ChkBoxD1.TabIndex = 0
        Me.ChkBoxD1.Text = "D1"
        Me.ChkBoxD1.UseVisualStyleBackColor = True
        '
        'ChkBoxD2
        '
        Me.ChkBoxD2.AutoSize = True
        Me.ChkBoxD2.Location = New System.Drawing.Point(7, 27)
        Me.ChkBoxD2.Name = "ChkBoxD2"
        Me.ChkBoxD2.Size = New System.Drawing.Size(41, 16)
        Me.ChkBoxD2.TabIndex = 1
        Me.ChkBoxD2.Text = "D2"
        Me.ChkBoxD2.UseVisualStyleBackColor = True
        '
        'ChkBoxD3
        '
        Me.ChkBoxD3.AutoSize = True
        Me.ChkBoxD3.Location = New System.Drawing.Point(7, 47)
        Me.ChkBoxD3.Name = "ChkBoxD3"
        Me.ChkBoxD3.Size = New System.Drawing.Size(41, 16)
        Me.ChkBoxD3.TabIndex = 2
        Me.ChkBoxD3.Text = "D3"
        Me.ChkBoxD3.UseVisualStyleBackColor = True
        '
        'ChkBoxD4
        '
        Me.ChkBoxD4.AutoSize = True
        Me.ChkBoxD4.Location = New System.Drawing.Point(7, 67)
        Me.ChkBoxD4.Name = "ChkBoxD4"
        Me.ChkBoxD4.Size = New System.Drawing.Size(41, 16)
        Me.ChkBoxD4.TabIndex = 3
        Me.ChkBoxD4.Text = "D4"
        Me.ChkBoxD4.UseVisualStyleBackColor = True
        '
        'ChkBoxD5
        '
        Me.ChkBoxD5.AutoSize = True
        Me.ChkBoxD5.Location = New System.Drawing.Point(63, 7)
        Me.ChkBoxD5.Name = "ChkBoxD5"
        Me.ChkBoxD5.Size = New System.Drawing.Size(41, 16)
        Me.ChkBoxD5.TabIndex = 4
        Me.ChkBoxD5.Text = "D5"
        Me.ChkBoxD5.UseVisualStyleBackColor = True
        '
        'ChkBoxD6
        '
        Me.ChkBoxD6.AutoSize = True
        Me.ChkBoxD6.Location = New System.Drawing.Point(63, 27)
        Me.ChkBoxD6.Name = "ChkBoxD6"
        Me.ChkBoxD6.Size = New System.Drawing.Size(41, 16)
        Me.ChkBoxD6.TabIndex = 5
        Me.ChkBoxD6.Text = "D6"
        Me.ChkBoxD6.UseVisualStyleBackColor = True
        '
        'ChkBoxD7
        '
        Me.ChkBoxD7.AutoSize = True
        Me.ChkBoxD7.Location = New System.Drawing.Point(63, 47)
        Me.ChkBoxD7.Name = "ChkBoxD7"
        Me.ChkBoxD7.Size = New System.Drawing.Size(41, 16)
        Me.ChkBoxD7.TabIndex = 6
        Me.ChkBoxD7.Text = "D7"
        Me.ChkBoxD7.UseVisualStyleBackColor = True
        '
        'ChkBoxD8
        '
        Me.ChkBoxD8.AutoSize = True
        Me.ChkBoxD8.Location = New System.Drawing.Point(63, 67)
        Me.ChkBoxD8.Name = "ChkBoxD8"
        Me.ChkBoxD8.Size = New System.Drawing.Size(41, 16)
        Me.ChkBoxD8.TabIndex = 7
        Me.ChkBoxD8.Text = "Ukuran"
        Me.ChkBoxD8.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ChkBoxT2)
        Me.GroupBox4.Controls.Add(Me.ChkBoxT1)
        Me.GroupBox4.Location = New System.Drawing.Point(528, 300)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(124, 49)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        '
        'ChkBoxT2
        '
        Me.ChkBoxT2.AutoSize = True
        Me.ChkBoxT2.Location = New System.Drawing.Point(63, 20)
        Me.ChkBoxT2.Name = "ChkBoxT2"
        Me.ChkBoxT2.Size = New System.Drawing.Size(50, 16)
        Me.ChkBoxT2.TabIndex = 1
        Me.ChkBoxT2.Text = "Tiang"
        Me.ChkBoxT2.UseVisualStyleBackColor = True
        '
        'ChkBoxT1
        '
        Me.ChkBoxT1.AutoSize = True
        Me.ChkBoxT1.Location = New System.Drawing.Point(7, 20)
        Me.ChkBoxT1.Name = "ChkBoxT1"
        Me.ChkBoxT1.Size = New System.Drawing.Size(49, 16)
        Me.ChkBoxT1.TabIndex = 0
        Me.ChkBoxT1.Text = "Does"
        Me.ChkBoxT1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkBoxJ5)
        Me.GroupBox3.Controls.Add(Me.ChkBoxJ1)
        Me.GroupBox3.Controls.Add(Me.ChkBoxJ2)
        Me.GroupBox3.Controls.Add(Me.ChkBoxJ3)
        Me.GroupBox3.Controls.Add(Me.ChkBoxJ4)
        Me.GroupBox3.Location = New System.Drawing.Point(150, 300)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 49)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'ChkBoxJ5
        '
        Me.ChkBoxJ5.AutoSize = True
        Me.ChkBoxJ5.Location = New System.Drawing.Point(291, 20)
        Me.ChkBoxJ5.Name = "ChkBoxJ5"
        Me.ChkBoxJ5.Size = New System.Drawing.Size(62, 16)
        Me.ChkBoxJ5.TabIndex = 4
        Me.ChkBoxJ5.Text = "Ukuran"
        Me.ChkBoxJ5.UseVisualStyleBackColor = True
        '
        'ChkBoxJ1
        '
        Me.ChkBoxJ1.AutoSize = True
        Me.ChkBoxJ1.Location = New System.Drawing.Point(6, 20)
        Me.ChkBoxJ1.Name = "ChkBoxJ1"
        Me.ChkBoxJ1.Size = New System.Drawing.Size(53, 16)
        Me.ChkBoxJ1.TabIndex = 0
        Me.ChkBoxJ1.Text = "Sekat"
        Me.ChkBoxJ1.UseVisualStyleBackColor = True
        '
        'ChkBoxJ2
        '
        Me.ChkBoxJ2.AutoSize = True
        Me.ChkBoxJ2.Location = New System.Drawing.Point(69, 20)
        Me.ChkBoxJ2.Name = "ChkBoxJ2"
        Me.ChkBoxJ2.Size = New System.Drawing.Size(48, 16)
        Me.ChkBoxJ2.TabIndex = 1
        Me.ChkBoxJ2.Text = "Pons"
        Me.ChkBoxJ2.UseVisualStyleBackColor = True
        '
        'ChkBoxJ3
        '
        Me.ChkBoxJ3.AutoSize = True
        Me.ChkBoxJ3.Location = New System.Drawing.Point(132, 20)
        Me.ChkBoxJ3.Name = "ChkBoxJ3"
        Me.ChkBoxJ3.Size = New System.Drawing.Size(53, 16)
        Me.ChkBoxJ3.TabIndex = 2
        Me.ChkBoxJ3.Text = "Sobek"
        Me.ChkBoxJ3.UseVisualStyleBackColor = True
        '
        'ChkBoxJ4
        '
        Me.ChkBoxJ4.AutoSize = True
        Me.ChkBoxJ4.Location = New System.Drawing.Point(191, 20)
        Me.ChkBoxJ4.Name = "ChkBoxJ4"
        Me.ChkBoxJ4.Size = New System.Drawing.Size(62, 16)
        Me.ChkBoxJ4.TabIndex = 3
        Me.ChkBoxJ4.Text = "Creasing"
        Me.ChkBoxJ4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkBoxFlute6)
        Me.GroupBox2.Controls.Add(Me.ChkBoxFlute3)
        Me.GroupBox2.Controls.Add(Me.ChkBoxFlute4)
        Me.GroupBox2.Controls.Add(Me.ChkBoxFlute5)
        Me.GroupBox2.Location = New System.Drawing.Point(455, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 125)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'ChkBoxFlute6
        '
        Me.ChkBoxFlute6.AutoSize = True
        Me.ChkBoxFlute6.Location = New System.Drawing.Point(117, 101)
        Me.ChkBoxFlute6.Name = "ChkBoxFlute6"
        Me.ChkBoxFlute6.Size = New System.Drawing.Size(62, 16)
        Me.ChkBoxFlute6.TabIndex = 6
        Me.ChkBoxFlute6.Text = "(Pilihan)"
        Me.ChkBoxFlute6.UseVisualStyleBackColor = True
        '
        'ChkBoxFlute3
        '
        Me.ChkBoxFlute3.AutoSize = True
        Me.ChkBoxFlute3.Location = New System.Drawing.Point(5, 56)
        Me.ChkBoxFlute3.Name = "ChkBoxFlute3"
        Me.ChkBoxFlute3.Size = New System.Drawing.Size(92, 16)
        Me.ChkBoxFlute3.TabIndex = 2
        Me.ChkBoxFlute3.Text = "Double Wall"
        Me.ChkBoxFlute3.UseVisualStyleBackColor = True
        '
        'ChkBoxFlute4
        '
        Me.ChkBoxFlute4.AutoSize = True
        Me.ChkBoxFlute4.Location = New System.Drawing.Point(107, 56)
        Me.ChkBoxFlute4.Name = "ChkBoxFlute4"
        Me.ChkBoxFlute4.Size = New System.Drawing.Size(84, 16)
        Me.ChkBoxFlute4.TabIndex = 3
        Me.ChkBoxFlute4.Text = "Corr. Sleeve"
        Me.ChkBoxFlute4.UseVisualStyleBackColor = True
        '
        'ChkBoxFlute5
        '
        Me.ChkBoxFlute5.AutoSize = True
        Me.ChkBoxFlute5.Location = New System.Drawing.Point(107, 77)
        Me.ChkBoxFlute5.Name = "ChkBoxFlute5"
        Me.ChkBoxFlute5.Size = New System.Drawing.Size(43, 16)
        Me.ChkBoxFlute5.TabIndex = 5
        Me.ChkBoxFlute5.Text = "Lini"
        Me.ChkBoxFlute5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkBoxFlute2)
        Me.GroupBox1.Controls.Add(Me.ChkBoxFlute1)
        Me.GroupBox1.Location = New System.Drawing.Point(276, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(158, 125)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ChkBoxFlute2
        '
        Me.ChkBoxFlute2.AutoSize = True
        Me.ChkBoxFlute2.Location = New System.Drawing.Point(7, 27)
        Me.ChkBoxFlute2.Name = "ChkBoxFlute2"
        Me.ChkBoxFlute2.Size = New System.Drawing.Size(148, 16)
        Me.ChkBoxFlute2.TabIndex = 0
        Me.ChkBoxFlute2.Text = "Single Wall Corrugated"
        Me.ChkBoxFlute2.UseVisualStyleBackColor = True
        '
        'ChkBoxFlute1
        '
        Me.ChkBoxFlute1.AutoSize = True
        Me.ChkBoxFlute1.Location = New System.Drawing.Point(7, 7)
        Me.ChkBoxFlute1.Name = "ChkBoxFlute1"
        Me.ChkBoxFlute1.Size = New System.Drawing.Size(110, 16)
        Me.ChkBoxFlute1.TabIndex = 1
        Me.ChkBoxFlute1.Text = "Single Wall Flute"
        Me.ChkBoxFlute1.UseVisualStyleBackColor = True
        '
        'CboCus
        '
        Appearance14.BackColor = System.Drawing.Color.Honeydew
        Me.CboCus.Appearance = Appearance14
        Me.CboCus.AutoCompleteIgnoreDiacritics = False
        Me.CboCus.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CboCus.DisplayLayout.Appearance = Appearance15
        Me.CboCus.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.CboCus.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.CboCus.DisplayLayout.GroupByBox.Appearance = Appearance16
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboCus.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance17
        Me.CboCus.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance18.BackColor2 = System.Drawing.SystemColors.Control
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Rounded
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboCus.DisplayLayout.GroupByBox.PromptAppearance = Appearance18
        Me.CboCus.DisplayLayout.MaxColScrollRegions = 1
        Me.CboCus.DisplayLayout.MaxRowScrollRegions = 1
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Appearance19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CboCus.DisplayLayout.Override.ActiveCellAppearance = Appearance19
        Appearance20.BackColor = System.Drawing.SystemColors.Highlight
        Appearance20.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CboCus.DisplayLayout.Override.ActiveRowAppearance = Appearance20
        Me.CboCus.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.[Default]
        Me.CboCus.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.[Default]
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Me.CboCus.DisplayLayout.Override.CardAreaAppearance = Appearance21
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Appearance22.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.CboCus.DisplayLayout.Override.CellAppearance = Appearance22
        Me.CboCus.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.CboCus.DisplayLayout.Override.CellPadding = 0
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.CboCus.DisplayLayout.Override.GroupByRowAppearance = Appearance23
        Appearance24.TextHAlignAsString = "Left"
        Me.CboCus.DisplayLayout.Override.HeaderAppearance = Appearance24
        Me.CboCus.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CboCus.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Me.CboCus.DisplayLayout.Override.RowAppearance = Appearance25
        Me.CboCus.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CboCus.DisplayLayout.Override.TemplateAddRowAppearance = Appearance26
        Me.CboCus.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CboCus.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CboCus.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CboCus.Location = New System.Drawing.Point(146, 136)
        Me.CboCus.Margin = New System.Windows.Forms.Padding(0)
        Me.CboCus.Name = "CboCus"
        Me.CboCus.Size = New System.Drawing.Size(105, 22)
        Me.CboCus.TabIndex = 9
        '
        'TBoxProdukNama
        '
        Me.TBoxProdukNama.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxProdukNama.Enabled = False
        Me.TBoxProdukNama.Location = New System.Drawing.Point(153, 513)
        Me.TBoxProdukNama.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxProdukNama.Name = "TBoxProdukNama"
        Me.TBoxProdukNama.Size = New System.Drawing.Size(482, 22)
        Me.TBoxProdukNama.TabIndex = 37
        Me.TBoxProdukNama.Tag = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label18.Location = New System.Drawing.Point(94, 418)
        Me.Label18.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 22)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Pilihan"
        '
        'TBoxKeterangan
        '
        Me.TBoxKeterangan.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKeterangan.Location = New System.Drawing.Point(153, 372)
        Me.TBoxKeterangan.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxKeterangan.Multiline = True
        Me.TBoxKeterangan.Name = "TBoxKeterangan"
        Me.TBoxKeterangan.Size = New System.Drawing.Size(505, 76)
        Me.TBoxKeterangan.TabIndex = 28
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label16.Location = New System.Drawing.Point(94, 369)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 22)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Keterangan"
        '
        'TboxPeraturan
        '
        Me.TboxPeraturan.BackColor = System.Drawing.Color.Honeydew
        Me.TboxPeraturan.Location = New System.Drawing.Point(153, 323)
        Me.TboxPeraturan.Margin = New System.Windows.Forms.Padding(0)
        Me.TboxPeraturan.Multiline = True
        Me.TboxPeraturan.Name = "TboxPeraturan"
        Me.TboxPeraturan.Size = New System.Drawing.Size(223, 45)
        Me.TboxPeraturan.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label15.Location = New System.Drawing.Point(94, 320)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 22)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Refilm"
        '
        'TboxMasalah
        '
        Me.TboxMasalah.BackColor = System.Drawing.Color.Honeydew
        Me.TboxMasalah.Location = New System.Drawing.Point(405, 230)
        Me.TboxMasalah.Margin = New System.Windows.Forms.Padding(0)
        Me.TboxMasalah.Multiline = True
        Me.TboxMasalah.Name = "TboxMasalah"
        Me.TboxMasalah.Size = New System.Drawing.Size(253, 89)
        Me.TboxMasalah.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label8.Location = New System.Drawing.Point(350, 227)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 22)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Masalah"
        '
        'TBoxKelengkapan
        '
        Me.TBoxKelengkapan.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKelengkapan.Location = New System.Drawing.Point(153, 229)
        Me.TBoxKelengkapan.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxKelengkapan.Multiline = True
        Me.TBoxKelengkapan.Name = "TBoxKelengkapan"
        Me.TBoxKelengkapan.Size = New System.Drawing.Size(191, 86)
        Me.TBoxKelengkapan.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(94, 226)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 22)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Rokok"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(594, 200)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 22)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Spesial"
        '
        'TBoxWarna
        '
        Me.TBoxWarna.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxWarna.Location = New System.Drawing.Point(405, 199)
        Me.TBoxWarna.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxWarna.Name = "TBoxWarna"
        Me.TBoxWarna.Size = New System.Drawing.Size(199, 22)
        Me.TBoxWarna.TabIndex = 18
        Me.TBoxWarna.Tag = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label14.Location = New System.Drawing.Point(350, 196)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 22)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Warna"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label13.Location = New System.Drawing.Point(594, 170)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 22)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Proses"
        '
        'CBoxProses
        '
        Me.CBoxProses.BackColor = System.Drawing.Color.Honeydew
        Me.CBoxProses.DisplayMember = "Text"
        Me.CBoxProses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CBoxProses.FormattingEnabled = False
        Me.CBoxProses.Items.AddRange(New Object() {"Adm", "Spesial"})
        Me.CBoxProses.Location = New System.Drawing.Point(653, 169)
        Me.CBoxProses.Margin = New System.Windows.Forms.Padding(0)
        Me.CBoxProses.Name = "CBoxProses"
        Me.CBoxProses.Size = New System.Drawing.Size(137, 24)
        Me.CBoxProses.TabIndex = 16
        Me.CBoxProses.Text = "Adm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(350, 166)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 22)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Box"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(94, 162)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 22)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Jumlah"
        '
        'TBoxJlh
        '
        Me.TBoxJlh.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxJlh.Location = New System.Drawing.Point(153, 165)
        Me.TBoxJlh.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxJlh.Name = "TBoxJlh"
        Me.TBoxJlh.Size = New System.Drawing.Size(191, 22)
        Me.TBoxJlh.TabIndex = 14
        Me.TBoxJlh.Tag = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(594, 141)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 22)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Ukuran"
        '
        'TBoxUkuran
        '
        Me.TBoxUkuran.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxUkuran.Location = New System.Drawing.Point(654, 140)
        Me.TBoxUkuran.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxUkuran.Name = "TBoxUkuran"
        Me.TBoxUkuran.Size = New System.Drawing.Size(199, 22)
        Me.TBoxUkuran.TabIndex = 10
        Me.TBoxUkuran.Tag = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(94, 139)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 22)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Material"
        '
        'TBoxMaterial
        '
        Me.TBoxMaterial.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxMaterial.Location = New System.Drawing.Point(146, 110)
        Me.TBoxMaterial.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxMaterial.Name = "TBoxMaterial"
        Me.TBoxMaterial.Size = New System.Drawing.Size(105, 22)
        Me.TBoxMaterial.TabIndex = 8
        Me.TBoxMaterial.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(94, 112)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 22)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Produk"
        '
        'TBoxProduk
        '
        Me.TBoxProduk.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxProduk.Location = New System.Drawing.Point(254, 111)
        Me.TBoxProduk.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxProduk.Name = "TBoxProduk"
        Me.TBoxProduk.Size = New System.Drawing.Size(224, 22)
        Me.TBoxProduk.TabIndex = 7
        Me.TBoxProduk.Tag = ""
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd-MMMM-yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(405, 81)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(0)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(138, 22)
        Me.DtpTgl.TabIndex = 5
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(146, 81)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxNo.Mask = "########"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(105, 22)
        Me.TBoxNo.TabIndex = 4
        Me.TBoxNo.Tag = ""
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(85, 513)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(64, 22)
        Me.TBoxCons.TabIndex = 30
        Me.TBoxCons.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(346, 75)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 22)
        Me.Label1.TabIndex = 3
        Me.Label1.Tag = ""
        Me.Label1.Text = "No"
        '
        'CBoJenis
        '
        Me.CBoJenis.BackColor = System.Drawing.Color.Honeydew
        Me.CBoJenis.DisplayMember = "Text"
        Me.CBoJenis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CBoJenis.FormattingEnabled = False
        Me.CBoJenis.Items.AddRange(New Object() {"PO", "Cutting", "Printing"})
        Me.CBoJenis.Location = New System.Drawing.Point(145, 52)
        Me.CBoJenis.Margin = New System.Windows.Forms.Padding(0)
        Me.CBoJenis.Name = "CBoJenis"
        Me.CBoJenis.Size = New System.Drawing.Size(106, 24)
        Me.CBoJenis.TabIndex = 1
        Me.CBoJenis.Text = "PO"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(350, 77)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 22)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tanggal"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label7.Location = New System.Drawing.Point(94, 78)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 22)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Nomor"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label17.Location = New System.Drawing.Point(94, 263)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 22)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "Tgl.deadline"
        '
        'DtpDel
        '
        Me.DtpDel.CalendarMonthBackground = System.Drawing.Color.Honeydew
        Me.DtpDel.CustomFormat = "dd-MMMM-yyyy"
        Me.DtpDel.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDel.Location = New System.Drawing.Point(145, 262)
        Me.DtpDel.Margin = New System.Windows.Forms.Padding(0)
        Me.DtpDel.Name = "DtpDel"
        Me.DtpDel.Size = New System.Drawing.Size(106, 22)
        Me.DtpDel.TabIndex = 23
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)
        '
        'DSCO
        '
        Me.DSCO.DataSetName = "DSCO"
        Me.DSCO.Tables.AddRange(New System.Data.DataTable() {Me.DTCO})
        '
        'DTCO
        '
        Me.DTCO.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn40, Me.DataColumn41, Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn45, Me.DataColumn46, Me.DataColumn47, Me.DataColumn48, Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn53})
        Me.DTCO.TableName = "DTCO"
        '
        'DataColumn40
        '
        Me.DataColumn40.Caption = "Tanggal"
        Me.DataColumn40.ColumnName = "Tgl"
        Me.DataColumn40.MaxLength = 50
        '
        'DataColumn41
        '
        Me.DataColumn41.Caption = "No"
        Me.DataColumn41.ColumnName = "NoS"
        Me.DataColumn41.DefaultValue = ""
        '
        'DataColumn42
        '
        Me.DataColumn42.Caption = "Customer"
        Me.DataColumn42.ColumnName = "NmCus"
        Me.DataColumn42.DefaultValue = ""
        '
        'DataColumn43
        '
        Me.DataColumn43.Caption = "Jumlah"
        Me.DataColumn43.ColumnName = "Jumlah"
        Me.DataColumn43.DataType = GetType(Decimal)
        Me.DataColumn43.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn44
        '
        Me.DataColumn44.Caption = "Produk"
        Me.DataColumn44.ColumnName = "Produk"
        Me.DataColumn44.DefaultValue = ""
        '
        'DataColumn45
        '
        Me.DataColumn45.Caption = "Ukuran"
        Me.DataColumn45.ColumnName = "Ukuran"
        Me.DataColumn45.DataType = GetType(Decimal)
        Me.DataColumn45.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn46
        '
        Me.DataColumn46.Caption = "Material"
        Me.DataColumn46.ColumnName = "Material"
        Me.DataColumn46.DataType = GetType(Long)
        Me.DataColumn46.DefaultValue = CType(0, Long)
        '
        'DataColumn47
        '
        Me.DataColumn47.Caption = "NmMaterial"
        Me.DataColumn47.ColumnName = "NmMaterial"
        Me.DataColumn47.DataType = GetType(Decimal)
        Me.DataColumn47.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn48
        '
        Me.DataColumn48.Caption = "NmProduk"
        Me.DataColumn48.ColumnName = "NmProduk"
        Me.DataColumn48.DataType = GetType(Integer)
        Me.DataColumn48.DefaultValue = 0
        '
        'DataColumn49
        '
        Me.DataColumn49.ColumnName = "Harga"
        Me.DataColumn49.DataType = GetType(Long)
        Me.DataColumn49.DefaultValue = CType(0, Long)
        '
        'DataColumn50
        '
        Me.DataColumn50.ColumnName = "NmPrints"
        Me.DataColumn50.DataType = GetType(Short)
        Me.DataColumn50.DefaultValue = CType(0, Short)
        '
        'DataColumn51
        '
        Me.DataColumn51.ColumnName = "NmColors"
        Me.DataColumn51.DataType = GetType(Short)
        Me.DataColumn51.DefaultValue = CType(0, Short)
        '
        'DataColumn52
        '
        Me.DataColumn52.ColumnName = "PdKertas"
        Me.DataColumn52.DataType = GetType(Short)
        Me.DataColumn52.DefaultValue = CType(0, Short)
        '
        'DataColumn53
        '
        Me.DataColumn53.ColumnName = "Hidden"
        Me.DataColumn53.DataType = GetType(Decimal)
        Me.DataColumn53.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 3000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 100
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 200
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Keterangan"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TBoxMaterialNama
        '
        Me.TBoxMaterialNama.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxMaterialNama.Enabled = False
        Me.TBoxMaterialNama.Location = New System.Drawing.Point(254, 110)
        Me.TBoxMaterialNama.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxMaterialNama.Name = "TBoxMaterialNama"
        Me.TBoxMaterialNama.Size = New System.Drawing.Size(224, 22)
        Me.TBoxMaterialNama.TabIndex = 35
        Me.TBoxMaterialNama.Tag = ""
        '
        'FrmSample
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 484)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "FrmSample"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Transaksi Sample"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPO_Fill_Panel.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.CboCus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSCO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTCO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
