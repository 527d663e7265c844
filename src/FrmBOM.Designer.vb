Partial Class FrmBOM
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmBOM_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents DtpTgl As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DSBom As System.Data.DataSet
    Friend WithEvents DTBOM As System.Data.DataTable
    Friend WithEvents DataColumn40 As System.Data.DataColumn
    Friend WithEvents DataColumn41 As System.Data.DataColumn
    Friend WithEvents DataColumn42 As System.Data.DataColumn
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents CMnProduk As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents TBoxNama As System.Windows.Forms.TextBox
    Friend WithEvents TBoxStdu As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents TBoxTIpe As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CboCus As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CBoSales As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ChkBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox7 As System.Windows.Forms.CheckBox
    'Required by the Windows Form Designer
    'It creates the controls the code uses and places them plainly.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnNew")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnSave")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("cmdSave")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnPrint")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnClose")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tool_Delete")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnNew")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnSave")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("cmdSave")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnPrint")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnClose")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tool_Delete")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmBOM_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxProduk = New System.Windows.Forms.TextBox()
        Me.TBoxNama = New System.Windows.Forms.TextBox()
        Me.TBoxTIpe = New System.Windows.Forms.TextBox()
        Me.TBoxStdu = New System.Windows.Forms.TextBox()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.TBoxNoMC = New System.Windows.Forms.TextBox()
        Me.CboCus = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.CBoSales = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.CboAddr = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.ChkBox1 = New System.Windows.Forms.CheckBox()
        Me.ChkBox2 = New System.Windows.Forms.CheckBox()
        Me.ChkBox3 = New System.Windows.Forms.CheckBox()
        Me.ChkBox4 = New System.Windows.Forms.CheckBox()
        Me.ChkBox5 = New System.Windows.Forms.CheckBox()
        Me.ChkBox6 = New System.Windows.Forms.CheckBox()
        Me.ChkBox7 = New System.Windows.Forms.CheckBox()
        Me.ChkBox8 = New System.Windows.Forms.CheckBox()
        Me.ChkBox9 = New System.Windows.Forms.CheckBox()
        Me.ChkBox10 = New System.Windows.Forms.CheckBox()
        Me.ChkBox11 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOW1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOW2 = New System.Windows.Forms.CheckBox()
        Me.TBoxOFilm = New System.Windows.Forms.TextBox()
        Me.TBoxOMesin = New System.Windows.Forms.TextBox()
        Me.ChkBoxLF1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLF2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLF3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLF4 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLF5 = New System.Windows.Forms.CheckBox()
        Me.TBoxLF = New System.Windows.Forms.TextBox()
        Me.ChkBoxLS1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLS2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLS3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLS4 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLS5 = New System.Windows.Forms.CheckBox()
        Me.TBoxLS = New System.Windows.Forms.TextBox()
        Me.TboxLSF = New System.Windows.Forms.TextBox()
        Me.TboxLSheet = New System.Windows.Forms.TextBox()
        Me.TboxLDuplex = New System.Windows.Forms.TextBox()
        Me.ChkBoxLD1 = New System.Windows.Forms.CheckBox()
        Me.TboxPDimensi = New System.Windows.Forms.TextBox()
        Me.TboxPCruise = New System.Windows.Forms.TextBox()
        Me.TboxPUp = New System.Windows.Forms.TextBox()
        Me.TboxPKertas = New System.Windows.Forms.TextBox()
        Me.TboxPKertasNm = New System.Windows.Forms.TextBox()
        Me.TboxPProses = New System.Windows.Forms.TextBox()
        Me.TboxPUPotong = New System.Windows.Forms.TextBox()
        Me.TboxPSerat = New System.Windows.Forms.TextBox()
        Me.TboxPPlano = New System.Windows.Forms.TextBox()
        Me.TboxPPotong = New System.Windows.Forms.TextBox()
        Me.ChkBoxOv1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOv2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOv3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOv4 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOv5 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOv6 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOv7 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOv8 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxOv9 = New System.Windows.Forms.CheckBox()
        Me.TBoxOVL = New System.Windows.Forms.TextBox()
        Me.ChkBoxP1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxP2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxP3 = New System.Windows.Forms.CheckBox()
        Me.TBoxPP = New System.Windows.Forms.TextBox()
        Me.ChkBoxPE = New System.Windows.Forms.CheckBox()
        Me.TBoxPPE = New System.Windows.Forms.TextBox()
        Me.TBoxPPond = New System.Windows.Forms.TextBox()
        Me.TBoxPpisau = New System.Windows.Forms.TextBox()
        Me.ChkBoxPL1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPL2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPL3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPL4 = New System.Windows.Forms.CheckBox()
        Me.TBoxPL = New System.Windows.Forms.TextBox()
        Me.ChkBoxPB1 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPB2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPB3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPB4 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxPB5 = New System.Windows.Forms.CheckBox()
        Me.TBoxPJumlah = New System.Windows.Forms.TextBox()
        Me.TBoxPLayer = New System.Windows.Forms.TextBox()
        Me.GrdOffsetW = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TabC = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.DSBom = New System.Data.DataSet()
        Me.DtOffset = New System.Data.DataTable()
        Me.DtCus = New System.Data.DataTable()
        Me.DtSales = New System.Data.DataTable()
        Me.DtAddr = New System.Data.DataTable()
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Me.TBarMgr.DockWithinContainer = Me
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6})
        UltraToolbar1.Text = "Toolbar1"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        ButtonTool7.SharedProps.Caption = "Baru"
        ButtonTool8.SharedProps.Caption = "Simpan"
        ButtonTool9.SharedProps.Caption = "Simpan Edit"
        ButtonTool10.SharedProps.Caption = "Print"
        ButtonTool11.SharedProps.Caption = "Close"
        ButtonTool12.SharedProps.Caption = "Hapus"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12})
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        '
        'Gbox1
        '
        Me.TBoxProduk.Location = New System.Drawing.Point(10, 20)
        Me.TBoxProduk.Size = New System.Drawing.Size(160, 22)
        Me.TBoxProduk.Name = "TBoxProduk"
        Me.Gbox1.Controls.Add(Me.TBoxProduk)
        Me.TBoxNama.Location = New System.Drawing.Point(180, 20)
        Me.TBoxNama.Size = New System.Drawing.Size(160, 22)
        Me.TBoxNama.Name = "TBoxNama"
        Me.Gbox1.Controls.Add(Me.TBoxNama)
        Me.TBoxTIpe.Location = New System.Drawing.Point(350, 20)
        Me.TBoxTIpe.Size = New System.Drawing.Size(160, 22)
        Me.TBoxTIpe.Name = "TBoxTIpe"
        Me.Gbox1.Controls.Add(Me.TBoxTIpe)
        Me.TBoxStdu.Location = New System.Drawing.Point(520, 20)
        Me.TBoxStdu.Size = New System.Drawing.Size(160, 22)
        Me.TBoxStdu.Name = "TBoxStdu"
        Me.Gbox1.Controls.Add(Me.TBoxStdu)
        Me.DtpTgl.Location = New System.Drawing.Point(690, 20)
        Me.DtpTgl.Size = New System.Drawing.Size(160, 22)
        Me.DtpTgl.Name = "DtpTgl"
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.TBoxNoMC.Location = New System.Drawing.Point(10, 46)
        Me.TBoxNoMC.Size = New System.Drawing.Size(160, 22)
        Me.TBoxNoMC.Name = "TBoxNoMC"
        Me.Gbox1.Controls.Add(Me.TBoxNoMC)
        Me.CboCus.Location = New System.Drawing.Point(180, 46)
        Me.CboCus.Size = New System.Drawing.Size(160, 22)
        Me.CboCus.Name = "CboCus"
        Me.Gbox1.Controls.Add(Me.CboCus)
        Me.CBoSales.Location = New System.Drawing.Point(350, 46)
        Me.CBoSales.Size = New System.Drawing.Size(160, 22)
        Me.CBoSales.Name = "CBoSales"
        Me.Gbox1.Controls.Add(Me.CBoSales)
        Me.CboAddr.Location = New System.Drawing.Point(520, 46)
        Me.CboAddr.Size = New System.Drawing.Size(160, 22)
        Me.CboAddr.Name = "CboAddr"
        Me.Gbox1.Controls.Add(Me.CboAddr)
        Me.ChkBox1.Text = "1"
        Me.ChkBox1.Location = New System.Drawing.Point(10, 80)
        Me.ChkBox1.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox1.Name = "ChkBox1"
        Me.Gbox1.Controls.Add(Me.ChkBox1)
        Me.ChkBox2.Text = "2"
        Me.ChkBox2.Location = New System.Drawing.Point(70, 80)
        Me.ChkBox2.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox2.Name = "ChkBox2"
        Me.Gbox1.Controls.Add(Me.ChkBox2)
        Me.ChkBox3.Text = "3"
        Me.ChkBox3.Location = New System.Drawing.Point(130, 80)
        Me.ChkBox3.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox3.Name = "ChkBox3"
        Me.Gbox1.Controls.Add(Me.ChkBox3)
        Me.ChkBox4.Text = "4"
        Me.ChkBox4.Location = New System.Drawing.Point(190, 80)
        Me.ChkBox4.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox4.Name = "ChkBox4"
        Me.Gbox1.Controls.Add(Me.ChkBox4)
        Me.ChkBox5.Text = "5"
        Me.ChkBox5.Location = New System.Drawing.Point(250, 80)
        Me.ChkBox5.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox5.Name = "ChkBox5"
        Me.Gbox1.Controls.Add(Me.ChkBox5)
        Me.ChkBox6.Text = "6"
        Me.ChkBox6.Location = New System.Drawing.Point(310, 80)
        Me.ChkBox6.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox6.Name = "ChkBox6"
        Me.Gbox1.Controls.Add(Me.ChkBox6)
        Me.ChkBox7.Text = "7"
        Me.ChkBox7.Location = New System.Drawing.Point(370, 80)
        Me.ChkBox7.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox7.Name = "ChkBox7"
        Me.Gbox1.Controls.Add(Me.ChkBox7)
        Me.ChkBox8.Text = "8"
        Me.ChkBox8.Location = New System.Drawing.Point(430, 80)
        Me.ChkBox8.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox8.Name = "ChkBox8"
        Me.Gbox1.Controls.Add(Me.ChkBox8)
        Me.ChkBox9.Text = "9"
        Me.ChkBox9.Location = New System.Drawing.Point(490, 80)
        Me.ChkBox9.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox9.Name = "ChkBox9"
        Me.Gbox1.Controls.Add(Me.ChkBox9)
        Me.ChkBox10.Text = "10"
        Me.ChkBox10.Location = New System.Drawing.Point(550, 80)
        Me.ChkBox10.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox10.Name = "ChkBox10"
        Me.Gbox1.Controls.Add(Me.ChkBox10)
        Me.ChkBox11.Text = "11"
        Me.ChkBox11.Location = New System.Drawing.Point(610, 80)
        Me.ChkBox11.Size = New System.Drawing.Size(50, 22)
        Me.ChkBox11.Name = "ChkBox11"
        Me.Gbox1.Controls.Add(Me.ChkBox11)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Gbox1.Size = New System.Drawing.Size(880, 110)
        Me.Gbox1.Name = "Gbox1"
        '
        'The tables, with the columns the code reads and writes
        '
        Me.DtOffset.Columns.Add("Item")
        Dim DtOffset_Pilih As New System.Data.DataColumn("Pilih", GetType(System.Boolean))
        DtOffset_Pilih.DefaultValue = False
        Me.DtOffset.Columns.Add(DtOffset_Pilih)
        Dim DtOffset_StdQty As New System.Data.DataColumn("StdQty", GetType(System.Decimal))
        DtOffset_StdQty.DefaultValue = 0D
        Me.DtOffset.Columns.Add(DtOffset_StdQty)
        Dim DtOffset_Dept As New System.Data.DataColumn("Dept", GetType(System.Int32))
        DtOffset_Dept.DefaultValue = 0
        Me.DtOffset.Columns.Add(DtOffset_Dept)
        Dim DtOffset_Urutan As New System.Data.DataColumn("Urutan", GetType(System.Int32))
        DtOffset_Urutan.DefaultValue = 0
        Me.DtOffset.Columns.Add(DtOffset_Urutan)
        Me.DtOffset.TableName = "DtOffset"
        Me.DtCus.Columns.Add("Code")
        Me.DtCus.Columns.Add("customer_name")
        Me.DtCus.Columns.Add("addrcode")
        Me.DtCus.TableName = "DtCus"
        Me.DtSales.Columns.Add("Code")
        Me.DtSales.Columns.Add("Nama")
        Me.DtSales.TableName = "DtSales"
        Me.DtAddr.Columns.Add("TBName")
        Me.DtAddr.Columns.Add("TBCode")
        Me.DtAddr.Columns.Add("Custaddr_id")
        Me.DtAddr.Columns.Add("SeqNo")
        Me.DtAddr.TableName = "DtAddr"
        Me.DB_Produk.Columns.Add("Kode_Produk")
        Me.DB_Produk.Columns.Add("Nama_produk")
        Me.DSBom.DataSetName = "DSBom"
        Me.DSBom.Tables.AddRange(New System.Data.DataTable() {Me.DtOffset})
        Me.GrdOffsetW.DataSource = Me.DSBom
        Me.GrdOffsetW.DataMember = "DtOffset"
        Me.GrdOffsetW.ContextMenuStrip = Me.CMnProduk
        Me.GrdOffsetW.Location = New System.Drawing.Point(10, 60)
        Me.GrdOffsetW.Size = New System.Drawing.Size(600, 250)
        Me.GrdOffsetW.Name = "GrdOffsetW"
        Me.UltraTabPageControl1.Controls.Add(Me.GrdOffsetW)
        Me.TBoxPLayer.Multiline = True
        Me.ChkBoxOW1.Text = "OW1"
        Me.ChkBoxOW1.Location = New System.Drawing.Point(10, 20)
        Me.ChkBoxOW1.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOW1.Name = "ChkBoxOW1"
        Me.UltraTabPageControl1.Controls.Add(Me.ChkBoxOW1)
        Me.ChkBoxOW2.Text = "OW2"
        Me.ChkBoxOW2.Location = New System.Drawing.Point(180, 20)
        Me.ChkBoxOW2.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOW2.Name = "ChkBoxOW2"
        Me.UltraTabPageControl1.Controls.Add(Me.ChkBoxOW2)
        Me.TBoxOFilm.Location = New System.Drawing.Point(350, 20)
        Me.TBoxOFilm.Size = New System.Drawing.Size(160, 22)
        Me.TBoxOFilm.Name = "TBoxOFilm"
        Me.UltraTabPageControl1.Controls.Add(Me.TBoxOFilm)
        Me.TBoxOMesin.Location = New System.Drawing.Point(520, 20)
        Me.TBoxOMesin.Size = New System.Drawing.Size(160, 22)
        Me.TBoxOMesin.Name = "TBoxOMesin"
        Me.UltraTabPageControl1.Controls.Add(Me.TBoxOMesin)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        UltraTab1.Key = "tab1"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Offset"
        Me.ChkBoxLF1.Text = "LF1"
        Me.ChkBoxLF1.Location = New System.Drawing.Point(10, 20)
        Me.ChkBoxLF1.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLF1.Name = "ChkBoxLF1"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLF1)
        Me.ChkBoxLF2.Text = "LF2"
        Me.ChkBoxLF2.Location = New System.Drawing.Point(180, 20)
        Me.ChkBoxLF2.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLF2.Name = "ChkBoxLF2"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLF2)
        Me.ChkBoxLF3.Text = "LF3"
        Me.ChkBoxLF3.Location = New System.Drawing.Point(350, 20)
        Me.ChkBoxLF3.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLF3.Name = "ChkBoxLF3"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLF3)
        Me.ChkBoxLF4.Text = "LF4"
        Me.ChkBoxLF4.Location = New System.Drawing.Point(520, 20)
        Me.ChkBoxLF4.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLF4.Name = "ChkBoxLF4"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLF4)
        Me.ChkBoxLF5.Text = "LF5"
        Me.ChkBoxLF5.Location = New System.Drawing.Point(690, 20)
        Me.ChkBoxLF5.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLF5.Name = "ChkBoxLF5"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLF5)
        Me.TBoxLF.Location = New System.Drawing.Point(10, 46)
        Me.TBoxLF.Size = New System.Drawing.Size(160, 22)
        Me.TBoxLF.Name = "TBoxLF"
        Me.UltraTabPageControl2.Controls.Add(Me.TBoxLF)
        Me.ChkBoxLS1.Text = "LS1"
        Me.ChkBoxLS1.Location = New System.Drawing.Point(180, 46)
        Me.ChkBoxLS1.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLS1.Name = "ChkBoxLS1"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLS1)
        Me.ChkBoxLS2.Text = "LS2"
        Me.ChkBoxLS2.Location = New System.Drawing.Point(350, 46)
        Me.ChkBoxLS2.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLS2.Name = "ChkBoxLS2"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLS2)
        Me.ChkBoxLS3.Text = "LS3"
        Me.ChkBoxLS3.Location = New System.Drawing.Point(520, 46)
        Me.ChkBoxLS3.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLS3.Name = "ChkBoxLS3"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLS3)
        Me.ChkBoxLS4.Text = "LS4"
        Me.ChkBoxLS4.Location = New System.Drawing.Point(690, 46)
        Me.ChkBoxLS4.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLS4.Name = "ChkBoxLS4"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLS4)
        Me.ChkBoxLS5.Text = "LS5"
        Me.ChkBoxLS5.Location = New System.Drawing.Point(10, 72)
        Me.ChkBoxLS5.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLS5.Name = "ChkBoxLS5"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLS5)
        Me.TBoxLS.Location = New System.Drawing.Point(180, 72)
        Me.TBoxLS.Size = New System.Drawing.Size(160, 22)
        Me.TBoxLS.Name = "TBoxLS"
        Me.UltraTabPageControl2.Controls.Add(Me.TBoxLS)
        Me.TboxLSF.Location = New System.Drawing.Point(350, 72)
        Me.TboxLSF.Size = New System.Drawing.Size(160, 22)
        Me.TboxLSF.Name = "TboxLSF"
        Me.UltraTabPageControl2.Controls.Add(Me.TboxLSF)
        Me.TboxLSheet.Location = New System.Drawing.Point(520, 72)
        Me.TboxLSheet.Size = New System.Drawing.Size(160, 22)
        Me.TboxLSheet.Name = "TboxLSheet"
        Me.UltraTabPageControl2.Controls.Add(Me.TboxLSheet)
        Me.TboxLDuplex.Location = New System.Drawing.Point(690, 72)
        Me.TboxLDuplex.Size = New System.Drawing.Size(160, 22)
        Me.TboxLDuplex.Name = "TboxLDuplex"
        Me.UltraTabPageControl2.Controls.Add(Me.TboxLDuplex)
        Me.ChkBoxLD1.Text = "LD1"
        Me.ChkBoxLD1.Location = New System.Drawing.Point(10, 98)
        Me.ChkBoxLD1.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxLD1.Name = "ChkBoxLD1"
        Me.UltraTabPageControl2.Controls.Add(Me.ChkBoxLD1)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        UltraTab2.Key = "tab2"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Laminasi"
        Me.TboxPDimensi.Location = New System.Drawing.Point(10, 20)
        Me.TboxPDimensi.Size = New System.Drawing.Size(160, 22)
        Me.TboxPDimensi.Name = "TboxPDimensi"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPDimensi)
        Me.TboxPCruise.Location = New System.Drawing.Point(180, 20)
        Me.TboxPCruise.Size = New System.Drawing.Size(160, 22)
        Me.TboxPCruise.Name = "TboxPCruise"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPCruise)
        Me.TboxPUp.Location = New System.Drawing.Point(350, 20)
        Me.TboxPUp.Size = New System.Drawing.Size(160, 22)
        Me.TboxPUp.Name = "TboxPUp"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPUp)
        Me.TboxPKertas.Location = New System.Drawing.Point(520, 20)
        Me.TboxPKertas.Size = New System.Drawing.Size(160, 22)
        Me.TboxPKertas.Name = "TboxPKertas"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPKertas)
        Me.TboxPKertasNm.Location = New System.Drawing.Point(690, 20)
        Me.TboxPKertasNm.Size = New System.Drawing.Size(160, 22)
        Me.TboxPKertasNm.Name = "TboxPKertasNm"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPKertasNm)
        Me.TboxPProses.Location = New System.Drawing.Point(10, 46)
        Me.TboxPProses.Size = New System.Drawing.Size(160, 22)
        Me.TboxPProses.Name = "TboxPProses"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPProses)
        Me.TboxPUPotong.Location = New System.Drawing.Point(180, 46)
        Me.TboxPUPotong.Size = New System.Drawing.Size(160, 22)
        Me.TboxPUPotong.Name = "TboxPUPotong"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPUPotong)
        Me.TboxPSerat.Location = New System.Drawing.Point(350, 46)
        Me.TboxPSerat.Size = New System.Drawing.Size(160, 22)
        Me.TboxPSerat.Name = "TboxPSerat"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPSerat)
        Me.TboxPPlano.Location = New System.Drawing.Point(520, 46)
        Me.TboxPPlano.Size = New System.Drawing.Size(160, 22)
        Me.TboxPPlano.Name = "TboxPPlano"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPPlano)
        Me.TboxPPotong.Location = New System.Drawing.Point(690, 46)
        Me.TboxPPotong.Size = New System.Drawing.Size(160, 22)
        Me.TboxPPotong.Name = "TboxPPotong"
        Me.UltraTabPageControl3.Controls.Add(Me.TboxPPotong)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        UltraTab3.Key = "tab3"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Kertas"
        Me.ChkBoxOv1.Text = "Ov1"
        Me.ChkBoxOv1.Location = New System.Drawing.Point(10, 20)
        Me.ChkBoxOv1.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv1.Name = "ChkBoxOv1"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv1)
        Me.ChkBoxOv2.Text = "Ov2"
        Me.ChkBoxOv2.Location = New System.Drawing.Point(180, 20)
        Me.ChkBoxOv2.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv2.Name = "ChkBoxOv2"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv2)
        Me.ChkBoxOv3.Text = "Ov3"
        Me.ChkBoxOv3.Location = New System.Drawing.Point(350, 20)
        Me.ChkBoxOv3.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv3.Name = "ChkBoxOv3"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv3)
        Me.ChkBoxOv4.Text = "Ov4"
        Me.ChkBoxOv4.Location = New System.Drawing.Point(520, 20)
        Me.ChkBoxOv4.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv4.Name = "ChkBoxOv4"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv4)
        Me.ChkBoxOv5.Text = "Ov5"
        Me.ChkBoxOv5.Location = New System.Drawing.Point(690, 20)
        Me.ChkBoxOv5.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv5.Name = "ChkBoxOv5"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv5)
        Me.ChkBoxOv6.Text = "Ov6"
        Me.ChkBoxOv6.Location = New System.Drawing.Point(10, 46)
        Me.ChkBoxOv6.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv6.Name = "ChkBoxOv6"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv6)
        Me.ChkBoxOv7.Text = "Ov7"
        Me.ChkBoxOv7.Location = New System.Drawing.Point(180, 46)
        Me.ChkBoxOv7.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv7.Name = "ChkBoxOv7"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv7)
        Me.ChkBoxOv8.Text = "Ov8"
        Me.ChkBoxOv8.Location = New System.Drawing.Point(350, 46)
        Me.ChkBoxOv8.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv8.Name = "ChkBoxOv8"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv8)
        Me.ChkBoxOv9.Text = "Ov9"
        Me.ChkBoxOv9.Location = New System.Drawing.Point(520, 46)
        Me.ChkBoxOv9.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxOv9.Name = "ChkBoxOv9"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxOv9)
        Me.TBoxOVL.Location = New System.Drawing.Point(690, 46)
        Me.TBoxOVL.Size = New System.Drawing.Size(160, 22)
        Me.TBoxOVL.Name = "TBoxOVL"
        Me.UltraTabPageControl4.Controls.Add(Me.TBoxOVL)
        Me.ChkBoxP1.Text = "P1"
        Me.ChkBoxP1.Location = New System.Drawing.Point(10, 72)
        Me.ChkBoxP1.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxP1.Name = "ChkBoxP1"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxP1)
        Me.ChkBoxP2.Text = "P2"
        Me.ChkBoxP2.Location = New System.Drawing.Point(180, 72)
        Me.ChkBoxP2.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxP2.Name = "ChkBoxP2"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxP2)
        Me.ChkBoxP3.Text = "P3"
        Me.ChkBoxP3.Location = New System.Drawing.Point(350, 72)
        Me.ChkBoxP3.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxP3.Name = "ChkBoxP3"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxP3)
        Me.TBoxPP.Location = New System.Drawing.Point(520, 72)
        Me.TBoxPP.Size = New System.Drawing.Size(160, 22)
        Me.TBoxPP.Name = "TBoxPP"
        Me.UltraTabPageControl4.Controls.Add(Me.TBoxPP)
        Me.ChkBoxPE.Text = "PE"
        Me.ChkBoxPE.Location = New System.Drawing.Point(690, 72)
        Me.ChkBoxPE.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPE.Name = "ChkBoxPE"
        Me.UltraTabPageControl4.Controls.Add(Me.ChkBoxPE)
        Me.TBoxPPE.Location = New System.Drawing.Point(10, 98)
        Me.TBoxPPE.Size = New System.Drawing.Size(160, 22)
        Me.TBoxPPE.Name = "TBoxPPE"
        Me.UltraTabPageControl4.Controls.Add(Me.TBoxPPE)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        UltraTab4.Key = "tab4"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Finishing"
        Me.TBoxPPond.Location = New System.Drawing.Point(10, 20)
        Me.TBoxPPond.Size = New System.Drawing.Size(160, 22)
        Me.TBoxPPond.Name = "TBoxPPond"
        Me.UltraTabPageControl5.Controls.Add(Me.TBoxPPond)
        Me.TBoxPpisau.Location = New System.Drawing.Point(180, 20)
        Me.TBoxPpisau.Size = New System.Drawing.Size(160, 22)
        Me.TBoxPpisau.Name = "TBoxPpisau"
        Me.UltraTabPageControl5.Controls.Add(Me.TBoxPpisau)
        Me.ChkBoxPL1.Text = "PL1"
        Me.ChkBoxPL1.Location = New System.Drawing.Point(350, 20)
        Me.ChkBoxPL1.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPL1.Name = "ChkBoxPL1"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPL1)
        Me.ChkBoxPL2.Text = "PL2"
        Me.ChkBoxPL2.Location = New System.Drawing.Point(520, 20)
        Me.ChkBoxPL2.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPL2.Name = "ChkBoxPL2"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPL2)
        Me.ChkBoxPL3.Text = "PL3"
        Me.ChkBoxPL3.Location = New System.Drawing.Point(690, 20)
        Me.ChkBoxPL3.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPL3.Name = "ChkBoxPL3"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPL3)
        Me.ChkBoxPL4.Text = "PL4"
        Me.ChkBoxPL4.Location = New System.Drawing.Point(10, 46)
        Me.ChkBoxPL4.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPL4.Name = "ChkBoxPL4"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPL4)
        Me.TBoxPL.Location = New System.Drawing.Point(180, 46)
        Me.TBoxPL.Size = New System.Drawing.Size(160, 22)
        Me.TBoxPL.Name = "TBoxPL"
        Me.UltraTabPageControl5.Controls.Add(Me.TBoxPL)
        Me.ChkBoxPB1.Text = "PB1"
        Me.ChkBoxPB1.Location = New System.Drawing.Point(350, 46)
        Me.ChkBoxPB1.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPB1.Name = "ChkBoxPB1"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPB1)
        Me.ChkBoxPB2.Text = "PB2"
        Me.ChkBoxPB2.Location = New System.Drawing.Point(520, 46)
        Me.ChkBoxPB2.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPB2.Name = "ChkBoxPB2"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPB2)
        Me.ChkBoxPB3.Text = "PB3"
        Me.ChkBoxPB3.Location = New System.Drawing.Point(690, 46)
        Me.ChkBoxPB3.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPB3.Name = "ChkBoxPB3"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPB3)
        Me.ChkBoxPB4.Text = "PB4"
        Me.ChkBoxPB4.Location = New System.Drawing.Point(10, 72)
        Me.ChkBoxPB4.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPB4.Name = "ChkBoxPB4"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPB4)
        Me.ChkBoxPB5.Text = "PB5"
        Me.ChkBoxPB5.Location = New System.Drawing.Point(180, 72)
        Me.ChkBoxPB5.Size = New System.Drawing.Size(160, 22)
        Me.ChkBoxPB5.Name = "ChkBoxPB5"
        Me.UltraTabPageControl5.Controls.Add(Me.ChkBoxPB5)
        Me.TBoxPJumlah.Location = New System.Drawing.Point(350, 72)
        Me.TBoxPJumlah.Size = New System.Drawing.Size(160, 22)
        Me.TBoxPJumlah.Name = "TBoxPJumlah"
        Me.UltraTabPageControl5.Controls.Add(Me.TBoxPJumlah)
        Me.TBoxPLayer.Location = New System.Drawing.Point(520, 72)
        Me.TBoxPLayer.Size = New System.Drawing.Size(160, 22)
        Me.TBoxPLayer.Name = "TBoxPLayer"
        Me.UltraTabPageControl5.Controls.Add(Me.TBoxPLayer)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        UltraTab5.Key = "tab5"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Pond"
        Me.TBoxPLayer.Size = New System.Drawing.Size(160, 60)
        Me.TabC.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabC.Controls.Add(Me.UltraTabPageControl1)
        Me.TabC.Controls.Add(Me.UltraTabPageControl2)
        Me.TabC.Controls.Add(Me.UltraTabPageControl3)
        Me.TabC.Controls.Add(Me.UltraTabPageControl4)
        Me.TabC.Controls.Add(Me.UltraTabPageControl5)
        Me.TabC.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabC.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.Name = "TabC"
        Me.CMnProduk.Name = "CMnProduk"
        Me.ErrProv.ContainerControl = Me
        '
        'FrmBOM
        '
        Me.ClientSize = New System.Drawing.Size(880, 520)
        Me.FrmBOM_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmBOM_Fill_Panel.Name = "FrmBOM_Fill_Panel"
        Me.FrmBOM_Fill_Panel.ClientArea.Controls.Add(Me.TabC)
        Me.FrmBOM_Fill_Panel.ClientArea.Controls.Add(Me.Gbox1)
        Me.Controls.Add(Me.FrmBOM_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Name = "FrmBOM"
        Me.Text = "Bill Of Material"
        Me.ResumeLayout(False)
    End Sub

End Class
