Partial Class FrmSPK
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmPO_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TBoxNo As MaskedTextBox
    Friend WithEvents TBoxKet As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TBoxCons As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents CMnProduk As ContextMenuStrip
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DtpTgl As DateTimePicker
    Friend WithEvents DtpKirim As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents RBtnJ2 As RadioButton
    Friend WithEvents RBtnJ1 As RadioButton
    Friend WithEvents TBoxStdu As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TBoxNama As TextBox
    Friend WithEvents TBoxProduct As MaskedTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TBoxCO As MaskedTextBox
    Friend WithEvents TBoxCons1 As TextBox
    Friend WithEvents TBoxJlh As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents GrdProses As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DSBom As System.Data.DataSet
    Friend WithEvents DTProses As System.Data.DataTable
    Friend WithEvents DataColumn40 As System.Data.DataColumn
    Friend WithEvents DataColumn41 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents TBoxNama1 As TextBox
    Friend WithEvents TBoxProduk1 As MaskedTextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents TBoxCruise As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents TabC As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TBoxmcf As System.Windows.Forms.TextBox
    Friend WithEvents TBoxKdPro As System.Windows.Forms.TextBox
    Friend WithEvents TBoxNmaProv As System.Windows.Forms.TextBox
    Friend WithEvents TBoxNmaKota As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    'It creates the controls the code uses and places them plainly.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBtnBaru")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Trefresh")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tcari")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tprint")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tclose")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tsave")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tdel")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBtnBaru")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Trefresh")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tcari")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tprint")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tclose")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tsave")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tdel")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.TBoxCons1 = New System.Windows.Forms.TextBox()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.DtpKirim = New System.Windows.Forms.DateTimePicker()
        Me.RBtnJ1 = New System.Windows.Forms.RadioButton()
        Me.RBtnJ2 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBoxCO = New System.Windows.Forms.MaskedTextBox()
        Me.TboxJlhCO = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.TBoxProduct = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxNama = New System.Windows.Forms.TextBox()
        Me.TBoxTipe = New System.Windows.Forms.TextBox()
        Me.TBoxStok = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.TBoxStdu = New System.Windows.Forms.TextBox()
        Me.TBoxUkuran = New System.Windows.Forms.TextBox()
        Me.TBoxNoMC = New System.Windows.Forms.TextBox()
        Me.TBoxJlh = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.TboxPelanggan = New System.Windows.Forms.TextBox()
        Me.TBoxAlamat = New System.Windows.Forms.TextBox()
        Me.TBoxSF = New System.Windows.Forms.TextBox()
        Me.TBoxSFJ = New System.Windows.Forms.TextBox()
        Me.TBoxUJ1 = New System.Windows.Forms.TextBox()
        Me.TBoxUP = New System.Windows.Forms.TextBox()
        Me.TBoxUP1 = New System.Windows.Forms.TextBox()
        Me.TBoxJP = New System.Windows.Forms.TextBox()
        Me.TBoxJP1 = New System.Windows.Forms.TextBox()
        Me.TBoxProduk1 = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxNama1 = New System.Windows.Forms.TextBox()
        Me.TBoxCruise = New System.Windows.Forms.TextBox()
        Me.TboxProses = New System.Windows.Forms.TextBox()
        Me.TBoxKet = New System.Windows.Forms.TextBox()
        Me.TBoxKDesign = New System.Windows.Forms.TextBox()
        Me.TBoxKFilm = New System.Windows.Forms.TextBox()
        Me.TBoxKPisau = New System.Windows.Forms.TextBox()
        Me.TBoxmcf = New System.Windows.Forms.TextBox()
        Me.TBoxKdPro = New System.Windows.Forms.TextBox()
        Me.TBoxNmaProv = New System.Windows.Forms.TextBox()
        Me.TBoxNmaKota = New System.Windows.Forms.TextBox()
        Me.BtnCek = New System.Windows.Forms.Button()
        Me.BtnCLose = New System.Windows.Forms.Button()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.GrdProses = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GrdBahan = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GrdKirim = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GrdBahanUlang = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TabC = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.DSBom = New System.Data.DataSet()
        Me.DTProses = New System.Data.DataTable()
        Me.DtBom = New System.Data.DataTable()
        Me.DtProd = New System.Data.DataTable()
        Me.DtSJ = New System.Data.DataTable()
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMnProduk1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Me.TBarMgr.DockWithinContainer = Me
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7})
        UltraToolbar1.Text = "Toolbar1"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        ButtonTool8.SharedProps.Caption = "Baru"
        ButtonTool9.SharedProps.Caption = "Refresh"
        ButtonTool10.SharedProps.Caption = "Cari"
        ButtonTool11.SharedProps.Caption = "Print"
        ButtonTool12.SharedProps.Caption = "Close"
        ButtonTool13.SharedProps.Caption = "Simpan"
        ButtonTool14.SharedProps.Caption = "Hapus"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14})
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        '
        'Gbox1
        '
        Me.TBoxNo.Location = New System.Drawing.Point(10, 20)
        Me.TBoxNo.Size = New System.Drawing.Size(160, 22)
        Me.TBoxNo.Name = "TBoxNo"
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.TBoxCons.Location = New System.Drawing.Point(180, 20)
        Me.TBoxCons.Size = New System.Drawing.Size(160, 22)
        Me.TBoxCons.Name = "TBoxCons"
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.TBoxCons1.Location = New System.Drawing.Point(350, 20)
        Me.TBoxCons1.Size = New System.Drawing.Size(160, 22)
        Me.TBoxCons1.Name = "TBoxCons1"
        Me.Gbox1.Controls.Add(Me.TBoxCons1)
        Me.DtpTgl.Location = New System.Drawing.Point(520, 20)
        Me.DtpTgl.Size = New System.Drawing.Size(160, 22)
        Me.DtpTgl.Name = "DtpTgl"
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.DtpKirim.Location = New System.Drawing.Point(690, 20)
        Me.DtpKirim.Size = New System.Drawing.Size(160, 22)
        Me.DtpKirim.Name = "DtpKirim"
        Me.Gbox1.Controls.Add(Me.DtpKirim)
        Me.RBtnJ1.Text = "J1 (CO)"
        Me.RBtnJ1.Location = New System.Drawing.Point(10, 46)
        Me.RBtnJ1.Size = New System.Drawing.Size(160, 22)
        Me.RBtnJ1.Name = "RBtnJ1"
        Me.Gbox1.Controls.Add(Me.RBtnJ1)
        Me.RBtnJ2.Text = "J2"
        Me.RBtnJ2.Location = New System.Drawing.Point(180, 46)
        Me.RBtnJ2.Size = New System.Drawing.Size(160, 22)
        Me.RBtnJ2.Name = "RBtnJ2"
        Me.Gbox1.Controls.Add(Me.RBtnJ2)
        Me.Label6.Location = New System.Drawing.Point(350, 46)
        Me.Label6.Size = New System.Drawing.Size(160, 22)
        Me.Label6.Name = "Label6"
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.TBoxCO.Location = New System.Drawing.Point(520, 46)
        Me.TBoxCO.Size = New System.Drawing.Size(160, 22)
        Me.TBoxCO.Name = "TBoxCO"
        Me.Gbox1.Controls.Add(Me.TBoxCO)
        Me.TboxJlhCO.Location = New System.Drawing.Point(690, 46)
        Me.TboxJlhCO.Size = New System.Drawing.Size(160, 22)
        Me.TboxJlhCO.Name = "TboxJlhCO"
        Me.Gbox1.Controls.Add(Me.TboxJlhCO)
        Me.TBoxProduct.Location = New System.Drawing.Point(10, 72)
        Me.TBoxProduct.Size = New System.Drawing.Size(160, 22)
        Me.TBoxProduct.Name = "TBoxProduct"
        Me.Gbox1.Controls.Add(Me.TBoxProduct)
        Me.TBoxNama.Location = New System.Drawing.Point(180, 72)
        Me.TBoxNama.Size = New System.Drawing.Size(160, 22)
        Me.TBoxNama.Name = "TBoxNama"
        Me.Gbox1.Controls.Add(Me.TBoxNama)
        Me.TBoxTipe.Location = New System.Drawing.Point(350, 72)
        Me.TBoxTipe.Size = New System.Drawing.Size(160, 22)
        Me.TBoxTipe.Name = "TBoxTipe"
        Me.Gbox1.Controls.Add(Me.TBoxTipe)
        Me.TBoxStok.Location = New System.Drawing.Point(520, 72)
        Me.TBoxStok.Size = New System.Drawing.Size(160, 22)
        Me.TBoxStok.Name = "TBoxStok"
        Me.Gbox1.Controls.Add(Me.TBoxStok)
        Me.TBoxStdu.Location = New System.Drawing.Point(690, 72)
        Me.TBoxStdu.Size = New System.Drawing.Size(160, 22)
        Me.TBoxStdu.Name = "TBoxStdu"
        Me.Gbox1.Controls.Add(Me.TBoxStdu)
        Me.TBoxUkuran.Location = New System.Drawing.Point(10, 98)
        Me.TBoxUkuran.Size = New System.Drawing.Size(160, 22)
        Me.TBoxUkuran.Name = "TBoxUkuran"
        Me.Gbox1.Controls.Add(Me.TBoxUkuran)
        Me.TBoxNoMC.Location = New System.Drawing.Point(180, 98)
        Me.TBoxNoMC.Size = New System.Drawing.Size(160, 22)
        Me.TBoxNoMC.Name = "TBoxNoMC"
        Me.Gbox1.Controls.Add(Me.TBoxNoMC)
        Me.TBoxJlh.Location = New System.Drawing.Point(350, 98)
        Me.TBoxJlh.Size = New System.Drawing.Size(160, 22)
        Me.TBoxJlh.Name = "TBoxJlh"
        Me.Gbox1.Controls.Add(Me.TBoxJlh)
        Me.TboxPelanggan.Location = New System.Drawing.Point(520, 98)
        Me.TboxPelanggan.Size = New System.Drawing.Size(160, 22)
        Me.TboxPelanggan.Name = "TboxPelanggan"
        Me.Gbox1.Controls.Add(Me.TboxPelanggan)
        Me.TBoxAlamat.Location = New System.Drawing.Point(690, 98)
        Me.TBoxAlamat.Size = New System.Drawing.Size(160, 22)
        Me.TBoxAlamat.Name = "TBoxAlamat"
        Me.Gbox1.Controls.Add(Me.TBoxAlamat)
        Me.TBoxSF.Location = New System.Drawing.Point(10, 124)
        Me.TBoxSF.Size = New System.Drawing.Size(160, 22)
        Me.TBoxSF.Name = "TBoxSF"
        Me.Gbox1.Controls.Add(Me.TBoxSF)
        Me.TBoxSFJ.Location = New System.Drawing.Point(180, 124)
        Me.TBoxSFJ.Size = New System.Drawing.Size(160, 22)
        Me.TBoxSFJ.Name = "TBoxSFJ"
        Me.Gbox1.Controls.Add(Me.TBoxSFJ)
        Me.TBoxUJ1.Location = New System.Drawing.Point(350, 124)
        Me.TBoxUJ1.Size = New System.Drawing.Size(160, 22)
        Me.TBoxUJ1.Name = "TBoxUJ1"
        Me.Gbox1.Controls.Add(Me.TBoxUJ1)
        Me.TBoxUP.Location = New System.Drawing.Point(520, 124)
        Me.TBoxUP.Size = New System.Drawing.Size(160, 22)
        Me.TBoxUP.Name = "TBoxUP"
        Me.Gbox1.Controls.Add(Me.TBoxUP)
        Me.TBoxUP1.Location = New System.Drawing.Point(690, 124)
        Me.TBoxUP1.Size = New System.Drawing.Size(160, 22)
        Me.TBoxUP1.Name = "TBoxUP1"
        Me.Gbox1.Controls.Add(Me.TBoxUP1)
        Me.TBoxJP.Location = New System.Drawing.Point(10, 150)
        Me.TBoxJP.Size = New System.Drawing.Size(160, 22)
        Me.TBoxJP.Name = "TBoxJP"
        Me.Gbox1.Controls.Add(Me.TBoxJP)
        Me.TBoxJP1.Location = New System.Drawing.Point(180, 150)
        Me.TBoxJP1.Size = New System.Drawing.Size(160, 22)
        Me.TBoxJP1.Name = "TBoxJP1"
        Me.Gbox1.Controls.Add(Me.TBoxJP1)
        Me.TBoxProduk1.Location = New System.Drawing.Point(350, 150)
        Me.TBoxProduk1.Size = New System.Drawing.Size(160, 22)
        Me.TBoxProduk1.Name = "TBoxProduk1"
        Me.Gbox1.Controls.Add(Me.TBoxProduk1)
        Me.TBoxNama1.Location = New System.Drawing.Point(520, 150)
        Me.TBoxNama1.Size = New System.Drawing.Size(160, 22)
        Me.TBoxNama1.Name = "TBoxNama1"
        Me.Gbox1.Controls.Add(Me.TBoxNama1)
        Me.TBoxCruise.Location = New System.Drawing.Point(690, 150)
        Me.TBoxCruise.Size = New System.Drawing.Size(160, 22)
        Me.TBoxCruise.Name = "TBoxCruise"
        Me.Gbox1.Controls.Add(Me.TBoxCruise)
        Me.TboxProses.Location = New System.Drawing.Point(10, 176)
        Me.TboxProses.Size = New System.Drawing.Size(160, 22)
        Me.TboxProses.Name = "TboxProses"
        Me.Gbox1.Controls.Add(Me.TboxProses)
        Me.TBoxKet.Location = New System.Drawing.Point(180, 176)
        Me.TBoxKet.Size = New System.Drawing.Size(160, 22)
        Me.TBoxKet.Name = "TBoxKet"
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.TBoxKDesign.Location = New System.Drawing.Point(350, 176)
        Me.TBoxKDesign.Size = New System.Drawing.Size(160, 22)
        Me.TBoxKDesign.Name = "TBoxKDesign"
        Me.Gbox1.Controls.Add(Me.TBoxKDesign)
        Me.TBoxKFilm.Location = New System.Drawing.Point(520, 176)
        Me.TBoxKFilm.Size = New System.Drawing.Size(160, 22)
        Me.TBoxKFilm.Name = "TBoxKFilm"
        Me.Gbox1.Controls.Add(Me.TBoxKFilm)
        Me.TBoxKPisau.Location = New System.Drawing.Point(690, 176)
        Me.TBoxKPisau.Size = New System.Drawing.Size(160, 22)
        Me.TBoxKPisau.Name = "TBoxKPisau"
        Me.Gbox1.Controls.Add(Me.TBoxKPisau)
        Me.TBoxmcf.Location = New System.Drawing.Point(10, 202)
        Me.TBoxmcf.Size = New System.Drawing.Size(160, 22)
        Me.TBoxmcf.Name = "TBoxmcf"
        Me.Gbox1.Controls.Add(Me.TBoxmcf)
        Me.TBoxKdPro.Location = New System.Drawing.Point(180, 202)
        Me.TBoxKdPro.Size = New System.Drawing.Size(160, 22)
        Me.TBoxKdPro.Name = "TBoxKdPro"
        Me.Gbox1.Controls.Add(Me.TBoxKdPro)
        Me.TBoxNmaProv.Location = New System.Drawing.Point(350, 202)
        Me.TBoxNmaProv.Size = New System.Drawing.Size(160, 22)
        Me.TBoxNmaProv.Name = "TBoxNmaProv"
        Me.Gbox1.Controls.Add(Me.TBoxNmaProv)
        Me.TBoxNmaKota.Location = New System.Drawing.Point(520, 202)
        Me.TBoxNmaKota.Size = New System.Drawing.Size(160, 22)
        Me.TBoxNmaKota.Name = "TBoxNmaKota"
        Me.Gbox1.Controls.Add(Me.TBoxNmaKota)
        Me.BtnCek.Text = "Cek Kertas"
        Me.BtnCek.Location = New System.Drawing.Point(690, 202)
        Me.BtnCek.Size = New System.Drawing.Size(160, 22)
        Me.BtnCek.Name = "BtnCek"
        Me.Gbox1.Controls.Add(Me.BtnCek)
        Me.BtnCLose.Text = "Close SPK"
        Me.BtnCLose.Location = New System.Drawing.Point(10, 228)
        Me.BtnCLose.Size = New System.Drawing.Size(160, 22)
        Me.BtnCLose.Name = "BtnCLose"
        Me.Gbox1.Controls.Add(Me.BtnCLose)
        Me.RBtn1.Text = "Bahan Utama"
        Me.RBtn1.Location = New System.Drawing.Point(10, 15)
        Me.RBtn1.Size = New System.Drawing.Size(100, 22)
        Me.RBtn1.Name = "RBtn1"
        Me.GroupBox1.Controls.Add(Me.RBtn1)
        Me.RBtn2.Text = "Produk Jadi"
        Me.RBtn2.Location = New System.Drawing.Point(120, 15)
        Me.RBtn2.Size = New System.Drawing.Size(100, 22)
        Me.RBtn2.Name = "RBtn2"
        Me.GroupBox1.Controls.Add(Me.RBtn2)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 256)
        Me.GroupBox1.Size = New System.Drawing.Size(240, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.Gbox1.Controls.Add(Me.GroupBox1)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Gbox1.Size = New System.Drawing.Size(880, 310)
        Me.Gbox1.Name = "Gbox1"
        '
        'DSBom: the grids' tables, with the columns the code reads and writes
        '
        Me.DTProses.Columns.Add("ID")
        Me.DTProses.Columns.Add("proses")
        Me.DTProses.Columns.Add("hasil")
        Me.DTProses.Columns.Add("ket")
        Me.DTProses.Columns.Add("stsaktif")
        Me.DTProses.Columns.Add("idmc")
        Me.DTProses.Columns.Add("Satuan")
        Me.DTProses.Columns.Add("_cetak1")
        Me.DTProses.Columns.Add("_cetak2")
        Me.DTProses.Columns.Add("_cetak3")
        Me.DTProses.Columns.Add("Selected")
        Me.DTProses.Columns.Add("jml1")
        Me.DTProses.Columns.Add("jml2")
        Me.DTProses.TableName = "DTProses"
        Me.DtBom.Columns.Add("No")
        Me.DtBom.Columns.Add("I_Kode")
        Me.DtBom.Columns.Add("I_Name")
        Me.DtBom.Columns.Add("type")
        Me.DtBom.Columns.Add("Satuan")
        Me.DtBom.Columns.Add("Qty")
        Me.DtBom.Columns.Add("Row")
        Me.DtBom.Columns.Add("pkt")
        Me.DtBom.Columns.Add("lmb")
        Dim DtBom_Terima_Barang As New System.Data.DataColumn("Terima_Barang", GetType(System.Boolean))
        DtBom_Terima_Barang.DefaultValue = False
        Me.DtBom.Columns.Add(DtBom_Terima_Barang)
        Me.DtBom.Columns.Add("ID")
        Me.DtBom.Columns.Add("Nama")
        Me.DtBom.Columns.Add("Tipe")
        Me.DtBom.Columns.Add("Panjang")
        Me.DtBom.Columns.Add("Lebar")
        Me.DtBom.Columns.Add("Stdu")
        Me.DtBom.Columns.Add("Selected")
        Me.DtBom.Columns.Add("Approved")
        Me.DtBom.TableName = "DtBom"
        Me.DtProd.Columns.Add("NO")
        Me.DtProd.Columns.Add("KODE")
        Me.DtProd.Columns.Add("NAMA")
        Me.DtProd.Columns.Add("UNIT")
        Me.DtProd.Columns.Add("TANGGAL")
        Me.DtProd.Columns.Add("Qty")
        Me.DtProd.Columns.Add("Satuan")
        Dim DtProd_Nomor As New System.Data.DataColumn("Nomor", GetType(System.Int32))
        DtProd_Nomor.DefaultValue = 0
        Me.DtProd.Columns.Add(DtProd_Nomor)
        Me.DtProd.Columns.Add("kodep")
        Me.DtProd.Columns.Add("ID")
        Me.DtProd.Columns.Add("Tipe")
        Me.DtProd.Columns.Add("MCO")
        Me.DtProd.Columns.Add("Size")
        Me.DtProd.Columns.Add("Selected")
        Me.DtProd.Columns.Add("Approved")
        Me.DtProd.Columns.Add("Stdu")
        Me.DtProd.TableName = "DtProd"
        Me.DtSJ.Columns.Add("kodek")
        Me.DtSJ.Columns.Add("sjc")
        Me.DtSJ.Columns.Add("ID")
        Me.DtSJ.Columns.Add("No_Trans")
        Me.DtSJ.Columns.Add("Tgl_Trans")
        Me.DtSJ.Columns.Add("Desainer")
        Me.DtSJ.Columns.Add("Keterangan")
        Me.DtSJ.TableName = "DtSJ"
        Me.DSBom.DataSetName = "DSBom"
        Me.DSBom.Tables.AddRange(New System.Data.DataTable() {Me.DTProses, Me.DtBom, Me.DtProd, Me.DtSJ})
        Me.GrdProses.DataSource = Me.DSBom
        Me.GrdProses.DataMember = "DTProses"
        Me.GrdProses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdProses.Name = "GrdProses"
        Me.UltraTabPageControl1.Controls.Add(Me.GrdProses)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        UltraTab1.Key = "tab1"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Proses"
        Me.GrdBahan.DataSource = Me.DSBom
        Me.GrdBahan.DataMember = "DtBom"
        Me.GrdBahan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdBahan.Name = "GrdBahan"
        Me.UltraTabPageControl2.Controls.Add(Me.GrdBahan)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        UltraTab2.Key = "tab2"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Bahan"
        Me.GrdKirim.DataSource = Me.DSBom
        Me.GrdKirim.DataMember = "DtSJ"
        Me.GrdKirim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdKirim.Name = "GrdKirim"
        Me.UltraTabPageControl3.Controls.Add(Me.GrdKirim)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        UltraTab3.Key = "tab3"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Design"
        Me.GrdBahanUlang.DataSource = Me.DSBom
        Me.GrdBahanUlang.DataMember = "DtProd"
        Me.GrdBahanUlang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdBahanUlang.Name = "GrdBahanUlang"
        Me.UltraTabPageControl4.Controls.Add(Me.GrdBahanUlang)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        UltraTab4.Key = "tab4"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Bahan Ulang"
        Me.GrdBahan.ContextMenuStrip = Me.CMnProduk
        Me.GrdBahanUlang.ContextMenuStrip = Me.CMnProduk1
        Me.TabC.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabC.Controls.Add(Me.UltraTabPageControl1)
        Me.TabC.Controls.Add(Me.UltraTabPageControl2)
        Me.TabC.Controls.Add(Me.UltraTabPageControl3)
        Me.TabC.Controls.Add(Me.UltraTabPageControl4)
        Me.TabC.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabC.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.Name = "TabC"
        Me.CMnProduk.Name = "CMnProduk"
        Me.CMnProduk1.Name = "CMnProduk1"
        Me.ErrProv.ContainerControl = Me
        '
        'FrmSPK
        '
        Me.ClientSize = New System.Drawing.Size(880, 620)
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Controls.Add(Me.TabC)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Name = "FrmSPK"
        Me.Text = "Surat Perintah Kerja"
        Me.ResumeLayout(False)
    End Sub

End Class
