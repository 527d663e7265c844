Partial Class FrmSJ
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar1")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NEW")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SAVE")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DELETE")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRINT")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EXIT")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NEW")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SAVE")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DELETE")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRINT")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EXIT")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TrGBJ_H", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NO_BUKTI")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TANGGAL")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PELANGGAN")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NAMA")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("REF")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NO_KEND")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NO_FORM")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RET_KE")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MTR")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KD_MTR")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KETERANGAN")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LOG_TGL")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LOG_JAM")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LOG_EDIT")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LOG_USER")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LOG_AKSI")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KD_CAB")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NO_PO")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NOID")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("REPLACE")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RJSB")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NO_POL")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NO_CON")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NO_CON1")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("REPL_PCS")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AKHIR")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IN_UK_CM")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PO_UK_CM")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SUSUT")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("REPL_SUSUT")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FLAG_UK")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H_KELUAR")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TOTAL")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H_SALES")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H_REPL")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H_INKSO")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H_TM")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H_IMS")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TOTAL_OK")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BALANCE_IN")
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
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me.GridSJ = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DSSJ = New System.Data.DataSet()
        Me.DTSJ = New System.Data.DataTable()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.DataColumn30 = New System.Data.DataColumn()
        Me.DataColumn31 = New System.Data.DataColumn()
        Me.DataColumn32 = New System.Data.DataColumn()
        Me.DataColumn33 = New System.Data.DataColumn()
        Me.DataColumn34 = New System.Data.DataColumn()
        Me.DataColumn35 = New System.Data.DataColumn()
        Me.DataColumn36 = New System.Data.DataColumn()
        Me.DataColumn37 = New System.Data.DataColumn()
        Me.DataColumn38 = New System.Data.DataColumn()
        Me.DataColumn39 = New System.Data.DataColumn()
        Me.DataColumn40 = New System.Data.DataColumn()
        Me.DataColumn41 = New System.Data.DataColumn()
        Me.DataColumn42 = New System.Data.DataColumn()
        Me.DataColumn43 = New System.Data.DataColumn()
        Me.DataColumn44 = New System.Data.DataColumn()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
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
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxPlat = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBoxCO = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBoxKet = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CboAddr = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DataColumn45 = New System.Data.DataColumn()
        Me.DataColumn46 = New System.Data.DataColumn()
        Me.DataColumn47 = New System.Data.DataColumn()
        Me.DataColumn48 = New System.Data.DataColumn()
        Me.DataColumn49 = New System.Data.DataColumn()
        Me.DataColumn50 = New System.Data.DataColumn()
        Me.DataColumn51 = New System.Data.DataColumn()
        Me.DataColumn52 = New System.Data.DataColumn()
        Me.DataColumn53 = New System.Data.DataColumn()
        Me.DataColumn54 = New System.Data.DataColumn()
        Me.DataColumn55 = New System.Data.DataColumn()
        Me.DataColumn56 = New System.Data.DataColumn()
        Me.DataColumn57 = New System.Data.DataColumn()
        Me.DataColumn58 = New System.Data.DataColumn()
        Me.DataColumn59 = New System.Data.DataColumn()
        Me.DataColumn60 = New System.Data.DataColumn()
        Me.DataColumn61 = New System.Data.DataColumn()
        Me.DataColumn62 = New System.Data.DataColumn()
        Me.DataColumn63 = New System.Data.DataColumn()
        Me.DataColumn64 = New System.Data.DataColumn()
        Me.DataColumn65 = New System.Data.DataColumn()
        Me.DataColumn66 = New System.Data.DataColumn()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPO_Fill_Panel.SuspendLayout()
        CType(Me.GridSJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTSJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.CboAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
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
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        UltraToolbar1.Text = "Toolbar1"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool11.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool11.SharedProps.Caption = "NEW"
        ButtonTool11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool11.SharedProps.ToolTipText = "Add New Record"
        Appearance3.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool12.SharedProps.Caption = "SAVE"
        ButtonTool12.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool12.SharedProps.ToolTipText = "Save Record"
        Appearance4.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool13.SharedProps.Caption = "DELETE"
        ButtonTool13.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool13.SharedProps.ToolTipText = "Delete Record"
        Appearance5.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool14.SharedProps.Caption = "PRINT"
        ButtonTool14.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool14.SharedProps.ToolTipText = "Print Record"
        Appearance6.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool15.SharedProps.Caption = "EXIT"
        ButtonTool15.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        ButtonTool15.SharedProps.ToolTipText = "Exit from the Window"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15})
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
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(878, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(878, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 646)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(878, 0)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 646)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GridSJ)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(878, 646)
        Me.FrmPO_Fill_Panel.TabIndex = 8
        '
        'GridSJ
        '
        Me.GridSJ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridSJ.ContextMenuStrip = Me.CMnProduk
        Me.GridSJ.DataSource = Me.DSSJ
        Appearance7.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridSJ.DisplayLayout.Appearance = Appearance7
        UltraGridBand1.ColHeaderLines = 1
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 90
        UltraGridColumn2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Appearance8.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance8
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = 100
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance9
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.Width = 194
        Appearance10.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance10
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.Width = 100
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        UltraGridColumn5.CellAppearance = Appearance11
        Appearance12.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance12
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn5.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn5.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeAllLiterals
        UltraGridColumn5.MaskInput = "AAA-0000000/000"
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        UltraGridColumn6.CellAppearance = Appearance13
        Appearance14.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance14
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn6.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn6.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeAllLiterals
        UltraGridColumn6.MaskInput = "AAA-0000000/000"
        Appearance15.TextHAlignAsString = "Left"
        UltraGridColumn7.Header.Appearance = Appearance15
        UltraGridColumn7.Header.VisiblePosition = 7
        UltraGridColumn7.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn7.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeAllLiterals
        UltraGridColumn7.MaskInput = "AAA-0000000/000"
        Appearance16.TextHAlignAsString = "Left"
        UltraGridColumn8.Header.Appearance = Appearance16
        UltraGridColumn8.Header.VisiblePosition = 10
        UltraGridColumn8.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn8.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeAllLiterals
        UltraGridColumn8.MaskInput = "AAA-0000000/000"
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        UltraGridColumn9.CellAppearance = Appearance17
        Appearance18.TextHAlignAsString = "Left"
        UltraGridColumn9.Header.Appearance = Appearance18
        UltraGridColumn9.Header.VisiblePosition = 11
        UltraGridColumn9.Width = 106
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        UltraGridColumn10.CellAppearance = Appearance19
        Appearance20.TextHAlignAsString = "Left"
        UltraGridColumn10.Header.Appearance = Appearance20
        UltraGridColumn10.Header.VisiblePosition = 12
        UltraGridColumn10.Width = 193
        UltraGridColumn11.Header.VisiblePosition = 14
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 22
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.Header.VisiblePosition = 23
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 24
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 25
        UltraGridColumn15.Hidden = True
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        UltraGridColumn16.CellAppearance = Appearance21
        UltraGridColumn16.Header.VisiblePosition = 32
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.Header.VisiblePosition = 33
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.Header.VisiblePosition = 34
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 35
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.Header.VisiblePosition = 36
        UltraGridColumn20.Hidden = True
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        UltraGridColumn21.CellAppearance = Appearance22
        Appearance23.TextHAlignAsString = "Left"
        UltraGridColumn21.Header.Appearance = Appearance23
        UltraGridColumn21.Header.VisiblePosition = 39
        UltraGridColumn21.Width = 100
        UltraGridColumn22.Header.VisiblePosition = 40
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 46
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.VisiblePosition = 52
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.Header.VisiblePosition = 53
        UltraGridColumn25.Hidden = True
        Appearance24.TextHAlignAsString = "Left"
        UltraGridColumn26.Header.Appearance = Appearance24
        UltraGridColumn26.Header.VisiblePosition = 54
        Appearance25.TextHAlignAsString = "Left"
        UltraGridColumn27.Header.Appearance = Appearance25
        UltraGridColumn27.Header.VisiblePosition = 55
        Appearance26.TextHAlignAsString = "Left"
        UltraGridColumn28.Header.Appearance = Appearance26
        UltraGridColumn28.Header.VisiblePosition = 56
        Appearance27.TextHAlignAsString = "Left"
        UltraGridColumn29.Header.Appearance = Appearance27
        UltraGridColumn29.Header.VisiblePosition = 68
        Appearance28.TextHAlignAsString = "Left"
        UltraGridColumn30.Header.Appearance = Appearance28
        UltraGridColumn30.Header.VisiblePosition = 69
        UltraGridColumn31.Header.VisiblePosition = 70
        UltraGridColumn31.Hidden = True
        UltraGridColumn32.Header.VisiblePosition = 71
        UltraGridColumn32.Hidden = True
        UltraGridColumn33.Header.VisiblePosition = 72
        UltraGridColumn33.Hidden = True
        UltraGridColumn34.Header.VisiblePosition = 73
        UltraGridColumn34.Hidden = True
        UltraGridColumn35.Header.VisiblePosition = 75
        UltraGridColumn35.Hidden = True
        UltraGridColumn36.Header.VisiblePosition = 76
        UltraGridColumn36.Hidden = True
        UltraGridColumn37.Header.VisiblePosition = 77
        UltraGridColumn37.Hidden = True
        UltraGridColumn38.Header.VisiblePosition = 78
        UltraGridColumn38.Hidden = True
        UltraGridColumn39.Header.VisiblePosition = 79
        UltraGridColumn39.Hidden = True
        UltraGridColumn40.Header.VisiblePosition = 80
        UltraGridColumn40.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40})
        Me.GridSJ.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridSJ.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridSJ.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance29.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance29.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance29.BorderColor = System.Drawing.SystemColors.Window
        Me.GridSJ.DisplayLayout.GroupByBox.Appearance = Appearance29
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridSJ.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance30
        Me.GridSJ.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance31.BackColor2 = System.Drawing.SystemColors.Control
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridSJ.DisplayLayout.GroupByBox.PromptAppearance = Appearance31
        Me.GridSJ.DisplayLayout.MaxColScrollRegions = 1
        Me.GridSJ.DisplayLayout.MaxRowScrollRegions = 1
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridSJ.DisplayLayout.Override.ActiveCellAppearance = Appearance32
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridSJ.DisplayLayout.Override.ActiveRowAppearance = Appearance33
        Me.GridSJ.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridSJ.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Me.GridSJ.DisplayLayout.Override.CardAreaAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.Color.Honeydew
        Appearance35.BorderColor = System.Drawing.Color.Silver
        Appearance35.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridSJ.DisplayLayout.Override.CellAppearance = Appearance35
        Me.GridSJ.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridSJ.DisplayLayout.Override.CellPadding = 0
        Appearance36.FontData.BoldAsString = "True"
        Me.GridSJ.DisplayLayout.Override.EditCellAppearance = Appearance36
        Appearance37.BackColor = System.Drawing.SystemColors.Control
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance37.BorderColor = System.Drawing.SystemColors.Window
        Me.GridSJ.DisplayLayout.Override.GroupByRowAppearance = Appearance37
        Appearance38.BackColor = System.Drawing.Color.RoyalBlue
        Appearance38.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance38.TextHAlignAsString = "Center"
        Me.GridSJ.DisplayLayout.Override.HeaderAppearance = Appearance38
        Me.GridSJ.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Me.GridSJ.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance39.BackColor = System.Drawing.Color.Transparent
        Appearance39.BorderColor = System.Drawing.Color.Silver
        Me.GridSJ.DisplayLayout.Override.RowAppearance = Appearance39
        Me.GridSJ.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance40.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GridSJ.DisplayLayout.Override.SelectedRowAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridSJ.DisplayLayout.Override.TemplateAddRowAppearance = Appearance41
        Me.GridSJ.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridSJ.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridSJ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridSJ.Location = New System.Drawing.Point(12, 123)
        Me.GridSJ.Margin = New System.Windows.Forms.Padding(0)
        Me.GridSJ.Name = "GridSJ"
        Me.GridSJ.Size = New System.Drawing.Size(853, 510)
        Me.GridSJ.TabIndex = 1
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk.Size = New System.Drawing.Size(61, 4)
        '
        'DSSJ
        '
        Me.DSSJ.DataSetName = "DSSJ"
        Me.DSSJ.Tables.AddRange(New System.Data.DataTable() {Me.DTSJ})
        '
        'DTSJ
        '
        Me.DTSJ.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33, Me.DataColumn34, Me.DataColumn35, Me.DataColumn36, Me.DataColumn37, Me.DataColumn38, Me.DataColumn39, Me.DataColumn40, Me.DataColumn41, Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18})
        Me.DTSJ.TableName = "TrGBJ_H"
        '
        'DataColumn23
        '
        Me.DataColumn23.Caption = "NomorBukti"
        Me.DataColumn23.ColumnName = "NO_BUKTI"
        Me.DataColumn23.MaxLength = 100
        '
        'DataColumn24
        '
        Me.DataColumn24.Caption = "Tanggal"
        Me.DataColumn24.ColumnName = "TANGGAL"
        Me.DataColumn24.DefaultValue = ""
        '
        'DataColumn25
        '
        Me.DataColumn25.Caption = "Pelanggan"
        Me.DataColumn25.ColumnName = "PELANGGAN"
        Me.DataColumn25.DefaultValue = ""
        '
        'DataColumn26
        '
        Me.DataColumn26.Caption = "Nama"
        Me.DataColumn26.ColumnName = "NAMA"
        Me.DataColumn26.DefaultValue = ""
        '
        'DataColumn27
        '
        Me.DataColumn27.Caption = "Reff"
        Me.DataColumn27.ColumnName = "REF"
        Me.DataColumn27.DataType = GetType(Decimal)
        Me.DataColumn27.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn28
        '
        Me.DataColumn28.Caption = "NoKendaraan"
        Me.DataColumn28.ColumnName = "NO_KEND"
        Me.DataColumn28.DataType = GetType(Decimal)
        Me.DataColumn28.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn29
        '
        Me.DataColumn29.Caption = "NO_FORM"
        Me.DataColumn29.ColumnName = "NO_FORM"
        Me.DataColumn29.DataType = GetType(Decimal)
        Me.DataColumn29.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn30
        '
        Me.DataColumn30.Caption = "Retan Kebelakang"
        Me.DataColumn30.ColumnName = "RET_KE"
        Me.DataColumn30.DataType = GetType(Decimal)
        Me.DataColumn30.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn31
        '
        Me.DataColumn31.ColumnName = "MTR"
        Me.DataColumn31.DefaultValue = ""
        '
        'DataColumn32
        '
        Me.DataColumn32.ColumnName = "KD_MTR"
        Me.DataColumn32.DefaultValue = ""
        '
        'DataColumn33
        '
        Me.DataColumn33.ColumnName = "KETERANGAN"
        Me.DataColumn33.DefaultValue = ""
        '
        'DataColumn34
        '
        Me.DataColumn34.ColumnName = "LOG_TGL"
        Me.DataColumn34.DefaultValue = ""
        '
        'DataColumn35
        '
        Me.DataColumn35.ColumnName = "LOG_JAM"
        Me.DataColumn35.DataType = GetType(Decimal)
        Me.DataColumn35.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn36
        '
        Me.DataColumn36.ColumnName = "LOG_EDIT"
        Me.DataColumn36.DataType = GetType(Decimal)
        Me.DataColumn36.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn37
        '
        Me.DataColumn37.ColumnName = "LOG_USER"
        Me.DataColumn37.DefaultValue = ""
        '
        'DataColumn38
        '
        Me.DataColumn38.ColumnName = "LOG_AKSI"
        Me.DataColumn38.DefaultValue = ""
        '
        'DataColumn39
        '
        Me.DataColumn39.ColumnName = "KD_CAB"
        Me.DataColumn39.DataType = GetType(Short)
        Me.DataColumn39.DefaultValue = CType(0, Short)
        '
        'DataColumn40
        '
        Me.DataColumn40.ColumnName = "NO_PO"
        Me.DataColumn40.DataType = GetType(Short)
        Me.DataColumn40.DefaultValue = CType(0, Short)
        '
        'DataColumn41
        '
        Me.DataColumn41.ColumnName = "NOID"
        Me.DataColumn41.DataType = GetType(Short)
        Me.DataColumn41.DefaultValue = CType(0, Short)
        '
        'DataColumn42
        '
        Me.DataColumn42.ColumnName = "REPLACE"
        Me.DataColumn42.DataType = GetType(Decimal)
        Me.DataColumn42.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn43
        '
        Me.DataColumn43.Caption = "Rjs/Belang"
        Me.DataColumn43.ColumnName = "RJSB"
        Me.DataColumn43.DefaultValue = ""
        '
        'DataColumn44
        '
        Me.DataColumn44.ColumnName = "NO_POL"
        Me.DataColumn44.DefaultValue = ""
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "NO_CON"
        Me.DataColumn1.DataType = GetType(Decimal)
        Me.DataColumn1.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "NO_CON1"
        Me.DataColumn2.DataType = GetType(Decimal)
        Me.DataColumn2.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "REPL_PCS"
        Me.DataColumn3.DataType = GetType(Decimal)
        Me.DataColumn3.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "__akhir"
        Me.DataColumn4.ColumnName = "AKHIR"
        Me.DataColumn4.MaxLength = 7
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "UkrKirim"
        Me.DataColumn5.ColumnName = "IN_UK_CM"
        Me.DataColumn5.MaxLength = 19
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "UkrOrder"
        Me.DataColumn6.ColumnName = "PO_UK_CM"
        Me.DataColumn6.MaxLength = 19
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Terimaund"
        Me.DataColumn7.ColumnName = "SUSUT"
        Me.DataColumn7.MaxLength = 19
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "NomorSusut"
        Me.DataColumn8.ColumnName = "REPL_SUSUT"
        Me.DataColumn8.MaxLength = 19
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "FLAG_UK"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "H_KELUAR"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "TOTAL"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "H_SALES"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "H_REPL"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "H_INKSO"
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "H_TM"
        Me.DataColumn15.DataType = GetType(Decimal)
        Me.DataColumn15.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "H_IMS"
        Me.DataColumn16.DataType = GetType(Integer)
        Me.DataColumn16.DefaultValue = 0
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "TOTAL_OK"
        Me.DataColumn17.DataType = GetType(Integer)
        Me.DataColumn17.DefaultValue = 0
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "BALANCE_IN"
        Me.DataColumn18.DataType = GetType(Integer)
        Me.DataColumn18.DefaultValue = 0
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.AliceBlue
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.[Default]
        Me.Gbox1.Appearance = Appearance42
        Me.Gbox1.Controls.Add(Me.TBoxPlat)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.TBoxCO)
        Me.Gbox1.Controls.Add(Me.TBoxCons1)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.CboAddr)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance43.FontData.SizeInPoints = 9.0!
        Me.Gbox1.HeaderAppearance = Appearance43
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.Gbox1.Location = New System.Drawing.Point(11, 9)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(0)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(855, 115)
        Me.Gbox1.TabIndex = 0
        '
        'TBoxPlat
        '
        Me.TBoxPlat.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPlat.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxPlat.Location = New System.Drawing.Point(420, 86)
        Me.TBoxPlat.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxPlat.Name = "TBoxPlat"
        Me.TBoxPlat.Size = New System.Drawing.Size(158, 20)
        Me.TBoxPlat.TabIndex = 44
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(312, 62)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 18)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Con. I / II / III"
        '
        'TBoxCO
        '
        Me.TBoxCO.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxCO.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxCO.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxCO.Location = New System.Drawing.Point(160, 13)
        Me.TBoxCO.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxCO.Mask = "@@@-@@@@@@/000"
        Me.TBoxCO.Name = "TBoxCO"
        Me.TBoxCO.Size = New System.Drawing.Size(98, 23)
        Me.TBoxCO.TabIndex = 0
        Me.TBoxCO.Tag = "0"
        '
        'TBoxCons1
        '
        Me.TBoxCons1.Enabled = False
        Me.TBoxCons1.Location = New System.Drawing.Point(420, 38)
        Me.TBoxCons1.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxCons1.Name = "TBoxCons1"
        Me.TBoxCons1.Size = New System.Drawing.Size(89, 20)
        Me.TBoxCons1.TabIndex = 43
        Me.TBoxCons1.Tag = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(259, 37)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(159, 18)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Nomer Consignmen"
        '
        'TBoxKet
        '
        Me.TBoxKet.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKet.Location = New System.Drawing.Point(160, 61)
        Me.TBoxKet.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxKet.Multiline = True
        Me.TBoxKet.Name = "TBoxKet"
        Me.TBoxKet.Size = New System.Drawing.Size(410, 45)
        Me.TBoxKet.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(30, 63)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 18)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Addres Pengiriman"
        '
        'CboAddr
        '
        Appearance44.BackColor = System.Drawing.Color.Honeydew
        Me.CboAddr.Appearance = Appearance44
        Me.CboAddr.AutoCompleteIgnoreDiacritics = True
        Me.CboAddr.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Appearance45.BackColor = System.Drawing.SystemColors.Window
        Appearance45.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CboAddr.DisplayLayout.Appearance = Appearance45
        Me.CboAddr.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboAddr.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance46.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance46.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance46.BorderColor = System.Drawing.SystemColors.Window
        Me.CboAddr.DisplayLayout.GroupByBox.Appearance = Appearance46
        Appearance47.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboAddr.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance47
        Me.CboAddr.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance48.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance48.BackColor2 = System.Drawing.SystemColors.Control
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboAddr.DisplayLayout.GroupByBox.PromptAppearance = Appearance48
        Me.CboAddr.DisplayLayout.MaxColScrollRegions = 1
        Me.CboAddr.DisplayLayout.MaxRowScrollRegions = 1
        Appearance49.BackColor = System.Drawing.SystemColors.Window
        Appearance49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CboAddr.DisplayLayout.Override.ActiveCellAppearance = Appearance49
        Appearance50.BackColor = System.Drawing.SystemColors.Highlight
        Appearance50.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CboAddr.DisplayLayout.Override.ActiveRowAppearance = Appearance50
        Me.CboAddr.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboAddr.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance51.BackColor = System.Drawing.SystemColors.Window
        Me.CboAddr.DisplayLayout.Override.CardAreaAppearance = Appearance51
        Appearance52.BorderColor = System.Drawing.Color.Silver
        Appearance52.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CboAddr.DisplayLayout.Override.CellAppearance = Appearance52
        Me.CboAddr.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CboAddr.DisplayLayout.Override.CellPadding = 0
        Appearance53.BackColor = System.Drawing.SystemColors.Control
        Appearance53.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance53.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance53.BorderColor = System.Drawing.SystemColors.Window
        Me.CboAddr.DisplayLayout.Override.GroupByRowAppearance = Appearance53
        Appearance54.TextHAlignAsString = "Center"
        Me.CboAddr.DisplayLayout.Override.HeaderAppearance = Appearance54
        Me.CboAddr.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Me.CboAddr.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance55.BackColor = System.Drawing.SystemColors.Window
        Appearance55.BorderColor = System.Drawing.Color.Silver
        Me.CboAddr.DisplayLayout.Override.RowAppearance = Appearance55
        Me.CboAddr.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance56.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CboAddr.DisplayLayout.Override.TemplateAddRowAppearance = Appearance56
        Me.CboAddr.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CboAddr.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CboAddr.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CboAddr.Location = New System.Drawing.Point(160, 37)
        Me.CboAddr.Margin = New System.Windows.Forms.Padding(0)
        Me.CboAddr.Name = "CboAddr"
        Me.CboAddr.Size = New System.Drawing.Size(240, 20)
        Me.CboAddr.TabIndex = 2
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd/MM/yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(635, 14)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(0)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(100, 20)
        Me.DtpTgl.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(593, 14)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 18)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Tgl."
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(160, 86)
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxNo.Mask = "@@@-@@@@@@/000"
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(98, 23)
        Me.TBoxNo.TabIndex = 0
        Me.TBoxNo.Tag = "0"
        '
        'TBoxCons
        '
        Me.TBoxCons.Enabled = False
        Me.TBoxCons.Location = New System.Drawing.Point(635, 38)
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(0)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(100, 20)
        Me.TBoxCons.TabIndex = 0
        Me.TBoxCons.Tag = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(30, 86)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 18)
        Me.Label1.TabIndex = 9
        Me.Label1.Tag = "0"
        Me.Label1.Text = "Surat Jalan / SF No"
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
        'DataColumn45
        '
        Me.DataColumn45.Caption = "NomorBukti"
        Me.DataColumn45.ColumnName = "NO_BUKTI"
        Me.DataColumn45.MaxLength = 100
        '
        'DataColumn46
        '
        Me.DataColumn46.Caption = "Tanggal"
        Me.DataColumn46.ColumnName = "TANGGAL"
        Me.DataColumn46.DefaultValue = ""
        '
        'DataColumn47
        '
        Me.DataColumn47.Caption = "Pelanggan"
        Me.DataColumn47.ColumnName = "PELANGGAN"
        Me.DataColumn47.DefaultValue = ""
        '
        'DataColumn48
        '
        Me.DataColumn48.Caption = "Nama"
        Me.DataColumn48.ColumnName = "NAMA"
        Me.DataColumn48.DefaultValue = ""
        '
        'DataColumn49
        '
        Me.DataColumn49.Caption = "Reff"
        Me.DataColumn49.ColumnName = "REF"
        Me.DataColumn49.DataType = GetType(Decimal)
        Me.DataColumn49.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn50
        '
        Me.DataColumn50.Caption = "NoKendaraan"
        Me.DataColumn50.ColumnName = "NO_KEND"
        Me.DataColumn50.DataType = GetType(Decimal)
        Me.DataColumn50.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn51
        '
        Me.DataColumn51.Caption = "NO_FORM"
        Me.DataColumn51.ColumnName = "NO_FORM"
        Me.DataColumn51.DataType = GetType(Decimal)
        Me.DataColumn51.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn52
        '
        Me.DataColumn52.Caption = "Retan Kebelakang"
        Me.DataColumn52.ColumnName = "RET_KE"
        Me.DataColumn52.DataType = GetType(Decimal)
        Me.DataColumn52.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn53
        '
        Me.DataColumn53.ColumnName = "MTR"
        Me.DataColumn53.DefaultValue = ""
        '
        'DataColumn54
        '
        Me.DataColumn54.ColumnName = "KD_MTR"
        Me.DataColumn54.DefaultValue = ""
        '
        'DataColumn55
        '
        Me.DataColumn55.ColumnName = "KETERANGAN"
        Me.DataColumn55.DefaultValue = ""
        '
        'DataColumn56
        '
        Me.DataColumn56.ColumnName = "LOG_TGL"
        Me.DataColumn56.DefaultValue = ""
        '
        'DataColumn57
        '
        Me.DataColumn57.ColumnName = "LOG_JAM"
        Me.DataColumn57.DataType = GetType(Decimal)
        Me.DataColumn57.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn58
        '
        Me.DataColumn58.ColumnName = "LOG_EDIT"
        Me.DataColumn58.DataType = GetType(Decimal)
        Me.DataColumn58.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn59
        '
        Me.DataColumn59.ColumnName = "LOG_USER"
        Me.DataColumn59.DefaultValue = ""
        '
        'DataColumn60
        '
        Me.DataColumn60.ColumnName = "LOG_AKSI"
        Me.DataColumn60.DefaultValue = ""
        '
        'DataColumn61
        '
        Me.DataColumn61.ColumnName = "KD_CAB"
        Me.DataColumn61.DataType = GetType(Short)
        Me.DataColumn61.DefaultValue = CType(0, Short)
        '
        'DataColumn62
        '
        Me.DataColumn62.ColumnName = "NO_PO"
        Me.DataColumn62.DataType = GetType(Short)
        Me.DataColumn62.DefaultValue = CType(0, Short)
        '
        'DataColumn63
        '
        Me.DataColumn63.ColumnName = "NOID"
        Me.DataColumn63.DataType = GetType(Short)
        Me.DataColumn63.DefaultValue = CType(0, Short)
        '
        'DataColumn64
        '
        Me.DataColumn64.ColumnName = "REPLACE"
        Me.DataColumn64.DataType = GetType(Decimal)
        Me.DataColumn64.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn65
        '
        Me.DataColumn65.Caption = "Rjs/Belang"
        Me.DataColumn65.ColumnName = "RJSB"
        Me.DataColumn65.DefaultValue = ""
        '
        'DataColumn66
        '
        Me.DataColumn66.ColumnName = "NO_POL"
        Me.DataColumn66.DefaultValue = ""
        '
        'FrmSJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(5.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 646)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmSJ"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "."
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPO_Fill_Panel.ResumeLayout(False)
        CType(Me.GridSJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTSJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.CboAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
