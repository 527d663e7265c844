Partial Class FrmSJSet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand(Lookup.Strings.Text(108437), Lookup.Numbers.IntValue(186674))
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(674))
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25175))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25194))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25213))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25224))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25239))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25256))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(1671))
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25263))
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(2444))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25272))
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25297))
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25314))
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25327))
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25342))
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25357))
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25372))
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25381))
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25388))
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25395))
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25408))
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25421))
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25440))
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(25451))
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(240245))
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(242237))
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(242254))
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
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand(Lookup.Strings.Text(169816), Lookup.Numbers.IntValue(186678))
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(674))
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(177222))
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(692))
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(1671))
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn(Lookup.Strings.Text(242263))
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar(Lookup.Strings.Text(23124))
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Lookup.Strings.Text(25118))
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Lookup.Strings.Text(25127))
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Lookup.Strings.Text(25162))
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Lookup.Strings.Text(25118))
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Lookup.Strings.Text(25127))
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Lookup.Strings.Text(25162))
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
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
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DtSet = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrdSet = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me.TabC = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxCO = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.TBoxStdQSJ = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBoxQtySJ = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBoxStdu = New System.Windows.Forms.TextBox()
        Me.TBoxStdqO = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBoxUnit = New System.Windows.Forms.TextBox()
        Me.TBoxQtyO = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBoxProdukNama = New System.Windows.Forms.TextBox()
        Me.TBoxProduk = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GridSJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTSJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.GrdSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPO_Fill_Panel.SuspendLayout()
        CType(Me.TabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabC.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.TBoxStdQSJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBoxQtySJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBoxStdqO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBoxQtyO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GridSJ)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(186682), Lookup.Numbers.IntValue(186686))
        Me.UltraTabPageControl1.Name = Lookup.Strings.Text(723)
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(186690), Lookup.Numbers.IntValue(186694))
        '
        'GridSJ
        '
        Me.GridSJ.ContextMenuStrip = Me.CMnProduk
        Me.GridSJ.DataSource = Me.DSSJ
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridSJ.DisplayLayout.Appearance = Appearance1
        UltraGridBand1.ColHeaderLines = Lookup.Numbers.IntValue(186698)
        UltraGridColumn1.Header.VisiblePosition = Lookup.Numbers.IntValue(186702)
        UltraGridColumn1.Width = Lookup.Numbers.IntValue(186706)
        UltraGridColumn2.CharacterCasing = CType(Lookup.Numbers.IntValue(186710), System.Windows.Forms.CharacterCasing)
        Appearance2.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn2.Header.Appearance = Appearance2
        UltraGridColumn2.Header.VisiblePosition = Lookup.Numbers.IntValue(186714)
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = Lookup.Numbers.IntValue(186718)
        Appearance3.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn3.Header.Appearance = Appearance3
        UltraGridColumn3.Header.VisiblePosition = Lookup.Numbers.IntValue(186722)
        UltraGridColumn3.Width = Lookup.Numbers.IntValue(186726)
        Appearance4.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn4.Header.Appearance = Appearance4
        UltraGridColumn4.Header.VisiblePosition = Lookup.Numbers.IntValue(186730)
        UltraGridColumn4.Width = Lookup.Numbers.IntValue(186734)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(186738), Lookup.Numbers.IntValue(186742), Lookup.Numbers.IntValue(186746))
        UltraGridColumn5.CellAppearance = Appearance5
        Appearance6.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn5.Header.Appearance = Appearance6
        UltraGridColumn5.Header.VisiblePosition = Lookup.Numbers.IntValue(186750)
        UltraGridColumn5.MaskClipMode = CType(Lookup.Numbers.IntValue(186754), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn5.MaskDisplayMode = CType(Lookup.Numbers.IntValue(186758), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn5.MaskInput = Lookup.Strings.Text(25961)
        UltraGridColumn5.Width = Lookup.Numbers.IntValue(186762)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(186766), Lookup.Numbers.IntValue(186770), Lookup.Numbers.IntValue(186774))
        UltraGridColumn6.CellAppearance = Appearance7
        Appearance8.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn6.Header.Appearance = Appearance8
        UltraGridColumn6.Header.VisiblePosition = Lookup.Numbers.IntValue(186778)
        UltraGridColumn6.MaskClipMode = CType(Lookup.Numbers.IntValue(186782), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn6.MaskDisplayMode = CType(Lookup.Numbers.IntValue(186786), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn6.MaskInput = Lookup.Strings.Text(25961)
        UltraGridColumn6.Width = Lookup.Numbers.IntValue(186790)
        Appearance9.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn7.Header.Appearance = Appearance9
        UltraGridColumn7.Header.VisiblePosition = Lookup.Numbers.IntValue(186794)
        UltraGridColumn7.MaskClipMode = CType(Lookup.Numbers.IntValue(186798), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn7.MaskDisplayMode = CType(Lookup.Numbers.IntValue(186802), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn7.MaskInput = Lookup.Strings.Text(25961)
        UltraGridColumn7.Width = Lookup.Numbers.IntValue(186806)
        Appearance10.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn8.Header.Appearance = Appearance10
        UltraGridColumn8.Header.VisiblePosition = Lookup.Numbers.IntValue(186810)
        UltraGridColumn8.MaskClipMode = CType(Lookup.Numbers.IntValue(186814), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn8.MaskDisplayMode = CType(Lookup.Numbers.IntValue(186818), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn8.MaskInput = Lookup.Strings.Text(25961)
        UltraGridColumn8.Width = Lookup.Numbers.IntValue(186822)
        UltraGridColumn9.CellActivation = CType(Lookup.Numbers.IntValue(186826), Infragistics.Win.UltraWinGrid.Activation)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(186830), Lookup.Numbers.IntValue(186834), Lookup.Numbers.IntValue(186838))
        UltraGridColumn9.CellAppearance = Appearance11
        Appearance12.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn9.Header.Appearance = Appearance12
        UltraGridColumn9.Header.VisiblePosition = Lookup.Numbers.IntValue(186842)
        UltraGridColumn9.Width = Lookup.Numbers.IntValue(186846)
        UltraGridColumn10.CellActivation = CType(Lookup.Numbers.IntValue(186850), Infragistics.Win.UltraWinGrid.Activation)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(186854), Lookup.Numbers.IntValue(186858), Lookup.Numbers.IntValue(186862))
        UltraGridColumn10.CellAppearance = Appearance13
        Appearance14.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn10.Header.Appearance = Appearance14
        UltraGridColumn10.Header.VisiblePosition = Lookup.Numbers.IntValue(186866)
        UltraGridColumn10.Width = Lookup.Numbers.IntValue(186870)
        UltraGridColumn11.Header.VisiblePosition = Lookup.Numbers.IntValue(186874)
        UltraGridColumn11.Hidden = Lookup.Numbers.IntValue(186878) <> 0
        UltraGridColumn12.Header.VisiblePosition = Lookup.Numbers.IntValue(186882)
        UltraGridColumn12.Hidden = Lookup.Numbers.IntValue(186886) <> 0
        UltraGridColumn13.Header.VisiblePosition = Lookup.Numbers.IntValue(186890)
        UltraGridColumn13.Hidden = Lookup.Numbers.IntValue(186894) <> 0
        UltraGridColumn14.Header.VisiblePosition = Lookup.Numbers.IntValue(186898)
        UltraGridColumn14.Hidden = Lookup.Numbers.IntValue(186902) <> 0
        UltraGridColumn15.Header.VisiblePosition = Lookup.Numbers.IntValue(186906)
        UltraGridColumn15.Hidden = Lookup.Numbers.IntValue(186910) <> 0
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(186914), Lookup.Numbers.IntValue(186918), Lookup.Numbers.IntValue(186922))
        UltraGridColumn16.CellAppearance = Appearance15
        UltraGridColumn16.Header.VisiblePosition = Lookup.Numbers.IntValue(186926)
        UltraGridColumn16.Hidden = Lookup.Numbers.IntValue(186930) <> 0
        UltraGridColumn17.Header.VisiblePosition = Lookup.Numbers.IntValue(186934)
        UltraGridColumn17.Hidden = Lookup.Numbers.IntValue(186938) <> 0
        UltraGridColumn18.Header.VisiblePosition = Lookup.Numbers.IntValue(186942)
        UltraGridColumn18.Hidden = Lookup.Numbers.IntValue(186946) <> 0
        UltraGridColumn19.Header.VisiblePosition = Lookup.Numbers.IntValue(186950)
        UltraGridColumn19.Hidden = Lookup.Numbers.IntValue(186954) <> 0
        UltraGridColumn20.Header.VisiblePosition = Lookup.Numbers.IntValue(186958)
        UltraGridColumn20.Hidden = Lookup.Numbers.IntValue(186962) <> 0
        Appearance16.BackColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(186966), Lookup.Numbers.IntValue(186970), Lookup.Numbers.IntValue(186974))
        UltraGridColumn21.CellAppearance = Appearance16
        Appearance17.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn21.Header.Appearance = Appearance17
        UltraGridColumn21.Header.VisiblePosition = Lookup.Numbers.IntValue(186978)
        UltraGridColumn21.Width = Lookup.Numbers.IntValue(186982)
        UltraGridColumn22.Header.VisiblePosition = Lookup.Numbers.IntValue(186986)
        UltraGridColumn22.Hidden = Lookup.Numbers.IntValue(186990) <> 0
        UltraGridColumn23.Header.VisiblePosition = Lookup.Numbers.IntValue(186994)
        UltraGridColumn23.Hidden = Lookup.Numbers.IntValue(186998) <> 0
        UltraGridColumn24.Header.VisiblePosition = Lookup.Numbers.IntValue(187002)
        UltraGridColumn24.Hidden = Lookup.Numbers.IntValue(187006) <> 0
        UltraGridColumn25.Header.VisiblePosition = Lookup.Numbers.IntValue(187010)
        UltraGridColumn25.Hidden = Lookup.Numbers.IntValue(187014) <> 0
        UltraGridColumn26.Header.VisiblePosition = Lookup.Numbers.IntValue(187018)
        UltraGridColumn26.Hidden = Lookup.Numbers.IntValue(187022) <> 0
        Appearance18.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn27.Header.Appearance = Appearance18
        UltraGridColumn27.Header.VisiblePosition = Lookup.Numbers.IntValue(187026)
        UltraGridColumn27.Width = Lookup.Numbers.IntValue(187030)
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27})
        Me.GridSJ.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridSJ.DisplayLayout.BorderStyle = CType(Lookup.Numbers.IntValue(187146), Infragistics.Win.UIElementBorderStyle)
        Me.GridSJ.DisplayLayout.CaptionVisible = CType(Lookup.Numbers.IntValue(187150), Infragistics.Win.DefaultableBoolean)
        Appearance19.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance19.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance19.BackGradientStyle = CType(Lookup.Numbers.IntValue(187154), Infragistics.Win.GradientStyle)
        Appearance19.BorderColor = System.Drawing.SystemColors.Window
        Me.GridSJ.DisplayLayout.GroupByBox.Appearance = Appearance19
        Appearance20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridSJ.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance20
        Me.GridSJ.DisplayLayout.GroupByBox.BorderStyle = CType(Lookup.Numbers.IntValue(187158), Infragistics.Win.UIElementBorderStyle)
        Appearance21.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance21.BackColor2 = System.Drawing.SystemColors.Control
        Appearance21.BackGradientStyle = CType(Lookup.Numbers.IntValue(187162), Infragistics.Win.GradientStyle)
        Appearance21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridSJ.DisplayLayout.GroupByBox.PromptAppearance = Appearance21
        Me.GridSJ.DisplayLayout.MaxColScrollRegions = Lookup.Numbers.IntValue(187166)
        Me.GridSJ.DisplayLayout.MaxRowScrollRegions = Lookup.Numbers.IntValue(187170)
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Appearance22.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridSJ.DisplayLayout.Override.ActiveCellAppearance = Appearance22
        Appearance23.BorderColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(187174), Lookup.Numbers.IntValue(187178), Lookup.Numbers.IntValue(187182))
        Appearance23.FontData.BoldAsString = Lookup.Strings.Text(793)
        Appearance23.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridSJ.DisplayLayout.Override.ActiveRowAppearance = Appearance23
        Me.GridSJ.DisplayLayout.Override.BorderStyleCell = CType(Lookup.Numbers.IntValue(187186), Infragistics.Win.UIElementBorderStyle)
        Me.GridSJ.DisplayLayout.Override.BorderStyleRow = CType(Lookup.Numbers.IntValue(187190), Infragistics.Win.UIElementBorderStyle)
        Appearance24.BackColor = System.Drawing.SystemColors.Window
        Me.GridSJ.DisplayLayout.Override.CardAreaAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.Color.Honeydew
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Appearance25.TextTrimming = CType(Lookup.Numbers.IntValue(187194), Infragistics.Win.TextTrimming)
        Me.GridSJ.DisplayLayout.Override.CellAppearance = Appearance25
        Me.GridSJ.DisplayLayout.Override.CellClickAction = CType(Lookup.Numbers.IntValue(187198), Infragistics.Win.UltraWinGrid.CellClickAction)
        Me.GridSJ.DisplayLayout.Override.CellPadding = Lookup.Numbers.IntValue(187202)
        Appearance26.FontData.BoldAsString = Lookup.Strings.Text(793)
        Me.GridSJ.DisplayLayout.Override.EditCellAppearance = Appearance26
        Appearance27.BackColor = System.Drawing.SystemColors.Control
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance27.BackGradientAlignment = CType(Lookup.Numbers.IntValue(187206), Infragistics.Win.GradientAlignment)
        Appearance27.BackGradientStyle = CType(Lookup.Numbers.IntValue(187210), Infragistics.Win.GradientStyle)
        Appearance27.BorderColor = System.Drawing.SystemColors.Window
        Me.GridSJ.DisplayLayout.Override.GroupByRowAppearance = Appearance27
        Appearance28.BackColor = System.Drawing.Color.RoyalBlue
        Appearance28.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance28.BackGradientStyle = CType(Lookup.Numbers.IntValue(187214), Infragistics.Win.GradientStyle)
        Appearance28.FontData.BoldAsString = Lookup.Strings.Text(793)
        Appearance28.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance28.TextHAlignAsString = Lookup.Strings.Text(1966)
        Me.GridSJ.DisplayLayout.Override.HeaderAppearance = Appearance28
        Me.GridSJ.DisplayLayout.Override.HeaderClickAction = CType(Lookup.Numbers.IntValue(187218), Infragistics.Win.UltraWinGrid.HeaderClickAction)
        Me.GridSJ.DisplayLayout.Override.HeaderStyle = CType(Lookup.Numbers.IntValue(187222), Infragistics.Win.HeaderStyle)
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Me.GridSJ.DisplayLayout.Override.RowAppearance = Appearance29
        Me.GridSJ.DisplayLayout.Override.RowSelectors = CType(Lookup.Numbers.IntValue(187226), Infragistics.Win.DefaultableBoolean)
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(187230), Lookup.Numbers.IntValue(187234), Lookup.Numbers.IntValue(187238))
        Me.GridSJ.DisplayLayout.Override.SelectedRowAppearance = Appearance30
        Appearance31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridSJ.DisplayLayout.Override.TemplateAddRowAppearance = Appearance31
        Me.GridSJ.DisplayLayout.ScrollBounds = CType(Lookup.Numbers.IntValue(187242), Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.GridSJ.DisplayLayout.ScrollStyle = CType(Lookup.Numbers.IntValue(187246), Infragistics.Win.UltraWinGrid.ScrollStyle)
        Me.GridSJ.Dock = CType(Lookup.Numbers.IntValue(187250), System.Windows.Forms.DockStyle)
        Me.GridSJ.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(187254), CType(Lookup.Numbers.IntValue(187258), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(187262), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(187266)))
        Me.GridSJ.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(187270), Lookup.Numbers.IntValue(187274))
        Me.GridSJ.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(187278))
        Me.GridSJ.Name = Lookup.Strings.Text(242274)
        Me.GridSJ.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(187282), Lookup.Numbers.IntValue(187286))
        Me.GridSJ.TabIndex = Lookup.Numbers.IntValue(187290)
        '
        'CMnProduk
        '
        Me.CMnProduk.ImageScalingSize = New System.Drawing.Size(Lookup.Numbers.IntValue(187294), Lookup.Numbers.IntValue(187298))
        Me.CMnProduk.Name = Lookup.Strings.Text(26017)
        Me.CMnProduk.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(187302), Lookup.Numbers.IntValue(187306))
        '
        'DSSJ
        '
        Me.DSSJ.DataSetName = Lookup.Strings.Text(242287)
        Me.DSSJ.Tables.AddRange(New System.Data.DataTable() {Me.DTSJ, Me.DtSet})
        '
        'DTSJ
        '
        Me.DTSJ.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33, Me.DataColumn34, Me.DataColumn35, Me.DataColumn36, Me.DataColumn37, Me.DataColumn38, Me.DataColumn39, Me.DataColumn40, Me.DataColumn41, Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn14, Me.DataColumn15, Me.DataColumn18, Me.DataColumn6, Me.DataColumn7})
        Me.DTSJ.TableName = Lookup.Strings.Text(108437)
        '
        'DataColumn23
        '
        Me.DataColumn23.Caption = Lookup.Strings.Text(26053)
        Me.DataColumn23.ColumnName = Lookup.Strings.Text(674)
        Me.DataColumn23.MaxLength = Lookup.Numbers.IntValue(187434)
        '
        'DataColumn24
        '
        Me.DataColumn24.Caption = Lookup.Strings.Text(13915)
        Me.DataColumn24.ColumnName = Lookup.Strings.Text(25175)
        Me.DataColumn24.DefaultValue = ""
        '
        'DataColumn25
        '
        Me.DataColumn25.Caption = Lookup.Strings.Text(13315)
        Me.DataColumn25.ColumnName = Lookup.Strings.Text(25194)
        Me.DataColumn25.DefaultValue = ""
        '
        'DataColumn26
        '
        Me.DataColumn26.Caption = Lookup.Strings.Text(26060)
        Me.DataColumn26.ColumnName = Lookup.Strings.Text(25213)
        Me.DataColumn26.DefaultValue = ""
        '
        'DataColumn27
        '
        Me.DataColumn27.Caption = Lookup.Strings.Text(242296)
        Me.DataColumn27.ColumnName = Lookup.Strings.Text(25224)
        Me.DataColumn27.DataType = GetType(Decimal)
        Me.DataColumn27.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn28
        '
        Me.DataColumn28.Caption = Lookup.Strings.Text(242311)
        Me.DataColumn28.ColumnName = Lookup.Strings.Text(25239)
        Me.DataColumn28.DataType = GetType(Decimal)
        Me.DataColumn28.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn29
        '
        Me.DataColumn29.Caption = Lookup.Strings.Text(25256)
        Me.DataColumn29.ColumnName = Lookup.Strings.Text(25256)
        Me.DataColumn29.DataType = GetType(Decimal)
        Me.DataColumn29.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn30
        '
        Me.DataColumn30.Caption = Lookup.Strings.Text(15546)
        Me.DataColumn30.ColumnName = Lookup.Strings.Text(1671)
        Me.DataColumn30.DataType = GetType(Decimal)
        Me.DataColumn30.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn31
        '
        Me.DataColumn31.ColumnName = Lookup.Strings.Text(25263)
        Me.DataColumn31.DefaultValue = ""
        '
        'DataColumn32
        '
        Me.DataColumn32.ColumnName = Lookup.Strings.Text(2444)
        Me.DataColumn32.DefaultValue = ""
        '
        'DataColumn33
        '
        Me.DataColumn33.ColumnName = Lookup.Strings.Text(25272)
        Me.DataColumn33.DefaultValue = ""
        '
        'DataColumn34
        '
        Me.DataColumn34.ColumnName = Lookup.Strings.Text(25297)
        Me.DataColumn34.DefaultValue = ""
        '
        'DataColumn35
        '
        Me.DataColumn35.ColumnName = Lookup.Strings.Text(25314)
        Me.DataColumn35.DataType = GetType(Decimal)
        Me.DataColumn35.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn36
        '
        Me.DataColumn36.ColumnName = Lookup.Strings.Text(25327)
        Me.DataColumn36.DataType = GetType(Decimal)
        Me.DataColumn36.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn37
        '
        Me.DataColumn37.ColumnName = Lookup.Strings.Text(25342)
        Me.DataColumn37.DefaultValue = ""
        '
        'DataColumn38
        '
        Me.DataColumn38.ColumnName = Lookup.Strings.Text(25357)
        Me.DataColumn38.DefaultValue = ""
        '
        'DataColumn39
        '
        Me.DataColumn39.ColumnName = Lookup.Strings.Text(25372)
        Me.DataColumn39.DataType = GetType(Short)
        Me.DataColumn39.DefaultValue = CShort(Lookup.Numbers.IntValue(187462))
        '
        'DataColumn40
        '
        Me.DataColumn40.ColumnName = Lookup.Strings.Text(25381)
        Me.DataColumn40.DataType = GetType(Short)
        Me.DataColumn40.DefaultValue = CShort(Lookup.Numbers.IntValue(187466))
        '
        'DataColumn41
        '
        Me.DataColumn41.ColumnName = Lookup.Strings.Text(25388)
        Me.DataColumn41.DataType = GetType(Short)
        Me.DataColumn41.DefaultValue = CShort(Lookup.Numbers.IntValue(187470))
        '
        'DataColumn42
        '
        Me.DataColumn42.ColumnName = Lookup.Strings.Text(25395)
        Me.DataColumn42.DataType = GetType(Decimal)
        Me.DataColumn42.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn43
        '
        Me.DataColumn43.Caption = Lookup.Strings.Text(26123)
        Me.DataColumn43.ColumnName = Lookup.Strings.Text(25408)
        Me.DataColumn43.DefaultValue = ""
        '
        'DataColumn44
        '
        Me.DataColumn44.ColumnName = Lookup.Strings.Text(25421)
        Me.DataColumn44.DefaultValue = ""
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = Lookup.Strings.Text(25440)
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = Lookup.Strings.Text(25451)
        Me.DataColumn15.DataType = GetType(Decimal)
        Me.DataColumn15.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = Lookup.Strings.Text(240245)
        Me.DataColumn18.DataType = GetType(Integer)
        Me.DataColumn18.DefaultValue = Lookup.Numbers.IntValue(187486)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = Lookup.Strings.Text(242237)
        Me.DataColumn6.DataType = GetType(Decimal)
        Me.DataColumn6.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = Lookup.Strings.Text(242328)
        Me.DataColumn7.ColumnName = Lookup.Strings.Text(242254)
        '
        'DtSet
        '
        Me.DtSet.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.DtSet.TableName = Lookup.Strings.Text(169816)
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = Lookup.Strings.Text(26053)
        Me.DataColumn1.ColumnName = Lookup.Strings.Text(674)
        Me.DataColumn1.DataType = GetType(Integer)
        Me.DataColumn1.DefaultValue = Lookup.Numbers.IntValue(187518)
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = Lookup.Strings.Text(242357)
        Me.DataColumn2.ColumnName = Lookup.Strings.Text(177222)
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = Lookup.Strings.Text(175822)
        Me.DataColumn3.ColumnName = Lookup.Strings.Text(692)
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = Lookup.Strings.Text(242366)
        Me.DataColumn4.ColumnName = Lookup.Strings.Text(1671)
        Me.DataColumn4.DataType = GetType(Decimal)
        Me.DataColumn4.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = Lookup.Strings.Text(242311)
        Me.DataColumn5.ColumnName = Lookup.Strings.Text(242263)
        Me.DataColumn5.DataType = GetType(Decimal)
        Me.DataColumn5.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GrdSet)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(187530), Lookup.Numbers.IntValue(187534))
        Me.UltraTabPageControl2.Name = Lookup.Strings.Text(139505)
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(187538), Lookup.Numbers.IntValue(187542))
        '
        'GrdSet
        '
        Me.GrdSet.ContextMenuStrip = Me.CMnProduk
        Me.GrdSet.DataMember = Lookup.Strings.Text(169816)
        Me.GrdSet.DataSource = Me.DSSJ
        Appearance32.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GrdSet.DisplayLayout.Appearance = Appearance32
        UltraGridBand2.ColHeaderLines = Lookup.Numbers.IntValue(187546)
        UltraGridColumn28.Header.VisiblePosition = Lookup.Numbers.IntValue(187550)
        UltraGridColumn28.Width = Lookup.Numbers.IntValue(187554)
        UltraGridColumn29.Header.VisiblePosition = Lookup.Numbers.IntValue(187558)
        UltraGridColumn29.Width = Lookup.Numbers.IntValue(187562)
        UltraGridColumn30.Header.VisiblePosition = Lookup.Numbers.IntValue(187566)
        UltraGridColumn30.Width = Lookup.Numbers.IntValue(187570)
        Appearance33.TextHAlignAsString = Lookup.Strings.Text(802)
        UltraGridColumn31.Header.Appearance = Appearance33
        UltraGridColumn31.Header.VisiblePosition = Lookup.Numbers.IntValue(187574)
        UltraGridColumn31.MaskClipMode = CType(Lookup.Numbers.IntValue(187578), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn31.MaskDisplayMode = CType(Lookup.Numbers.IntValue(187582), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn31.MaskInput = Lookup.Strings.Text(25961)
        UltraGridColumn31.Width = Lookup.Numbers.IntValue(187586)
        UltraGridColumn32.Header.VisiblePosition = Lookup.Numbers.IntValue(187590)
        UltraGridColumn32.MaskClipMode = CType(Lookup.Numbers.IntValue(187594), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn32.MaskDisplayMode = CType(Lookup.Numbers.IntValue(187598), Infragistics.Win.UltraWinMaskedEdit.MaskMode)
        UltraGridColumn32.MaskInput = Lookup.Strings.Text(25961)
        UltraGridColumn32.Width = Lookup.Numbers.IntValue(187602)
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32})
        Me.GrdSet.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GrdSet.DisplayLayout.BorderStyle = CType(Lookup.Numbers.IntValue(187630), Infragistics.Win.UIElementBorderStyle)
        Me.GrdSet.DisplayLayout.CaptionVisible = CType(Lookup.Numbers.IntValue(187634), Infragistics.Win.DefaultableBoolean)
        Appearance34.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance34.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance34.BackGradientStyle = CType(Lookup.Numbers.IntValue(187638), Infragistics.Win.GradientStyle)
        Appearance34.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdSet.DisplayLayout.GroupByBox.Appearance = Appearance34
        Appearance35.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdSet.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance35
        Me.GrdSet.DisplayLayout.GroupByBox.BorderStyle = CType(Lookup.Numbers.IntValue(187642), Infragistics.Win.UIElementBorderStyle)
        Appearance36.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance36.BackColor2 = System.Drawing.SystemColors.Control
        Appearance36.BackGradientStyle = CType(Lookup.Numbers.IntValue(187646), Infragistics.Win.GradientStyle)
        Appearance36.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdSet.DisplayLayout.GroupByBox.PromptAppearance = Appearance36
        Me.GrdSet.DisplayLayout.MaxColScrollRegions = Lookup.Numbers.IntValue(187650)
        Me.GrdSet.DisplayLayout.MaxRowScrollRegions = Lookup.Numbers.IntValue(187654)
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdSet.DisplayLayout.Override.ActiveCellAppearance = Appearance37
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(187658), Lookup.Numbers.IntValue(187662), Lookup.Numbers.IntValue(187666))
        Appearance38.FontData.BoldAsString = Lookup.Strings.Text(793)
        Appearance38.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdSet.DisplayLayout.Override.ActiveRowAppearance = Appearance38
        Me.GrdSet.DisplayLayout.Override.BorderStyleCell = CType(Lookup.Numbers.IntValue(187670), Infragistics.Win.UIElementBorderStyle)
        Me.GrdSet.DisplayLayout.Override.BorderStyleRow = CType(Lookup.Numbers.IntValue(187674), Infragistics.Win.UIElementBorderStyle)
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Me.GrdSet.DisplayLayout.Override.CardAreaAppearance = Appearance39
        Appearance40.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance40.BorderColor = System.Drawing.Color.Silver
        Appearance40.TextTrimming = CType(Lookup.Numbers.IntValue(187678), Infragistics.Win.TextTrimming)
        Me.GrdSet.DisplayLayout.Override.CellAppearance = Appearance40
        Me.GrdSet.DisplayLayout.Override.CellClickAction = CType(Lookup.Numbers.IntValue(187682), Infragistics.Win.UltraWinGrid.CellClickAction)
        Me.GrdSet.DisplayLayout.Override.CellPadding = Lookup.Numbers.IntValue(187686)
        Appearance41.FontData.BoldAsString = Lookup.Strings.Text(793)
        Me.GrdSet.DisplayLayout.Override.EditCellAppearance = Appearance41
        Appearance42.BackColor = System.Drawing.SystemColors.Control
        Appearance42.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance42.BackGradientAlignment = CType(Lookup.Numbers.IntValue(187690), Infragistics.Win.GradientAlignment)
        Appearance42.BackGradientStyle = CType(Lookup.Numbers.IntValue(187694), Infragistics.Win.GradientStyle)
        Appearance42.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdSet.DisplayLayout.Override.GroupByRowAppearance = Appearance42
        Appearance43.BackColor = System.Drawing.Color.RoyalBlue
        Appearance43.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance43.BackGradientStyle = CType(Lookup.Numbers.IntValue(187698), Infragistics.Win.GradientStyle)
        Appearance43.FontData.BoldAsString = Lookup.Strings.Text(793)
        Appearance43.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance43.TextHAlignAsString = Lookup.Strings.Text(802)
        Me.GrdSet.DisplayLayout.Override.HeaderAppearance = Appearance43
        Me.GrdSet.DisplayLayout.Override.HeaderClickAction = CType(Lookup.Numbers.IntValue(187702), Infragistics.Win.UltraWinGrid.HeaderClickAction)
        Me.GrdSet.DisplayLayout.Override.HeaderStyle = CType(Lookup.Numbers.IntValue(187706), Infragistics.Win.HeaderStyle)
        Appearance44.BackColor = System.Drawing.Color.Transparent
        Appearance44.BorderColor = System.Drawing.Color.Silver
        Me.GrdSet.DisplayLayout.Override.RowAppearance = Appearance44
        Me.GrdSet.DisplayLayout.Override.RowSelectors = CType(Lookup.Numbers.IntValue(187710), Infragistics.Win.DefaultableBoolean)
        Appearance45.BorderColor = System.Drawing.Color.FromArgb(Lookup.Numbers.IntValue(187714), Lookup.Numbers.IntValue(187718), Lookup.Numbers.IntValue(187722))
        Me.GrdSet.DisplayLayout.Override.SelectedRowAppearance = Appearance45
        Appearance46.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrdSet.DisplayLayout.Override.TemplateAddRowAppearance = Appearance46
        Me.GrdSet.DisplayLayout.ScrollBounds = CType(Lookup.Numbers.IntValue(187726), Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.GrdSet.DisplayLayout.ScrollStyle = CType(Lookup.Numbers.IntValue(187730), Infragistics.Win.UltraWinGrid.ScrollStyle)
        Me.GrdSet.Dock = CType(Lookup.Numbers.IntValue(187734), System.Windows.Forms.DockStyle)
        Me.GrdSet.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(187738), CType(Lookup.Numbers.IntValue(187742), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(187746), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(187750)))
        Me.GrdSet.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(187754), Lookup.Numbers.IntValue(187758))
        Me.GrdSet.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(187762))
        Me.GrdSet.Name = Lookup.Strings.Text(242403)
        Me.GrdSet.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(187766), Lookup.Numbers.IntValue(187770))
        Me.GrdSet.TabIndex = Lookup.Numbers.IntValue(187774)
        '
        'TBarMgr
        '
        Appearance47.BackColor = System.Drawing.Color.Silver
        Appearance47.BackColor2 = System.Drawing.Color.White
        Appearance47.BackGradientStyle = CType(Lookup.Numbers.IntValue(187778), Infragistics.Win.GradientStyle)
        Me.TBarMgr.Appearance = Appearance47
        Me.TBarMgr.DesignerFlags = Lookup.Numbers.IntValue(187782)
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(Lookup.Numbers.IntValue(187786), Lookup.Numbers.IntValue(187790))
        Me.TBarMgr.LockToolbars = Lookup.Numbers.IntValue(187794) <> 0
        Me.TBarMgr.MdiMergeable = Lookup.Numbers.IntValue(187798) <> 0
        Me.TBarMgr.ShowFullMenusDelay = Lookup.Numbers.IntValue(187802)
        Me.TBarMgr.ShowQuickCustomizeButton = Lookup.Numbers.IntValue(187806) <> 0
        Me.TBarMgr.ShowShortcutsInToolTips = Lookup.Numbers.IntValue(187810) <> 0
        UltraToolbar1.DockedColumn = Lookup.Numbers.IntValue(187814)
        UltraToolbar1.DockedRow = Lookup.Numbers.IntValue(187818)
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
        UltraToolbar1.Text = Lookup.Strings.Text(23124)
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance48.Image = My.Resources.gbrnew
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance48
        ButtonTool4.SharedPropsInternal.Caption = Lookup.Strings.Text(25118)
        ButtonTool4.SharedPropsInternal.Shortcut = CType(Lookup.Numbers.IntValue(187846), System.Windows.Forms.Shortcut)
        ButtonTool4.SharedPropsInternal.ToolTipText = Lookup.Strings.Text(25548)
        Appearance49.Image = My.Resources.gbrsave
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance49
        ButtonTool5.SharedPropsInternal.Caption = Lookup.Strings.Text(25127)
        ButtonTool5.SharedPropsInternal.Shortcut = CType(Lookup.Numbers.IntValue(187850), System.Windows.Forms.Shortcut)
        ButtonTool5.SharedPropsInternal.ToolTipText = Lookup.Strings.Text(25573)
        Appearance50.Image = My.Resources.gbrexit
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance50
        ButtonTool6.SharedPropsInternal.Caption = Lookup.Strings.Text(25162)
        ButtonTool6.SharedPropsInternal.Shortcut = CType(Lookup.Numbers.IntValue(187854), System.Windows.Forms.Shortcut)
        ButtonTool6.SharedPropsInternal.ToolTipText = Lookup.Strings.Text(25678)
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, ButtonTool6})
        Me.TBarMgr.UseLargeImagesOnMenu = Lookup.Numbers.IntValue(187874) <> 0
        Me.TBarMgr.UseLargeImagesOnToolbar = Lookup.Numbers.IntValue(187878) <> 0
        '
        '_FrmMasuk_Toolbars_Dock_Area_Top
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Top.AccessibleRole = CType(Lookup.Numbers.IntValue(187882), System.Windows.Forms.AccessibleRole)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = CType(Lookup.Numbers.IntValue(187886), Infragistics.Win.UltraWinToolbars.DockedPosition)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(187890), Lookup.Numbers.IntValue(187894))
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(187898))
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = Lookup.Strings.Text(25483)
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(187902), Lookup.Numbers.IntValue(187906))
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.AccessibleRole = CType(Lookup.Numbers.IntValue(187910), System.Windows.Forms.AccessibleRole)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = CType(Lookup.Numbers.IntValue(187914), Infragistics.Win.UltraWinToolbars.DockedPosition)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(187918), Lookup.Numbers.IntValue(187922))
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(187926))
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = Lookup.Strings.Text(25721)
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(187930), Lookup.Numbers.IntValue(187934))
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Left
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Left.AccessibleRole = CType(Lookup.Numbers.IntValue(187938), System.Windows.Forms.AccessibleRole)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = CType(Lookup.Numbers.IntValue(187942), Infragistics.Win.UltraWinToolbars.DockedPosition)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(187946), Lookup.Numbers.IntValue(187950))
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(187954))
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = Lookup.Strings.Text(25792)
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(187958), Lookup.Numbers.IntValue(187962))
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmMasuk_Toolbars_Dock_Area_Right
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Right.AccessibleRole = CType(Lookup.Numbers.IntValue(187966), System.Windows.Forms.AccessibleRole)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = CType(Lookup.Numbers.IntValue(187970), Infragistics.Win.UltraWinToolbars.DockedPosition)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(187974), Lookup.Numbers.IntValue(187978))
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(187982))
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = Lookup.Strings.Text(25859)
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(187986), Lookup.Numbers.IntValue(187990))
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.TabC)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmPO_Fill_Panel.Dock = CType(Lookup.Numbers.IntValue(187994), System.Windows.Forms.DockStyle)
        Me.FrmPO_Fill_Panel.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(187998), Lookup.Numbers.IntValue(188002))
        Me.FrmPO_Fill_Panel.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188006))
        Me.FrmPO_Fill_Panel.Name = Lookup.Strings.Text(25928)
        Me.FrmPO_Fill_Panel.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188010), Lookup.Numbers.IntValue(188014))
        Me.FrmPO_Fill_Panel.TabIndex = Lookup.Numbers.IntValue(188018)
        '
        'TabC
        '
        Appearance51.FontData.BoldAsString = Lookup.Strings.Text(793)
        Me.TabC.ActiveTabAppearance = Appearance51
        Me.TabC.Anchor = CType(Lookup.Numbers.IntValue(188022), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabC.Controls.Add(Me.UltraTabPageControl1)
        Me.TabC.Controls.Add(Me.UltraTabPageControl2)
        Me.TabC.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188026), Lookup.Numbers.IntValue(188030))
        Me.TabC.Name = Lookup.Strings.Text(916)
        Me.TabC.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabC.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188034), Lookup.Numbers.IntValue(188038))
        Me.TabC.TabIndex = Lookup.Numbers.IntValue(188042)
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = Lookup.Strings.Text(108437)
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = Lookup.Strings.Text(242416)
        Me.TabC.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188058), Lookup.Numbers.IntValue(188062))
        Me.UltraTabSharedControlsPage1.Name = Lookup.Strings.Text(953)
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188066), Lookup.Numbers.IntValue(188070))
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType(Lookup.Numbers.IntValue(188074), System.Windows.Forms.AnchorStyles)
        Appearance52.BackColor = System.Drawing.Color.AliceBlue
        Appearance52.BackGradientStyle = CType(Lookup.Numbers.IntValue(188078), Infragistics.Win.GradientStyle)
        Me.Gbox1.Appearance = Appearance52
        Me.Gbox1.Controls.Add(Me.TBoxCO)
        Me.Gbox1.Controls.Add(Me.TBoxCons1)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.Gbox1.Controls.Add(Me.TBoxStdQSJ)
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.TBoxQtySJ)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.TBoxStdu)
        Me.Gbox1.Controls.Add(Me.TBoxStdqO)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.TBoxUnit)
        Me.Gbox1.Controls.Add(Me.TBoxQtyO)
        Me.Gbox1.Controls.Add(Me.Label11)
        Me.Gbox1.Controls.Add(Me.TBoxProdukNama)
        Me.Gbox1.Controls.Add(Me.TBoxProduk)
        Me.Gbox1.Controls.Add(Me.Label2)
        Appearance53.FontData.SizeInPoints = Lookup.Numbers.FloatValue(188082)
        Me.Gbox1.HeaderAppearance = Appearance53
        Me.Gbox1.HeaderBorderStyle = CType(Lookup.Numbers.IntValue(188086), Infragistics.Win.UIElementBorderStyle)
        Me.Gbox1.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188090), Lookup.Numbers.IntValue(188094))
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188098))
        Me.Gbox1.Name = Lookup.Strings.Text(26136)
        Me.Gbox1.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188102), Lookup.Numbers.IntValue(188106))
        Me.Gbox1.TabIndex = Lookup.Numbers.IntValue(188110)
        '
        'TBoxCO
        '
        Me.TBoxCO.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxCO.Enabled = Lookup.Numbers.IntValue(188114) <> 0
        Me.TBoxCO.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188118), CType(Lookup.Numbers.IntValue(188122), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188126), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188130)))
        Me.TBoxCO.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxCO.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188134), Lookup.Numbers.IntValue(188138))
        Me.TBoxCO.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188142))
        Me.TBoxCO.Mask = Lookup.Strings.Text(26294)
        Me.TBoxCO.Name = Lookup.Strings.Text(242445)
        Me.TBoxCO.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188146), Lookup.Numbers.IntValue(188150))
        Me.TBoxCO.TabIndex = Lookup.Numbers.IntValue(188154)
        Me.TBoxCO.Tag = Lookup.Strings.Text(6217)
        '
        'TBoxCons1
        '
        Me.TBoxCons1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxCons1.Enabled = Lookup.Numbers.IntValue(188158) <> 0
        Me.TBoxCons1.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188162), Lookup.Numbers.IntValue(188166))
        Me.TBoxCons1.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188170))
        Me.TBoxCons1.Name = Lookup.Strings.Text(26330)
        Me.TBoxCons1.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188174), Lookup.Numbers.IntValue(188178))
        Me.TBoxCons1.TabIndex = Lookup.Numbers.IntValue(188182)
        Me.TBoxCons1.Tag = Lookup.Strings.Text(6217)
        '
        'Label6
        '
        Me.Label6.AutoSize = Lookup.Numbers.IntValue(188186) <> 0
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188190), CType(Lookup.Numbers.IntValue(188194), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188198), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188202)))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188206), Lookup.Numbers.IntValue(188210))
        Me.Label6.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188214), Lookup.Numbers.IntValue(188218), Lookup.Numbers.IntValue(188222), Lookup.Numbers.IntValue(188226))
        Me.Label6.Name = Lookup.Strings.Text(47028)
        Me.Label6.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188230), Lookup.Numbers.IntValue(188234))
        Me.Label6.TabIndex = Lookup.Numbers.IntValue(188238)
        Me.Label6.Text = Lookup.Strings.Text(10145)
        '
        'Label1
        '
        Me.Label1.AutoSize = Lookup.Numbers.IntValue(188242) <> 0
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188246), CType(Lookup.Numbers.IntValue(188250), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188254), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188258)))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188262), Lookup.Numbers.IntValue(188266))
        Me.Label1.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188270), Lookup.Numbers.IntValue(188274), Lookup.Numbers.IntValue(188278), Lookup.Numbers.IntValue(188282))
        Me.Label1.Name = Lookup.Strings.Text(1753)
        Me.Label1.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188286), Lookup.Numbers.IntValue(188290))
        Me.Label1.TabIndex = Lookup.Numbers.IntValue(188294)
        Me.Label1.Tag = Lookup.Strings.Text(6217)
        Me.Label1.Text = Lookup.Strings.Text(10793)
        '
        'TBoxNo
        '
        Me.TBoxNo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxNo.Enabled = Lookup.Numbers.IntValue(188298) <> 0
        Me.TBoxNo.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188302), CType(Lookup.Numbers.IntValue(188306), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188310), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188314)))
        Me.TBoxNo.ForeColor = System.Drawing.Color.DarkGreen
        Me.TBoxNo.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188318), Lookup.Numbers.IntValue(188322))
        Me.TBoxNo.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188326))
        Me.TBoxNo.Mask = Lookup.Strings.Text(26294)
        Me.TBoxNo.Name = Lookup.Strings.Text(26377)
        Me.TBoxNo.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188330), Lookup.Numbers.IntValue(188334))
        Me.TBoxNo.TabIndex = Lookup.Numbers.IntValue(188338)
        Me.TBoxNo.Tag = Lookup.Strings.Text(6217)
        '
        'TBoxCons
        '
        Me.TBoxCons.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxCons.Enabled = Lookup.Numbers.IntValue(188342) <> 0
        Me.TBoxCons.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188346), Lookup.Numbers.IntValue(188350))
        Me.TBoxCons.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188354))
        Me.TBoxCons.Name = Lookup.Strings.Text(26390)
        Me.TBoxCons.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188358), Lookup.Numbers.IntValue(188362))
        Me.TBoxCons.TabIndex = Lookup.Numbers.IntValue(188366)
        Me.TBoxCons.Tag = Lookup.Strings.Text(6217)
        '
        'TBoxStdQSJ
        '
        Appearance54.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxStdQSJ.Appearance = Appearance54
        Me.TBoxStdQSJ.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxStdQSJ.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188370), CType(Lookup.Numbers.IntValue(188374), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188378), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188382)))
        Me.TBoxStdQSJ.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188386), Lookup.Numbers.IntValue(188390))
        Me.TBoxStdQSJ.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188394))
        Me.TBoxStdQSJ.MaskInput = Lookup.Strings.Text(242458)
        Me.TBoxStdQSJ.Name = Lookup.Strings.Text(242491)
        Me.TBoxStdQSJ.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188398), Lookup.Numbers.IntValue(188402))
        Me.TBoxStdQSJ.TabIndex = Lookup.Numbers.IntValue(188406)
        '
        'Label5
        '
        Me.Label5.AutoSize = Lookup.Numbers.IntValue(188410) <> 0
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188414), CType(Lookup.Numbers.IntValue(188418), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188422), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188426)))
        Me.Label5.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label5.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188430), Lookup.Numbers.IntValue(188434))
        Me.Label5.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188438), Lookup.Numbers.IntValue(188442), Lookup.Numbers.IntValue(188446), Lookup.Numbers.IntValue(188450))
        Me.Label5.Name = Lookup.Strings.Text(26147)
        Me.Label5.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188454), Lookup.Numbers.IntValue(188458))
        Me.Label5.TabIndex = Lookup.Numbers.IntValue(188462)
        Me.Label5.Text = Lookup.Strings.Text(242512)
        '
        'TBoxQtySJ
        '
        Appearance55.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxQtySJ.Appearance = Appearance55
        Me.TBoxQtySJ.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxQtySJ.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188466), CType(Lookup.Numbers.IntValue(188470), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188474), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188478)))
        Me.TBoxQtySJ.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188482), Lookup.Numbers.IntValue(188486))
        Me.TBoxQtySJ.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188490))
        Me.TBoxQtySJ.MaskInput = Lookup.Strings.Text(242458)
        Me.TBoxQtySJ.Name = Lookup.Strings.Text(242527)
        Me.TBoxQtySJ.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188494), Lookup.Numbers.IntValue(188498))
        Me.TBoxQtySJ.TabIndex = Lookup.Numbers.IntValue(188502)
        '
        'Label4
        '
        Me.Label4.AutoSize = Lookup.Numbers.IntValue(188506) <> 0
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188510), CType(Lookup.Numbers.IntValue(188514), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188518), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188522)))
        Me.Label4.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label4.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188526), Lookup.Numbers.IntValue(188530))
        Me.Label4.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188534), Lookup.Numbers.IntValue(188538), Lookup.Numbers.IntValue(188542), Lookup.Numbers.IntValue(188546))
        Me.Label4.Name = Lookup.Strings.Text(16054)
        Me.Label4.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188550), Lookup.Numbers.IntValue(188554))
        Me.Label4.TabIndex = Lookup.Numbers.IntValue(188558)
        Me.Label4.Text = Lookup.Strings.Text(242546)
        '
        'TBoxStdu
        '
        Me.TBoxStdu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxStdu.CharacterCasing = CType(Lookup.Numbers.IntValue(188562), System.Windows.Forms.CharacterCasing)
        Me.TBoxStdu.Enabled = Lookup.Numbers.IntValue(188566) <> 0
        Me.TBoxStdu.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188570), Lookup.Numbers.IntValue(188574))
        Me.TBoxStdu.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188578))
        Me.TBoxStdu.Name = Lookup.Strings.Text(157900)
        Me.TBoxStdu.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188582), Lookup.Numbers.IntValue(188586))
        Me.TBoxStdu.TabIndex = Lookup.Numbers.IntValue(188590)
        '
        'TBoxStdqO
        '
        Appearance56.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxStdqO.Appearance = Appearance56
        Me.TBoxStdqO.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxStdqO.Enabled = Lookup.Numbers.IntValue(188594) <> 0
        Me.TBoxStdqO.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188598), CType(Lookup.Numbers.IntValue(188602), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188606), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188610)))
        Me.TBoxStdqO.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188614), Lookup.Numbers.IntValue(188618))
        Me.TBoxStdqO.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188622))
        Me.TBoxStdqO.MaskInput = Lookup.Strings.Text(242458)
        Me.TBoxStdqO.Name = Lookup.Strings.Text(242559)
        Me.TBoxStdqO.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188626), Lookup.Numbers.IntValue(188630))
        Me.TBoxStdqO.TabIndex = Lookup.Numbers.IntValue(188634)
        '
        'Label3
        '
        Me.Label3.AutoSize = Lookup.Numbers.IntValue(188638) <> 0
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188642), CType(Lookup.Numbers.IntValue(188646), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188650), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188654)))
        Me.Label3.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label3.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188658), Lookup.Numbers.IntValue(188662))
        Me.Label3.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188666), Lookup.Numbers.IntValue(188670), Lookup.Numbers.IntValue(188674), Lookup.Numbers.IntValue(188678))
        Me.Label3.Name = Lookup.Strings.Text(15996)
        Me.Label3.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188682), Lookup.Numbers.IntValue(188686))
        Me.Label3.TabIndex = Lookup.Numbers.IntValue(188690)
        Me.Label3.Text = Lookup.Strings.Text(242578)
        '
        'TBoxUnit
        '
        Me.TBoxUnit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxUnit.CharacterCasing = CType(Lookup.Numbers.IntValue(188694), System.Windows.Forms.CharacterCasing)
        Me.TBoxUnit.Enabled = Lookup.Numbers.IntValue(188698) <> 0
        Me.TBoxUnit.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188702), Lookup.Numbers.IntValue(188706))
        Me.TBoxUnit.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188710))
        Me.TBoxUnit.Name = Lookup.Strings.Text(179009)
        Me.TBoxUnit.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188714), Lookup.Numbers.IntValue(188718))
        Me.TBoxUnit.TabIndex = Lookup.Numbers.IntValue(188722)
        '
        'TBoxQtyO
        '
        Appearance57.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxQtyO.Appearance = Appearance57
        Me.TBoxQtyO.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxQtyO.Enabled = Lookup.Numbers.IntValue(188726) <> 0
        Me.TBoxQtyO.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188730), CType(Lookup.Numbers.IntValue(188734), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188738), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188742)))
        Me.TBoxQtyO.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188746), Lookup.Numbers.IntValue(188750))
        Me.TBoxQtyO.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188754))
        Me.TBoxQtyO.MaskInput = Lookup.Strings.Text(242458)
        Me.TBoxQtyO.Name = Lookup.Strings.Text(242599)
        Me.TBoxQtyO.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188758), Lookup.Numbers.IntValue(188762))
        Me.TBoxQtyO.TabIndex = Lookup.Numbers.IntValue(188766)
        '
        'Label11
        '
        Me.Label11.AutoSize = Lookup.Numbers.IntValue(188770) <> 0
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188774), CType(Lookup.Numbers.IntValue(188778), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188782), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188786)))
        Me.Label11.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.Label11.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188790), Lookup.Numbers.IntValue(188794))
        Me.Label11.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188798), Lookup.Numbers.IntValue(188802), Lookup.Numbers.IntValue(188806), Lookup.Numbers.IntValue(188810))
        Me.Label11.Name = Lookup.Strings.Text(123092)
        Me.Label11.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188814), Lookup.Numbers.IntValue(188818))
        Me.Label11.TabIndex = Lookup.Numbers.IntValue(188822)
        Me.Label11.Text = Lookup.Strings.Text(242616)
        '
        'TBoxProdukNama
        '
        Me.TBoxProdukNama.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxProdukNama.CharacterCasing = CType(Lookup.Numbers.IntValue(188826), System.Windows.Forms.CharacterCasing)
        Me.TBoxProdukNama.Enabled = Lookup.Numbers.IntValue(188830) <> 0
        Me.TBoxProdukNama.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188834), Lookup.Numbers.IntValue(188838))
        Me.TBoxProdukNama.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188842))
        Me.TBoxProdukNama.Name = Lookup.Strings.Text(242635)
        Me.TBoxProdukNama.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188846), Lookup.Numbers.IntValue(188850))
        Me.TBoxProdukNama.TabIndex = Lookup.Numbers.IntValue(188854)
        '
        'TBoxProduk
        '
        Me.TBoxProduk.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TBoxProduk.CharacterCasing = CType(Lookup.Numbers.IntValue(188858), System.Windows.Forms.CharacterCasing)
        Me.TBoxProduk.Enabled = Lookup.Numbers.IntValue(188862) <> 0
        Me.TBoxProduk.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188866), Lookup.Numbers.IntValue(188870))
        Me.TBoxProduk.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188874))
        Me.TBoxProduk.Name = Lookup.Strings.Text(157620)
        Me.TBoxProduk.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188878), Lookup.Numbers.IntValue(188882))
        Me.TBoxProduk.TabIndex = Lookup.Numbers.IntValue(188886)
        '
        'Label2
        '
        Me.Label2.AutoSize = Lookup.Numbers.IntValue(188890) <> 0
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(Lookup.Strings.Text(815), Lookup.Numbers.FloatValue(188894), CType(Lookup.Numbers.IntValue(188898), System.Drawing.FontStyle), CType(Lookup.Numbers.IntValue(188902), System.Drawing.GraphicsUnit), CByte(Lookup.Numbers.IntValue(188906)))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(Lookup.Numbers.IntValue(188910), Lookup.Numbers.IntValue(188914))
        Me.Label2.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(188918), Lookup.Numbers.IntValue(188922), Lookup.Numbers.IntValue(188926), Lookup.Numbers.IntValue(188930))
        Me.Label2.Name = Lookup.Strings.Text(20332)
        Me.Label2.Size = New System.Drawing.Size(Lookup.Numbers.IntValue(188934), Lookup.Numbers.IntValue(188938))
        Me.Label2.TabIndex = Lookup.Numbers.IntValue(188942)
        Me.Label2.Text = Lookup.Strings.Text(24382)
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = Lookup.Numbers.IntValue(188946)
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = Lookup.Numbers.IntValue(188950)
        Me.TTips.IsBalloon = Lookup.Numbers.IntValue(188954) <> 0
        Me.TTips.ReshowDelay = Lookup.Numbers.IntValue(188958)
        Me.TTips.ToolTipIcon = CType(Lookup.Numbers.IntValue(188962), System.Windows.Forms.ToolTipIcon)
        Me.TTips.ToolTipTitle = Lookup.Strings.Text(26407)
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'DataColumn45
        '
        Me.DataColumn45.Caption = Lookup.Strings.Text(26053)
        Me.DataColumn45.ColumnName = Lookup.Strings.Text(674)
        Me.DataColumn45.MaxLength = Lookup.Numbers.IntValue(188966)
        '
        'DataColumn46
        '
        Me.DataColumn46.Caption = Lookup.Strings.Text(13915)
        Me.DataColumn46.ColumnName = Lookup.Strings.Text(25175)
        Me.DataColumn46.DefaultValue = ""
        '
        'DataColumn47
        '
        Me.DataColumn47.Caption = Lookup.Strings.Text(13315)
        Me.DataColumn47.ColumnName = Lookup.Strings.Text(25194)
        Me.DataColumn47.DefaultValue = ""
        '
        'DataColumn48
        '
        Me.DataColumn48.Caption = Lookup.Strings.Text(26060)
        Me.DataColumn48.ColumnName = Lookup.Strings.Text(25213)
        Me.DataColumn48.DefaultValue = ""
        '
        'DataColumn49
        '
        Me.DataColumn49.Caption = Lookup.Strings.Text(26087)
        Me.DataColumn49.ColumnName = Lookup.Strings.Text(25224)
        Me.DataColumn49.DataType = GetType(Decimal)
        Me.DataColumn49.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn50
        '
        Me.DataColumn50.Caption = Lookup.Strings.Text(26104)
        Me.DataColumn50.ColumnName = Lookup.Strings.Text(25239)
        Me.DataColumn50.DataType = GetType(Decimal)
        Me.DataColumn50.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn51
        '
        Me.DataColumn51.Caption = Lookup.Strings.Text(25256)
        Me.DataColumn51.ColumnName = Lookup.Strings.Text(25256)
        Me.DataColumn51.DataType = GetType(Decimal)
        Me.DataColumn51.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn52
        '
        Me.DataColumn52.Caption = Lookup.Strings.Text(15546)
        Me.DataColumn52.ColumnName = Lookup.Strings.Text(1671)
        Me.DataColumn52.DataType = GetType(Decimal)
        Me.DataColumn52.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn53
        '
        Me.DataColumn53.ColumnName = Lookup.Strings.Text(25263)
        Me.DataColumn53.DefaultValue = ""
        '
        'DataColumn54
        '
        Me.DataColumn54.ColumnName = Lookup.Strings.Text(2444)
        Me.DataColumn54.DefaultValue = ""
        '
        'DataColumn55
        '
        Me.DataColumn55.ColumnName = Lookup.Strings.Text(25272)
        Me.DataColumn55.DefaultValue = ""
        '
        'DataColumn56
        '
        Me.DataColumn56.ColumnName = Lookup.Strings.Text(25297)
        Me.DataColumn56.DefaultValue = ""
        '
        'DataColumn57
        '
        Me.DataColumn57.ColumnName = Lookup.Strings.Text(25314)
        Me.DataColumn57.DataType = GetType(Decimal)
        Me.DataColumn57.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn58
        '
        Me.DataColumn58.ColumnName = Lookup.Strings.Text(25327)
        Me.DataColumn58.DataType = GetType(Decimal)
        Me.DataColumn58.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn59
        '
        Me.DataColumn59.ColumnName = Lookup.Strings.Text(25342)
        Me.DataColumn59.DefaultValue = ""
        '
        'DataColumn60
        '
        Me.DataColumn60.ColumnName = Lookup.Strings.Text(25357)
        Me.DataColumn60.DefaultValue = ""
        '
        'DataColumn61
        '
        Me.DataColumn61.ColumnName = Lookup.Strings.Text(25372)
        Me.DataColumn61.DataType = GetType(Short)
        Me.DataColumn61.DefaultValue = CShort(Lookup.Numbers.IntValue(188994))
        '
        'DataColumn62
        '
        Me.DataColumn62.ColumnName = Lookup.Strings.Text(25381)
        Me.DataColumn62.DataType = GetType(Short)
        Me.DataColumn62.DefaultValue = CShort(Lookup.Numbers.IntValue(188998))
        '
        'DataColumn63
        '
        Me.DataColumn63.ColumnName = Lookup.Strings.Text(25388)
        Me.DataColumn63.DataType = GetType(Short)
        Me.DataColumn63.DefaultValue = CShort(Lookup.Numbers.IntValue(189002))
        '
        'DataColumn64
        '
        Me.DataColumn64.ColumnName = Lookup.Strings.Text(25395)
        Me.DataColumn64.DataType = GetType(Decimal)
        Me.DataColumn64.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn65
        '
        Me.DataColumn65.Caption = Lookup.Strings.Text(26123)
        Me.DataColumn65.ColumnName = Lookup.Strings.Text(25408)
        Me.DataColumn65.DefaultValue = ""
        '
        'DataColumn66
        '
        Me.DataColumn66.ColumnName = Lookup.Strings.Text(25421)
        Me.DataColumn66.DefaultValue = ""
        '
        'FrmSJSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(Lookup.Numbers.FloatValue(189010), Lookup.Numbers.FloatValue(189014))
        Me.AutoScaleMode = CType(Lookup.Numbers.IntValue(189018), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(Lookup.Numbers.IntValue(189022), Lookup.Numbers.IntValue(189026))
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(Lookup.Numbers.IntValue(189030))
        Me.Name = Lookup.Strings.Text(242664)
        Me.ShowIcon = Lookup.Numbers.IntValue(189034) <> 0
        Me.ShowInTaskbar = Lookup.Numbers.IntValue(189038) <> 0
        Me.StartPosition = CType(Lookup.Numbers.IntValue(189042), System.Windows.Forms.FormStartPosition)
        Me.Text = Lookup.Strings.Text(242681)
        Me.TopMost = Lookup.Numbers.IntValue(189046) <> 0
        Me.UltraTabPageControl1.ResumeLayout(Lookup.Numbers.IntValue(189050) <> 0)
        CType(Me.GridSJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTSJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(Lookup.Numbers.IntValue(189054) <> 0)
        CType(Me.GrdSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPO_Fill_Panel.ResumeLayout(Lookup.Numbers.IntValue(189058) <> 0)
        CType(Me.TabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabC.ResumeLayout(Lookup.Numbers.IntValue(189062) <> 0)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(Lookup.Numbers.IntValue(189066) <> 0)
        Me.Gbox1.PerformLayout()
        CType(Me.TBoxStdQSJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBoxQtySJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBoxStdqO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBoxQtyO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(Lookup.Numbers.IntValue(189070) <> 0)

    End Sub

    Private WithEvents GridSJ As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents DTSJ As System.Data.DataTable
    Private WithEvents DataColumn23 As System.Data.DataColumn
    Private WithEvents DataColumn24 As System.Data.DataColumn
    Private WithEvents DataColumn25 As System.Data.DataColumn
    Private WithEvents DataColumn26 As System.Data.DataColumn
    Private WithEvents DataColumn27 As System.Data.DataColumn
    Private WithEvents DataColumn28 As System.Data.DataColumn
    Private WithEvents DataColumn29 As System.Data.DataColumn
    Private WithEvents DataColumn30 As System.Data.DataColumn
    Private WithEvents DataColumn31 As System.Data.DataColumn
    Private WithEvents DataColumn32 As System.Data.DataColumn
    Private WithEvents DataColumn33 As System.Data.DataColumn
    Private WithEvents DataColumn34 As System.Data.DataColumn
    Private WithEvents DataColumn35 As System.Data.DataColumn
    Private WithEvents DataColumn36 As System.Data.DataColumn
    Private WithEvents DataColumn37 As System.Data.DataColumn
    Private WithEvents DataColumn38 As System.Data.DataColumn
    Private WithEvents DataColumn39 As System.Data.DataColumn
    Private WithEvents DataColumn40 As System.Data.DataColumn
    Private WithEvents DataColumn41 As System.Data.DataColumn
    Private WithEvents DataColumn42 As System.Data.DataColumn
    Private WithEvents DataColumn43 As System.Data.DataColumn
    Private WithEvents DataColumn44 As System.Data.DataColumn
    Private WithEvents DataColumn14 As System.Data.DataColumn
    Private WithEvents DataColumn15 As System.Data.DataColumn
    Private WithEvents DataColumn18 As System.Data.DataColumn
    Private WithEvents DataColumn6 As System.Data.DataColumn
    Private WithEvents DataColumn7 As System.Data.DataColumn
    Private WithEvents DtSet As System.Data.DataTable
    Private WithEvents DataColumn1 As System.Data.DataColumn
    Private WithEvents DataColumn2 As System.Data.DataColumn
    Private WithEvents DataColumn3 As System.Data.DataColumn
    Private WithEvents DataColumn4 As System.Data.DataColumn
    Private WithEvents DataColumn5 As System.Data.DataColumn
    Private WithEvents GrdSet As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents DSSJ As System.Data.DataSet
    Private WithEvents CMnProduk As System.Windows.Forms.ContextMenuStrip
    Private WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents FrmPO_Fill_Panel As System.Windows.Forms.Panel
    Private WithEvents TabC As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Private WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TBoxCO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TBoxCons1 As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBoxNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TBoxCons As System.Windows.Forms.TextBox
    Friend WithEvents TBoxStdQSJ As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBoxQtySJ As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBoxStdu As System.Windows.Forms.TextBox
    Friend WithEvents TBoxStdqO As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBoxUnit As System.Windows.Forms.TextBox
    Friend WithEvents TBoxQtyO As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TBoxProdukNama As System.Windows.Forms.TextBox
    Friend WithEvents TBoxProduk As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents TTips As System.Windows.Forms.ToolTip
    Private WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Private WithEvents DataColumn45 As System.Data.DataColumn
    Private WithEvents DataColumn46 As System.Data.DataColumn
    Private WithEvents DataColumn47 As System.Data.DataColumn
    Private WithEvents DataColumn48 As System.Data.DataColumn
    Private WithEvents DataColumn49 As System.Data.DataColumn
    Private WithEvents DataColumn50 As System.Data.DataColumn
    Private WithEvents DataColumn51 As System.Data.DataColumn
    Private WithEvents DataColumn52 As System.Data.DataColumn
    Private WithEvents DataColumn53 As System.Data.DataColumn
    Private WithEvents DataColumn54 As System.Data.DataColumn
    Private WithEvents DataColumn55 As System.Data.DataColumn
    Private WithEvents DataColumn56 As System.Data.DataColumn
    Private WithEvents DataColumn57 As System.Data.DataColumn
    Private WithEvents DataColumn58 As System.Data.DataColumn
    Private WithEvents DataColumn59 As System.Data.DataColumn
    Private WithEvents DataColumn60 As System.Data.DataColumn
    Private WithEvents DataColumn61 As System.Data.DataColumn
    Private WithEvents DataColumn62 As System.Data.DataColumn
    Private WithEvents DataColumn63 As System.Data.DataColumn
    Private WithEvents DataColumn64 As System.Data.DataColumn
    Private WithEvents DataColumn65 As System.Data.DataColumn
    Private WithEvents DataColumn66 As System.Data.DataColumn
End Class
