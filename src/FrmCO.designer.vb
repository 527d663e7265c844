Partial Class FrmCO
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmPO_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents RBtn3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents TBoxNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TBoxKet As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBoxCons As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMnProduk As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DtpTgl As System.Windows.Forms.DateTimePicker
    Friend WithEvents CBoSales As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents DtpDel As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboCus As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBoxPO As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GrdCO As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CEdtBayar As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtPPN As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtGTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtDisc As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtDiscA As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    'It creates the controls the code uses and places them plainly.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New_")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Del")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New_")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Del")
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxNo1 = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.TBoxCons1 = New System.Windows.Forms.TextBox()
        Me.TBoxKet = New System.Windows.Forms.TextBox()
        Me.TBoxPO = New System.Windows.Forms.TextBox()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.DtpDel = New System.Windows.Forms.DateTimePicker()
        Me.CboCus = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.CBoSales = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.CboAddr = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.CBoJenis = New System.Windows.Forms.ComboBox()
        Me.NUDLama = New System.Windows.Forms.NumericUpDown()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.RBtn3 = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GrdCO = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GrdJadwal = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DSCO = New System.Data.DataSet()
        Me.DTCO = New System.Data.DataTable()
        Me.DataSet2 = New System.Data.DataSet()
        Me.DtJadwal = New System.Data.DataTable()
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
        Me.CEdtTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtDisc = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtDiscA = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtGTotal = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtPPN = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtDP = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CEdtBayar = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.BtnJadwal = New System.Windows.Forms.Button()
        Me.BtnCLose = New System.Windows.Forms.Button()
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
        ButtonTool7.SharedProps.Caption = "Cancel"
        ButtonTool8.SharedProps.Caption = "New"
        ButtonTool9.SharedProps.Caption = "Save"
        ButtonTool10.SharedProps.Caption = "Print"
        ButtonTool11.SharedProps.Caption = "Close"
        ButtonTool12.SharedProps.Caption = "Delete"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12})
        '
        '_FrmMasuk_Toolbars_Dock_Area_Top
        '
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        '
        'Gbox1
        '
        Me.TBoxNo.Location = New System.Drawing.Point(12, 20)
        Me.TBoxNo.Size = New System.Drawing.Size(100, 22)
        Me.TBoxNo.Name = "TBoxNo"
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.TBoxCons.Location = New System.Drawing.Point(120, 20)
        Me.TBoxCons.Size = New System.Drawing.Size(60, 22)
        Me.TBoxCons.Name = "TBoxCons"
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.DtpTgl.Location = New System.Drawing.Point(190, 20)
        Me.DtpTgl.Size = New System.Drawing.Size(120, 22)
        Me.DtpTgl.Name = "DtpTgl"
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.TBoxNo1.Location = New System.Drawing.Point(320, 20)
        Me.TBoxNo1.Size = New System.Drawing.Size(100, 22)
        Me.TBoxNo1.Name = "TBoxNo1"
        Me.Gbox1.Controls.Add(Me.TBoxNo1)
        Me.TBoxCons1.Location = New System.Drawing.Point(430, 20)
        Me.TBoxCons1.Size = New System.Drawing.Size(60, 22)
        Me.TBoxCons1.Name = "TBoxCons1"
        Me.Gbox1.Controls.Add(Me.TBoxCons1)
        Me.CBoJenis.Location = New System.Drawing.Point(500, 20)
        Me.CBoJenis.Size = New System.Drawing.Size(110, 22)
        Me.CBoJenis.Name = "CBoJenis"
        Me.Gbox1.Controls.Add(Me.CBoJenis)
        Me.TBoxPO.Location = New System.Drawing.Point(12, 50)
        Me.TBoxPO.Size = New System.Drawing.Size(200, 22)
        Me.TBoxPO.Name = "TBoxPO"
        Me.Gbox1.Controls.Add(Me.TBoxPO)
        Me.NUDLama.Location = New System.Drawing.Point(220, 50)
        Me.NUDLama.Size = New System.Drawing.Size(60, 22)
        Me.NUDLama.Name = "NUDLama"
        Me.Gbox1.Controls.Add(Me.NUDLama)
        Me.DtpDel.Location = New System.Drawing.Point(290, 50)
        Me.DtpDel.Size = New System.Drawing.Size(120, 22)
        Me.DtpDel.Name = "DtpDel"
        Me.Gbox1.Controls.Add(Me.DtpDel)
        Me.CBoSales.Location = New System.Drawing.Point(420, 50)
        Me.CBoSales.Size = New System.Drawing.Size(190, 22)
        Me.CBoSales.Name = "CBoSales"
        Me.Gbox1.Controls.Add(Me.CBoSales)
        Me.CboCus.Location = New System.Drawing.Point(12, 80)
        Me.CboCus.Size = New System.Drawing.Size(200, 22)
        Me.CboCus.Name = "CboCus"
        Me.Gbox1.Controls.Add(Me.CboCus)
        Me.TBoxKet.Location = New System.Drawing.Point(220, 80)
        Me.TBoxKet.Size = New System.Drawing.Size(190, 22)
        Me.TBoxKet.Name = "TBoxKet"
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.CboAddr.Location = New System.Drawing.Point(420, 80)
        Me.CboAddr.Size = New System.Drawing.Size(190, 22)
        Me.CboAddr.Name = "CboAddr"
        Me.Gbox1.Controls.Add(Me.CboAddr)
        Me.RBtn1.Location = New System.Drawing.Point(620, 20)
        Me.RBtn1.Size = New System.Drawing.Size(60, 22)
        Me.RBtn1.Name = "RBtn1"
        Me.Gbox1.Controls.Add(Me.RBtn1)
        Me.RBtn2.Location = New System.Drawing.Point(620, 45)
        Me.RBtn2.Size = New System.Drawing.Size(60, 22)
        Me.RBtn2.Name = "RBtn2"
        Me.Gbox1.Controls.Add(Me.RBtn2)
        Me.RBtn3.Location = New System.Drawing.Point(620, 70)
        Me.RBtn3.Size = New System.Drawing.Size(60, 22)
        Me.RBtn3.Name = "RBtn3"
        Me.Gbox1.Controls.Add(Me.RBtn3)
        Me.Label17.Location = New System.Drawing.Point(690, 20)
        Me.Label17.Size = New System.Drawing.Size(100, 22)
        Me.Label17.Name = "Label17"
        Me.Gbox1.Controls.Add(Me.Label17)
        Me.RBtn1.Text = "1"
        Me.RBtn2.Text = "D"
        Me.RBtn3.Text = "PPN"
        Me.Gbox1.Location = New System.Drawing.Point(0, 0)
        Me.Gbox1.Size = New System.Drawing.Size(800, 110)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Gbox1.Name = "Gbox1"
        '
        'DSCO
        '
        Me.DSCO.DataSetName = "DSCO"
        Me.DSCO.Tables.AddRange(New System.Data.DataTable() {Me.DTCO})
        Me.DataColumn40.ColumnName = "no"
        Me.DataColumn40.DataType = GetType(System.Int32)
        Me.DataColumn40.DefaultValue = 0
        Me.DataColumn41.ColumnName = "no_brg"
        Me.DataColumn41.DefaultValue = ""
        Me.DataColumn42.ColumnName = "nm_brg"
        Me.DataColumn42.DefaultValue = ""
        Me.DataColumn43.ColumnName = "pcs"
        Me.DataColumn43.DataType = GetType(System.Decimal)
        Me.DataColumn43.DefaultValue = 0
        Me.DataColumn44.ColumnName = "isi"
        Me.DataColumn44.DefaultValue = ""
        Me.DataColumn45.ColumnName = "jml"
        Me.DataColumn45.DataType = GetType(System.Decimal)
        Me.DataColumn45.DefaultValue = 0
        Me.DataColumn46.ColumnName = "unit"
        Me.DataColumn46.DefaultValue = ""
        Me.DataColumn47.ColumnName = "qty"
        Me.DataColumn47.DataType = GetType(System.Decimal)
        Me.DataColumn47.DefaultValue = 0
        Me.DataColumn48.ColumnName = "harga"
        Me.DataColumn48.DataType = GetType(System.Decimal)
        Me.DataColumn48.DefaultValue = 0
        Me.DataColumn49.ColumnName = "disc"
        Me.DataColumn49.DataType = GetType(System.Decimal)
        Me.DataColumn49.DefaultValue = 0
        Me.DataColumn50.ColumnName = "disc_add"
        Me.DataColumn50.DataType = GetType(System.Decimal)
        Me.DataColumn50.DefaultValue = 0
        Me.DataColumn51.ColumnName = "total"
        Me.DataColumn51.DataType = GetType(System.Decimal)
        Me.DataColumn51.DefaultValue = 0
        Me.DataColumn52.ColumnName = "nett"
        Me.DataColumn52.DataType = GetType(System.Decimal)
        Me.DataColumn52.DefaultValue = 0
        Me.DataColumn1.ColumnName = "s_disc"
        Me.DataColumn1.DataType = GetType(System.Decimal)
        Me.DataColumn1.DefaultValue = 0
        Me.DataColumn2.ColumnName = "d_disc"
        Me.DataColumn2.DataType = GetType(System.Decimal)
        Me.DataColumn2.DefaultValue = 0
        Me.DataColumn3.ColumnName = "d_disc_add"
        Me.DataColumn3.DataType = GetType(System.Decimal)
        Me.DataColumn3.DefaultValue = 0
        Me.DataColumn4.ColumnName = "keterangan"
        Me.DataColumn4.DefaultValue = ""
        Me.DataColumn5.ColumnName = "catatan"
        Me.DataColumn5.DefaultValue = ""
        Me.DTCO.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn40, Me.DataColumn41, Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn45, Me.DataColumn46, Me.DataColumn47, Me.DataColumn48, Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.DTCO.TableName = "DTCO"
        '
        'DataSet2
        '
        Me.DataSet2.DataSetName = "DataSet2"
        Me.DataSet2.Tables.AddRange(New System.Data.DataTable() {Me.DtJadwal})
        Me.DataColumn6.ColumnName = "no"
        Me.DataColumn6.DataType = GetType(System.Int32)
        Me.DataColumn6.DefaultValue = 0
        Me.DataColumn7.ColumnName = "ket"
        Me.DataColumn7.DefaultValue = ""
        Me.DataColumn8.ColumnName = "pcs"
        Me.DataColumn8.DefaultValue = "0"
        Me.DataColumn9.ColumnName = "qty"
        Me.DataColumn9.DefaultValue = "0"
        Me.DataColumn10.ColumnName = "nm_user"
        Me.DataColumn10.DefaultValue = ""
        Me.DataColumn11.ColumnName = "no_urut"
        Me.DataColumn11.DataType = GetType(System.Int32)
        Me.DataColumn11.DefaultValue = 0
        Me.DataColumn12.ColumnName = "FCEK"
        Me.DataColumn12.DataType = GetType(System.Boolean)
        Me.DataColumn12.DefaultValue = False
        Me.DataColumn13.ColumnName = "FRITASE"
        Me.DataColumn13.DataType = GetType(System.Int32)
        Me.DataColumn13.DefaultValue = 0
        Me.DtJadwal.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13})
        Me.DtJadwal.TableName = "DtJadwal"
        '
        'GrdCO
        '
        Me.GrdCO.ContextMenuStrip = Me.CMnProduk
        Me.GrdCO.DataSource = Me.DSCO
        Me.GrdCO.Location = New System.Drawing.Point(0, 140)
        Me.GrdCO.Size = New System.Drawing.Size(800, 250)
        Me.GrdCO.Name = "GrdCO"
        '
        'GrdJadwal
        '
        Me.GrdJadwal.DataSource = Me.DataSet2
        Me.GrdJadwal.Location = New System.Drawing.Point(0, 395)
        Me.GrdJadwal.Size = New System.Drawing.Size(500, 150)
        Me.GrdJadwal.Name = "GrdJadwal"
        Me.BtnJadwal.Location = New System.Drawing.Point(0, 550)
        Me.BtnJadwal.Size = New System.Drawing.Size(120, 25)
        Me.BtnJadwal.Name = "BtnJadwal"
        Me.BtnJadwal.Text = "Jadwal"
        Me.BtnCLose.Location = New System.Drawing.Point(130, 550)
        Me.BtnCLose.Size = New System.Drawing.Size(120, 25)
        Me.BtnCLose.Name = "BtnCLose"
        Me.BtnCLose.Text = "C.O.A"
        Me.CEdtTotal.Location = New System.Drawing.Point(510, 395)
        Me.CEdtTotal.Size = New System.Drawing.Size(140, 22)
        Me.CEdtTotal.Name = "CEdtTotal"
        Me.CEdtDisc.Location = New System.Drawing.Point(655, 395)
        Me.CEdtDisc.Size = New System.Drawing.Size(140, 22)
        Me.CEdtDisc.Name = "CEdtDisc"
        Me.CEdtDiscA.Location = New System.Drawing.Point(510, 425)
        Me.CEdtDiscA.Size = New System.Drawing.Size(140, 22)
        Me.CEdtDiscA.Name = "CEdtDiscA"
        Me.CEdtGTotal.Location = New System.Drawing.Point(655, 425)
        Me.CEdtGTotal.Size = New System.Drawing.Size(140, 22)
        Me.CEdtGTotal.Name = "CEdtGTotal"
        Me.CEdtPPN.Location = New System.Drawing.Point(510, 455)
        Me.CEdtPPN.Size = New System.Drawing.Size(140, 22)
        Me.CEdtPPN.Name = "CEdtPPN"
        Me.CEdtDP.Location = New System.Drawing.Point(655, 455)
        Me.CEdtDP.Size = New System.Drawing.Size(140, 22)
        Me.CEdtDP.Name = "CEdtDP"
        Me.CEdtBayar.Location = New System.Drawing.Point(510, 485)
        Me.CEdtBayar.Size = New System.Drawing.Size(140, 22)
        Me.CEdtBayar.Name = "CEdtBayar"
        Me.CMnProduk.Name = "CMnProduk"
        Me.ErrProv.ContainerControl = Me
        '
        'FrmCO
        '
        Me.ClientSize = New System.Drawing.Size(820, 600)
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GrdCO)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GrdJadwal)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.BtnJadwal)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.BtnCLose)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtTotal)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtDisc)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtDiscA)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtGTotal)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtPPN)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtDP)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.CEdtBayar)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Name = "FrmCO"
        Me.Text = "Sales Order"
        Me.ResumeLayout(False)
    End Sub
End Class
