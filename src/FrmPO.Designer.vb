Partial Class FrmPO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tab1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tool_Input")
        Dim BTSave As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTSave")
        Dim BtAktif As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtAktif")
        Dim BTNon As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNon")
        Dim BTPrint As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTPrint")
        Dim BTExit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTExit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTSave")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtAktif")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNon")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTPrint")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTExit")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DTPO", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KodeItem")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NamaItem")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OldUnit")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Jumlah")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unit")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Harga")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Total")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GTotal")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IDSPM")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KodeSatuan")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UmurPakai")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StokAwal")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Stok")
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
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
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
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxSPK = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CBoJenis = New System.Windows.Forms.ComboBox()
        Me.NUDLama = New System.Windows.Forms.NumericUpDown()
        Me.DtpDel = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CBoAddr = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBoxKet = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CBoSup = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.RBtn3 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.BtnCLose = New System.Windows.Forms.Button()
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
        CType(Me.NUDLama, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CBoAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CBoSup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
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
        Tab1.DockedColumn = 0
        Tab1.DockedRow = 0
        Tab1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {BTSave, BtAktif, BTNon, BTPrint, BTExit})
        Tab1.Text = "Tool_Input"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {Tab1})
        Appearance2.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedPropsInternal.Caption = "BTSave"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool6.SharedPropsInternal.ToolTipText = "Menambahkan Data Baru"
        Appearance3.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedPropsInternal.Caption = "BtAktif"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool7.SharedPropsInternal.ToolTipText = "Menyimpan Data"
        Appearance4.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedPropsInternal.Caption = "BTNon"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        ButtonTool8.SharedPropsInternal.ToolTipText = "Mencabut Data"
        Appearance5.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool9.SharedPropsInternal.Caption = "BTPrint"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool9.SharedPropsInternal.ToolTipText = "Mencetak Data"
        Appearance6.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool10.SharedPropsInternal.Caption = "BTExit"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        ButtonTool10.SharedPropsInternal.ToolTipText = "Keluar Form"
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
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(628, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 424)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(628, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 424)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(628, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 424)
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
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(628, 424)
        Me.FrmPO_Fill_Panel.TabIndex = 24
        '
        'CEdtBayar
        '
        Appearance7.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtBayar.Appearance = Appearance7
        Me.CEdtBayar.Enabled = False
        Me.CEdtBayar.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtBayar.Location = New System.Drawing.Point(93, 361)
        Me.CEdtBayar.Margin = New System.Windows.Forms.Padding(0)
        Me.CEdtBayar.MaskInput = "(000,000,000,000,000)"
        Me.CEdtBayar.Name = "CEdtBayar"
        Me.CEdtBayar.Size = New System.Drawing.Size(160, 22)
        Me.CEdtBayar.TabIndex = 11
        '
        'CEdtPPN
        '
        Appearance8.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtPPN.Appearance = Appearance8
        Me.CEdtPPN.Enabled = False
        Me.CEdtPPN.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtPPN.Location = New System.Drawing.Point(414, 282)
        Me.CEdtPPN.Margin = New System.Windows.Forms.Padding(0)
        Me.CEdtPPN.MaskInput = "(000,000,000,000,000)"
        Me.CEdtPPN.Name = "CEdtPPN"
        Me.CEdtPPN.Size = New System.Drawing.Size(160, 22)
        Me.CEdtPPN.TabIndex = 7
        '
        'CEdtGTotal
        '
        Appearance9.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtGTotal.Appearance = Appearance9
        Me.CEdtGTotal.Enabled = False
        Me.CEdtGTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtGTotal.Location = New System.Drawing.Point(414, 325)
        Me.CEdtGTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.CEdtGTotal.MaskInput = "(000,000,000,000,000)"
        Me.CEdtGTotal.Name = "CEdtGTotal"
        Me.CEdtGTotal.Size = New System.Drawing.Size(160, 22)
        Me.CEdtGTotal.TabIndex = 9
        '
        'CEdtTotal
        '
        Appearance10.ForeColor = System.Drawing.Color.DarkGreen
        Me.CEdtTotal.Appearance = Appearance10
        Me.CEdtTotal.Enabled = False
        Me.CEdtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtTotal.Location = New System.Drawing.Point(414, 238)
        Me.CEdtTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.CEdtTotal.MaskInput = "(000,000,000,000,000)"
        Me.CEdtTotal.Name = "CEdtTotal"
        Me.CEdtTotal.Size = New System.Drawing.Size(160, 22)
        Me.CEdtTotal.TabIndex = 5
        '
        'CEdtDisc
        '
        Appearance11.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDisc.Appearance = Appearance11
        Me.CEdtDisc.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtDisc.Location = New System.Drawing.Point(293, 260)
        Me.CEdtDisc.Margin = New System.Windows.Forms.Padding(0)
        Me.CEdtDisc.MaskInput = "(000,000,000,000,000)"
        Me.CEdtDisc.Name = "CEdtDisc"
        Me.CEdtDisc.Size = New System.Drawing.Size(62, 22)
        Me.CEdtDisc.TabIndex = 2
        '
        'CEdtDiscA
        '
        Appearance12.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDiscA.Appearance = Appearance12
        Me.CEdtDiscA.BackColor = System.Drawing.Color.Honeydew
        Me.CEdtDiscA.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEdtDiscA.Location = New System.Drawing.Point(359, 260)
        Me.CEdtDiscA.Margin = New System.Windows.Forms.Padding(0)
        Me.CEdtDiscA.MaskInput = "(000,000,000,000,000)"
        Me.CEdtDiscA.Name = "CEdtDiscA"
        Me.CEdtDiscA.Size = New System.Drawing.Size(215, 22)
        Me.CEdtDiscA.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label15.Location = New System.Drawing.Point(292, 239)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 16)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "JML"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label14.Location = New System.Drawing.Point(3, 365)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 16)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "DP/Bayar"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label13.Location = New System.Drawing.Point(292, 284)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 16)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "PPN"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(292, 328)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 16)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "G.Total"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(3, 322)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 16)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "GTotal"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(3, 259)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Total"
        '
        'GrdPO
        '
        Me.GrdPO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdPO.ContextMenuStrip = Me.CMnProduk
        Me.GrdPO.DataSource = Me.DSPO
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance13.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GrdPO.DisplayLayout.Appearance = Appearance13
        UltraGridBand2.ColHeaderLines = 2
        Appearance14.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance14
        UltraGridColumn1.Header.Editor = Nothing
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridColumn1.Width = 50
        UltraGridColumn2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Appearance15.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance15
        UltraGridColumn2.Header.Editor = Nothing
        UltraGridColumn2.Header.VisiblePosition = 3
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = 156
        Appearance16.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance16
        UltraGridColumn3.Header.Editor = Nothing
        UltraGridColumn3.Header.VisiblePosition = 5
        UltraGridColumn3.Width = 50
        Appearance17.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance17
        UltraGridColumn4.Header.Editor = Nothing
        UltraGridColumn4.Header.VisiblePosition = 8
        UltraGridColumn4.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn4.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn4.MaskInput = "{LOC}(n,nnn,nnn,nn0.00)"
        UltraGridColumn4.Width = 134
        Appearance18.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance18
        UltraGridColumn5.Header.Editor = Nothing
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn5.Width = 104
        Appearance19.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance19
        UltraGridColumn6.Header.Editor = Nothing
        UltraGridColumn6.Header.VisiblePosition = 9
        UltraGridColumn6.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn6.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn6.MaskInput = "Rp. {double:-13.0}"
        UltraGridColumn6.Width = 121
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.None
        UltraGridColumn7.CellAppearance = Appearance20
        Appearance21.TextHAlignAsString = "Left"
        UltraGridColumn7.Header.Appearance = Appearance21
        UltraGridColumn7.Header.Editor = Nothing
        UltraGridColumn7.Header.VisiblePosition = 10
        UltraGridColumn7.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn7.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn7.MaskInput = "Rp. {double:-13.0}"
        UltraGridColumn7.Width = 114
        Appearance22.TextHAlignAsString = "Left"
        UltraGridColumn8.Header.Appearance = Appearance22
        UltraGridColumn8.Header.Editor = Nothing
        UltraGridColumn8.Header.VisiblePosition = 11
        UltraGridColumn8.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn8.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn8.MaskInput = "Rp. {double:-13.0}"
        UltraGridColumn8.Width = 65
        Appearance23.TextHAlignAsString = "Left"
        UltraGridColumn9.Header.Appearance = Appearance23
        UltraGridColumn9.Header.Editor = Nothing
        UltraGridColumn9.Header.VisiblePosition = 12
        UltraGridColumn9.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn9.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn9.MaskInput = "Rp. {double:-13.0}"
        UltraGridColumn9.Width = 85
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.None
        UltraGridColumn10.CellAppearance = Appearance24
        Appearance25.TextHAlignAsString = "Left"
        UltraGridColumn10.Header.Appearance = Appearance25
        UltraGridColumn10.Header.Editor = Nothing
        UltraGridColumn10.Header.VisiblePosition = 13
        UltraGridColumn10.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn10.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn10.MaskInput = "Rp. {double:-13.0}"
        UltraGridColumn10.Width = 85
        UltraGridColumn11.Header.Editor = Nothing
        UltraGridColumn11.Header.VisiblePosition = 14
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.Editor = Nothing
        UltraGridColumn12.Header.VisiblePosition = 15
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.Header.Editor = Nothing
        UltraGridColumn13.Header.VisiblePosition = 16
        UltraGridColumn13.Hidden = True
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13})
        Me.GrdPO.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GrdPO.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdPO.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdPO.DisplayLayout.GroupByBox.Appearance = Appearance26
        Appearance27.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdPO.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance27
        Me.GrdPO.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance28.BackColor2 = System.Drawing.SystemColors.Control
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance28.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdPO.DisplayLayout.GroupByBox.PromptAppearance = Appearance28
        Me.GrdPO.DisplayLayout.MaxColScrollRegions = 1
        Me.GrdPO.DisplayLayout.MaxRowScrollRegions = 1
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrdPO.DisplayLayout.Override.ActiveCellAppearance = Appearance29
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(173, Byte), Integer))
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdPO.DisplayLayout.Override.ActiveRowAppearance = Appearance30
        Me.GrdPO.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdPO.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Me.GrdPO.DisplayLayout.Override.CardAreaAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.Color.Honeydew
        Appearance32.BorderColor = System.Drawing.Color.Silver
        Appearance32.TextTrimming = Infragistics.Win.TextTrimming.None
        Me.GrdPO.DisplayLayout.Override.CellAppearance = Appearance32
        Me.GrdPO.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GrdPO.DisplayLayout.Override.CellPadding = 0
        Appearance33.FontData.BoldAsString = "True"
        Me.GrdPO.DisplayLayout.Override.EditCellAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.SystemColors.Control
        Appearance34.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance34.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdPO.DisplayLayout.Override.GroupByRowAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.Color.RoyalBlue
        Appearance35.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance35.TextHAlignAsString = "Center"
        Me.GrdPO.DisplayLayout.Override.HeaderAppearance = Appearance35
        Me.GrdPO.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GrdPO.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Standard
        Appearance36.BackColor = System.Drawing.SystemColors.Window
        Appearance36.BorderColor = System.Drawing.Color.Silver
        Me.GrdPO.DisplayLayout.Override.RowAppearance = Appearance36
        Me.GrdPO.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance37.BorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GrdPO.DisplayLayout.Override.SelectedRowAppearance = Appearance37
        Appearance38.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrdPO.DisplayLayout.Override.TemplateAddRowAppearance = Appearance38
        Me.GrdPO.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GrdPO.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GrdPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdPO.Location = New System.Drawing.Point(4, 125)
        Me.GrdPO.Margin = New System.Windows.Forms.Padding(4)
        Me.GrdPO.Name = "GrdPO"
        Me.GrdPO.Size = New System.Drawing.Size(620, 124)
        Me.GrdPO.TabIndex = 6
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)
        '
        'DSPO
        '
        Me.DSPO.DataSetName = "DSPo"
        Me.DSPO.Tables.AddRange(New System.Data.DataTable() {Me.DTPO})
        '
        'DTPO
        '
        Me.DTPO.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn13, Me.DataColumn6, Me.DataColumn11, Me.DataColumn12})
        Me.DTPO.TableName = "DTPO"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Kode"
        Me.DataColumn1.ColumnName = "KodeItem"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Barang"
        Me.DataColumn2.ColumnName = "NamaItem"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Satuan"
        Me.DataColumn3.ColumnName = "OldUnit"
        Me.DataColumn3.DefaultValue = ""
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Qty"
        Me.DataColumn4.ColumnName = "Jumlah"
        Me.DataColumn4.DataType = GetType(Decimal)
        Me.DataColumn4.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Unit"
        Me.DataColumn5.ColumnName = "Unit"
        Me.DataColumn5.DefaultValue = ""
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Harga"
        Me.DataColumn7.ColumnName = "Harga"
        Me.DataColumn7.DataType = GetType(Decimal)
        Me.DataColumn7.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Total"
        Me.DataColumn8.ColumnName = "Total"
        Me.DataColumn8.DataType = GetType(Long)
        Me.DataColumn8.DefaultValue = CType(0, Long)
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "G. Total"
        Me.DataColumn9.ColumnName = "GTotal"
        Me.DataColumn9.DataType = GetType(Decimal)
        Me.DataColumn9.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "No. SPM"
        Me.DataColumn10.ColumnName = "IDSPM"
        Me.DataColumn10.DataType = GetType(Integer)
        Me.DataColumn10.DefaultValue = 0
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "KodeSatuan"
        Me.DataColumn13.DataType = GetType(Long)
        Me.DataColumn13.DefaultValue = CType(0, Long)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "UmurPakai"
        Me.DataColumn6.DataType = GetType(Short)
        Me.DataColumn6.DefaultValue = CType(0, Short)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "StokAwal"
        Me.DataColumn11.DataType = GetType(Short)
        Me.DataColumn11.DefaultValue = CType(0, Short)
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "Stok"
        Me.DataColumn12.DataType = GetType(Short)
        Me.DataColumn12.DefaultValue = CType(0, Short)
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.AliceBlue
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Gbox1.Appearance = Appearance39
        Me.Gbox1.Controls.Add(Me.TBoxSPK)
        Me.Gbox1.Controls.Add(Me.Label16)
        Me.Gbox1.Controls.Add(Me.CBoJenis)
        Me.Gbox1.Controls.Add(Me.NUDLama)
        Me.Gbox1.Controls.Add(Me.DtpDel)
        Me.Gbox1.Controls.Add(Me.Label7)
        Me.Gbox1.Controls.Add(Me.CBoAddr)
        Me.Gbox1.Controls.Add(Me.Label8)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.CBoSup)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.RBtn3)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.RBtn2)
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.RBtn1)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance40.FontData.SizeInPoints = 7.8!
        Me.Gbox1.HeaderAppearance = Appearance40
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded2
        Me.Gbox1.Location = New System.Drawing.Point(3, 3)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(621, 119)
        Me.Gbox1.TabIndex = 1
        Me.Gbox1.Text = "HEADER TRANSAKSI"
        '
        'TBoxSPK
        '
        Me.TBoxSPK.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxSPK.Location = New System.Drawing.Point(97, 95)
        Me.TBoxSPK.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxSPK.Name = "TBoxSPK"
        Me.TBoxSPK.Size = New System.Drawing.Size(154, 22)
        Me.TBoxSPK.TabIndex = 7
        Me.TBoxSPK.Tag = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label16.Location = New System.Drawing.Point(3, 97)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 16)
        Me.Label16.TabIndex = 117
        Me.Label16.Tag = ""
        Me.Label16.Text = "NO. SPK"
        '
        'CBoJenis
        '
        Me.CBoJenis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBoJenis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBoJenis.BackColor = System.Drawing.Color.Honeydew
        Me.CBoJenis.DisplayMember = "Ket"
        Me.CBoJenis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CBoJenis.FormattingEnabled = True
        Me.CBoJenis.Items.AddRange(New Object() {"Ket", "All"})
        Me.CBoJenis.Location = New System.Drawing.Point(469, 6)
        Me.CBoJenis.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoJenis.Name = "CBoJenis"
        Me.CBoJenis.Size = New System.Drawing.Size(149, 24)
        Me.CBoJenis.TabIndex = 13
        Me.CBoJenis.Text = "Ket"
        '
        'NUDLama
        '
        Me.NUDLama.BackColor = System.Drawing.Color.Honeydew
        Me.NUDLama.Location = New System.Drawing.Point(425, 66)
        Me.NUDLama.Margin = New System.Windows.Forms.Padding(4)
        Me.NUDLama.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NUDLama.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDLama.Name = "NUDLama"
        Me.NUDLama.Size = New System.Drawing.Size(193, 22)
        Me.NUDLama.TabIndex = 16
        Me.NUDLama.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'DtpDel
        '
        Me.DtpDel.CustomFormat = "dd MMM yyyy"
        Me.DtpDel.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDel.Location = New System.Drawing.Point(424, 94)
        Me.DtpDel.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpDel.Name = "DtpDel"
        Me.DtpDel.Size = New System.Drawing.Size(155, 22)
        Me.DtpDel.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label7.Location = New System.Drawing.Point(265, 95)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 16)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "TGL. DELIVERY/KIRIM"
        '
        'CBoAddr
        '
        Appearance41.BackColor = System.Drawing.Color.Honeydew
        Me.CBoAddr.Appearance = Appearance41
        Me.CBoAddr.AutoCompleteIgnoreDiacritics = True
        Me.CBoAddr.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Appearance42.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoAddr.DisplayLayout.Appearance = Appearance42
        Me.CBoAddr.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CBoAddr.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance43.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoAddr.DisplayLayout.GroupByBox.Appearance = Appearance43
        Appearance44.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoAddr.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance44
        Me.CBoAddr.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance45.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance45.BackColor2 = System.Drawing.SystemColors.Control
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance45.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoAddr.DisplayLayout.GroupByBox.PromptAppearance = Appearance45
        Me.CBoAddr.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoAddr.DisplayLayout.MaxRowScrollRegions = 1
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Appearance46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoAddr.DisplayLayout.Override.ActiveCellAppearance = Appearance46
        Appearance47.BackColor = System.Drawing.SystemColors.Highlight
        Appearance47.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoAddr.DisplayLayout.Override.ActiveRowAppearance = Appearance47
        Me.CBoAddr.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CBoAddr.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance48.BackColor = System.Drawing.SystemColors.Window
        Me.CBoAddr.DisplayLayout.Override.CardAreaAppearance = Appearance48
        Appearance49.BorderColor = System.Drawing.Color.Silver
        Appearance49.TextTrimming = Infragistics.Win.TextTrimming.None
        Me.CBoAddr.DisplayLayout.Override.CellAppearance = Appearance49
        Me.CBoAddr.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CBoAddr.DisplayLayout.Override.CellPadding = 0
        Appearance50.BackColor = System.Drawing.SystemColors.Control
        Appearance50.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance50.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoAddr.DisplayLayout.Override.GroupByRowAppearance = Appearance50
        Appearance51.TextHAlignAsString = "Center"
        Me.CBoAddr.DisplayLayout.Override.HeaderAppearance = Appearance51
        Me.CBoAddr.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CBoAddr.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Standard
        Appearance52.BackColor = System.Drawing.SystemColors.Window
        Appearance52.BorderColor = System.Drawing.Color.Silver
        Me.CBoAddr.DisplayLayout.Override.RowAppearance = Appearance52
        Me.CBoAddr.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoAddr.DisplayLayout.Override.TemplateAddRowAppearance = Appearance53
        Me.CBoAddr.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoAddr.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoAddr.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoAddr.Location = New System.Drawing.Point(97, 68)
        Me.CBoAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoAddr.Name = "CBoAddr"
        Me.CBoAddr.Size = New System.Drawing.Size(156, 22)
        Me.CBoAddr.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label8.Location = New System.Drawing.Point(3, 70)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 105
        Me.Label8.Text = "ALAMAT "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(374, 8)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 16)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "KETERANGAN"
        '
        'TBoxKet
        '
        Me.TBoxKet.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKet.Location = New System.Drawing.Point(469, 34)
        Me.TBoxKet.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKet.Multiline = True
        Me.TBoxKet.Name = "TBoxKet"
        Me.TBoxKet.Size = New System.Drawing.Size(149, 79)
        Me.TBoxKet.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(265, 68)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 16)
        Me.Label6.TabIndex = 102
        Me.Label6.Text = "LAMA"
        '
        'CBoSup
        '
        Appearance54.BackColor = System.Drawing.Color.Honeydew
        Me.CBoSup.Appearance = Appearance54
        Me.CBoSup.AutoCompleteIgnoreDiacritics = True
        Me.CBoSup.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Appearance55.BackColor = System.Drawing.SystemColors.Window
        Appearance55.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CBoSup.DisplayLayout.Appearance = Appearance55
        Me.CBoSup.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CBoSup.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance56.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance56.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance56.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoSup.DisplayLayout.GroupByBox.Appearance = Appearance56
        Appearance57.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoSup.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance57
        Me.CBoSup.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance58.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance58.BackColor2 = System.Drawing.SystemColors.Control
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance58.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CBoSup.DisplayLayout.GroupByBox.PromptAppearance = Appearance58
        Me.CBoSup.DisplayLayout.MaxColScrollRegions = 1
        Me.CBoSup.DisplayLayout.MaxRowScrollRegions = 1
        Appearance59.BackColor = System.Drawing.SystemColors.Window
        Appearance59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBoSup.DisplayLayout.Override.ActiveCellAppearance = Appearance59
        Appearance60.BackColor = System.Drawing.SystemColors.Highlight
        Appearance60.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CBoSup.DisplayLayout.Override.ActiveRowAppearance = Appearance60
        Me.CBoSup.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CBoSup.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance61.BackColor = System.Drawing.SystemColors.Window
        Me.CBoSup.DisplayLayout.Override.CardAreaAppearance = Appearance61
        Appearance62.BorderColor = System.Drawing.Color.Silver
        Appearance62.TextTrimming = Infragistics.Win.TextTrimming.None
        Me.CBoSup.DisplayLayout.Override.CellAppearance = Appearance62
        Me.CBoSup.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CBoSup.DisplayLayout.Override.CellPadding = 0
        Appearance63.BackColor = System.Drawing.SystemColors.Control
        Appearance63.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance63.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance63.BorderColor = System.Drawing.SystemColors.Window
        Me.CBoSup.DisplayLayout.Override.GroupByRowAppearance = Appearance63
        Appearance64.TextHAlignAsString = "Center"
        Me.CBoSup.DisplayLayout.Override.HeaderAppearance = Appearance64
        Me.CBoSup.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CBoSup.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Standard
        Appearance65.BackColor = System.Drawing.SystemColors.Window
        Appearance65.BorderColor = System.Drawing.Color.Silver
        Me.CBoSup.DisplayLayout.Override.RowAppearance = Appearance65
        Me.CBoSup.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance66.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CBoSup.DisplayLayout.Override.TemplateAddRowAppearance = Appearance66
        Me.CBoSup.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CBoSup.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CBoSup.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CBoSup.Location = New System.Drawing.Point(97, 40)
        Me.CBoSup.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoSup.Name = "CBoSup"
        Me.CBoSup.Size = New System.Drawing.Size(156, 22)
        Me.CBoSup.TabIndex = 3
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd MMM yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(347, 13)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(3, 22)
        Me.DtpTgl.TabIndex = 1
        '
        'RBtn3
        '
        Me.RBtn3.AutoSize = True
        Me.RBtn3.BackColor = System.Drawing.Color.Transparent
        Me.RBtn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RBtn3.Location = New System.Drawing.Point(169, 15)
        Me.RBtn3.Margin = New System.Windows.Forms.Padding(4)
        Me.RBtn3.Name = "RBtn3"
        Me.RBtn3.Size = New System.Drawing.Size(49, 20)
        Me.RBtn3.TabIndex = 0
        Me.RBtn3.Text = "SPO"
        Me.RBtn3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(196, 41)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 16)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Supplier"
        '
        'RBtn2
        '
        Me.RBtn2.AutoSize = True
        Me.RBtn2.BackColor = System.Drawing.Color.Transparent
        Me.RBtn2.Checked = True
        Me.RBtn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn2.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RBtn2.Location = New System.Drawing.Point(260, 15)
        Me.RBtn2.Margin = New System.Windows.Forms.Padding(4)
        Me.RBtn2.Name = "RBtn2"
        Me.RBtn2.Size = New System.Drawing.Size(46, 20)
        Me.RBtn2.TabIndex = 0
        Me.RBtn2.TabStop = True
        Me.RBtn2.Text = "PO"
        Me.RBtn2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(3, 40)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 16)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "KEPADA"
        '
        'RBtn1
        '
        Me.RBtn1.AutoSize = True
        Me.RBtn1.BackColor = System.Drawing.Color.Transparent
        Me.RBtn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBtn1.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.RBtn1.Location = New System.Drawing.Point(312, 15)
        Me.RBtn1.Margin = New System.Windows.Forms.Padding(4)
        Me.RBtn1.Name = "RBtn1"
        Me.RBtn1.Size = New System.Drawing.Size(57, 20)
        Me.RBtn1.TabIndex = 0
        Me.RBtn1.Text = "SO "
        Me.RBtn1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(3, 15)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 16)
        Me.Label3.TabIndex = 99
        Me.Label3.Text = "NO. TRANSAKSI"
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(126, 12)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNo.Mask = "#####-####-######"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(124, 22)
        Me.TBoxNo.TabIndex = 0
        Me.TBoxNo.Tag = ""
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(354, 13)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(6, 22)
        Me.TBoxCons.TabIndex = 2
        Me.TBoxCons.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(265, 40)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 16)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "SYARAT PEMBAYARAN"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(265, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 97
        Me.Label1.Tag = ""
        Me.Label1.Text = "TANGGAL"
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
        Me.TTips.ToolTipTitle = "Keterangan"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'BtnCLose
        '
        Me.BtnCLose.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCLose.ForeColor = System.Drawing.Color.DarkOrchid
        Me.BtnCLose.Location = New System.Drawing.Point(4, 31)
        Me.BtnCLose.Name = "BtnCLose"
        Me.BtnCLose.Size = New System.Drawing.Size(135, 28)
        Me.BtnCLose.TabIndex = 4
        Me.BtnCLose.Text = "CLOSE"
        Me.BtnCLose.UseVisualStyleBackColor = True
        '
        'FrmPO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 424)
        Me.Controls.Add(Me.BtnCLose)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmPO"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "PURCHASE ORDER"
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
        CType(Me.NUDLama, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CBoAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CBoSup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
