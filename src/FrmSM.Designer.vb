Partial Class FrmSM
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents FrmPO_Fill_Panel As Panel
    Friend WithEvents GridSM As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CMnProduk As ContextMenuStrip
    Friend WithEvents DSSM As DataSet
    Friend WithEvents DTSM As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents DataColumn4 As DataColumn
    Friend WithEvents DataColumn5 As DataColumn
    Friend WithEvents DataColumn8 As DataColumn
    Friend WithEvents DataColumn9 As DataColumn
    Friend WithEvents DataColumn10 As DataColumn
    Friend WithEvents DataColumn13 As DataColumn
    Friend WithEvents DataColumn6 As DataColumn
    Friend WithEvents DataColumn11 As DataColumn
    Friend WithEvents DataColumn12 As DataColumn
    Friend WithEvents DataColumn14 As DataColumn
    Friend WithEvents DataColumn15 As DataColumn
    Friend WithEvents DataColumn16 As DataColumn
    Friend WithEvents DataColumn17 As DataColumn
    Friend WithEvents DataColumn18 As DataColumn
    Friend WithEvents DataColumn19 As DataColumn
    Friend WithEvents DataColumn20 As DataColumn
    Friend WithEvents DataColumn21 As DataColumn
    Friend WithEvents DataColumn7 As DataColumn
    Friend WithEvents DataColumn22 As DataColumn
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CBoJenis As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TBoxKet As TextBox
    Friend WithEvents TBoxSPK As MaskedTextBox
    Friend WithEvents TBoxCons1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CboLokasi As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents DtpTgl As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents TBoxNo As MaskedTextBox
    Friend WithEvents TBoxCons As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TTips As ToolTip
    Friend WithEvents ErrProv As ErrorProvider

    Friend WithEvents Label_PERIODE As Label

    ''' <summary>
    ''' The form's controls, created plainly with the names, keys, columns and tools the code reads:
    ''' tools 0 Baru, 1 Simpan, 2 Hapus, 3 Cetak, 4 Keluar (ToolClick goes by index), and the grid's
    ''' columns as the code reads them by key and by position.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As New Infragistics.Win.UltraWinToolbars.UltraToolbar("ToolBar")
        Dim ButtonTool1 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Baru")
        Dim ButtonTool6 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Baru")
        Dim ButtonTool2 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Simpan")
        Dim ButtonTool7 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Simpan")
        Dim ButtonTool3 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Hapus")
        Dim ButtonTool8 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Hapus")
        Dim ButtonTool4 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Cetak")
        Dim ButtonTool9 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Cetak")
        Dim ButtonTool5 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Keluar")
        Dim ButtonTool10 As New Infragistics.Win.UltraWinToolbars.ButtonTool("Keluar")
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMasuk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmMasuk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.FrmPO_Fill_Panel = New System.Windows.Forms.Panel()
        Me.GridSM = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CMnProduk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DSSM = New System.Data.DataSet()
        Me.DTSM = New System.Data.DataTable()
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
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CBoJenis = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_PERIODE = New System.Windows.Forms.Label()
        Me.TBoxKet = New System.Windows.Forms.TextBox()
        Me.TBoxSPK = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons1 = New System.Windows.Forms.TextBox()
        Me.CboLokasi = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.TBoxNo = New System.Windows.Forms.MaskedTextBox()
        Me.TBoxCons = New System.Windows.Forms.TextBox()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Me.TBarMgr.DockWithinContainer = Me
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "ToolBar"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        ButtonTool6.SharedPropsInternal.Caption = "Baru"
        ButtonTool7.SharedPropsInternal.Caption = "Simpan"
        ButtonTool8.SharedPropsInternal.Caption = "Hapus"
        ButtonTool9.SharedPropsInternal.Caption = "Cetak"
        ButtonTool10.SharedPropsInternal.Caption = "Keluar"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me._FrmMasuk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMasuk_Toolbars_Dock_Area_Top.Name = "_FrmMasuk_Toolbars_Dock_Area_Top"
        Me._FrmMasuk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.Name = "_FrmMasuk_Toolbars_Dock_Area_Bottom"
        Me._FrmMasuk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        Me._FrmMasuk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMasuk_Toolbars_Dock_Area_Left.Name = "_FrmMasuk_Toolbars_Dock_Area_Left"
        Me._FrmMasuk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        Me._FrmMasuk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMasuk_Toolbars_Dock_Area_Right.Name = "_FrmMasuk_Toolbars_Dock_Area_Right"
        Me._FrmMasuk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'DSSM, DTSM
        '
        Me.DSSM.DataSetName = "WELTEVIK"
        Me.DSSM.Tables.AddRange(New System.Data.DataTable() {Me.DTSM})
        Me.DataColumn1.ColumnName = "idbarang"
        Me.DataColumn1.DefaultValue = ""
        Me.DataColumn2.ColumnName = "nabar"
        Me.DataColumn2.DefaultValue = ""
        Me.DataColumn3.ColumnName = "jmlbrg"
        Me.DataColumn3.DefaultValue = "0"
        Me.DataColumn4.ColumnName = "stok"
        Me.DataColumn4.DefaultValue = "0"
        Me.DataColumn5.ColumnName = "Kode"
        Me.DataColumn5.DefaultValue = ""
        Me.DataColumn6.ColumnName = "Nama"
        Me.DataColumn6.DefaultValue = ""
        Me.DataColumn7.ColumnName = "jmlhargabeli"
        Me.DataColumn7.DefaultValue = "0"
        Me.DataColumn8.ColumnName = "jhargabeli"
        Me.DataColumn8.DefaultValue = "0"
        Me.DataColumn9.ColumnName = "Qty"
        Me.DataColumn9.DefaultValue = "0"
        Me.DataColumn10.ColumnName = "Satuan"
        Me.DataColumn10.DefaultValue = ""
        Me.DataColumn11.ColumnName = "Ket"
        Me.DataColumn11.DefaultValue = ""
        Me.DataColumn12.ColumnName = "Harga"
        Me.DataColumn12.DefaultValue = "0"
        Me.DataColumn13.ColumnName = "KodeJs"
        Me.DataColumn13.DefaultValue = ""
        Me.DataColumn14.ColumnName = "NoBatch"
        Me.DataColumn14.DefaultValue = ""
        Me.DataColumn15.ColumnName = "Gudang"
        Me.DataColumn15.DefaultValue = ""
        Me.DataColumn16.ColumnName = "Produk"
        Me.DataColumn16.DefaultValue = ""
        Me.DataColumn17.ColumnName = "ProdukId"
        Me.DataColumn17.DefaultValue = ""
        Me.DataColumn18.ColumnName = "Bahan"
        Me.DataColumn18.DefaultValue = ""
        Me.DataColumn19.ColumnName = "BahanId"
        Me.DataColumn19.DefaultValue = ""
        Me.DataColumn20.ColumnName = "BahanQty"
        Me.DataColumn20.DefaultValue = "0"
        Me.DataColumn21.ColumnName = "BahanSat"
        Me.DataColumn21.DefaultValue = ""
        Me.DataColumn22.ColumnName = "BahanHrg"
        Me.DataColumn22.DefaultValue = "0"
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("idsatuan") With {.DefaultValue = ""}, New System.Data.DataColumn("TglED") With {.DefaultValue = ""}, New System.Data.DataColumn("NoBukti") With {.DefaultValue = ""}, New System.Data.DataColumn("BnykNetto") With {.DefaultValue = "0"}, New System.Data.DataColumn("HargaBeli") With {.DefaultValue = "0"}, New System.Data.DataColumn("NoTrm") With {.DefaultValue = "-"}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("Id1") With {.DefaultValue = "0"}, New System.Data.DataColumn("Check") With {.DefaultValue = "False"}, New System.Data.DataColumn("Nominal") With {.DefaultValue = "0"}, New System.Data.DataColumn("DaftarStok") With {.DefaultValue = ""}, New System.Data.DataColumn("NmStok") With {.DefaultValue = ""}, New System.Data.DataColumn("BahanKode") With {.DefaultValue = ""}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("BahanNm") With {.DefaultValue = ""}, New System.Data.DataColumn("Volume") With {.DefaultValue = "0"}, New System.Data.DataColumn("VolOri") With {.DefaultValue = "0"}, New System.Data.DataColumn("SatuanId") With {.DefaultValue = ""}, New System.Data.DataColumn("TglSM") With {.DefaultValue = ""}, New System.Data.DataColumn("PeriodeId") With {.DefaultValue = ""}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("GdgId") With {.DefaultValue = ""}, New System.Data.DataColumn("TotalRp") With {.DefaultValue = "0"}, New System.Data.DataColumn("CUnit1") With {.DefaultValue = ""}, New System.Data.DataColumn("CUnit2") With {.DefaultValue = ""}, New System.Data.DataColumn("Konv") With {.DefaultValue = "0"}, New System.Data.DataColumn("CConv") With {.DefaultValue = "0"}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("Tgl") With {.DefaultValue = ""}, New System.Data.DataColumn("No") With {.DefaultValue = "0"}, New System.Data.DataColumn("noitem") With {.DefaultValue = "0"}, New System.Data.DataColumn("kd_brg") With {.DefaultValue = ""}, New System.Data.DataColumn("nm_brg") With {.DefaultValue = ""}, New System.Data.DataColumn("ukuran") With {.DefaultValue = ""}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("kremark") With {.DefaultValue = ""}, New System.Data.DataColumn("hrg") With {.DefaultValue = "0"}, New System.Data.DataColumn("subtot") With {.DefaultValue = "0"}, New System.Data.DataColumn("user") With {.DefaultValue = ""}, New System.Data.DataColumn("hrg_nt") With {.DefaultValue = "0"}, New System.Data.DataColumn("netto") With {.DefaultValue = "0"}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("kd_brg2") With {.DefaultValue = ""}, New System.Data.DataColumn("disc") With {.DefaultValue = "0"}, New System.Data.DataColumn("disc1") With {.DefaultValue = "0"}, New System.Data.DataColumn("disc2") With {.DefaultValue = "0"}, New System.Data.DataColumn("disc3") With {.DefaultValue = "0"}, New System.Data.DataColumn("dc") With {.DefaultValue = "0"}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("dc1") With {.DefaultValue = "0"}, New System.Data.DataColumn("dc2") With {.DefaultValue = "0"}, New System.Data.DataColumn("ppnrp") With {.DefaultValue = "0"}, New System.Data.DataColumn("discrp") With {.DefaultValue = "0"}, New System.Data.DataColumn("dcrp1") With {.DefaultValue = "0"}, New System.Data.DataColumn("column0") With {.DefaultValue = ""}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("Column1") With {.DefaultValue = ""}, New System.Data.DataColumn("Column2") With {.DefaultValue = ""}, New System.Data.DataColumn("Column3") With {.DefaultValue = ""}, New System.Data.DataColumn("Column4") With {.DefaultValue = ""}, New System.Data.DataColumn("Column5") With {.DefaultValue = ""}, New System.Data.DataColumn("Column6") With {.DefaultValue = ""}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("Column7") With {.DefaultValue = ""}, New System.Data.DataColumn("Column8") With {.DefaultValue = "0"}, New System.Data.DataColumn("Column9") With {.DefaultValue = "0"}, New System.Data.DataColumn("Column10") With {.DefaultValue = "0"}, New System.Data.DataColumn("Column11") With {.DefaultValue = "0"}, New System.Data.DataColumn("KOLOM_HIDDEN") With {.DefaultValue = "0"}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("KodeA") With {.DefaultValue = "0"}, New System.Data.DataColumn("Urt") With {.DefaultValue = "0"}, New System.Data.DataColumn("SatuanO") With {.DefaultValue = ""}, New System.Data.DataColumn("NoBatchO") With {.DefaultValue = ""}, New System.Data.DataColumn("GudangO") With {.DefaultValue = ""}, New System.Data.DataColumn("QtyO") With {.DefaultValue = "0"}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("TglEDO") With {.DefaultValue = ""}, New System.Data.DataColumn("NoBuktiO") With {.DefaultValue = ""}, New System.Data.DataColumn("BahanIdO") With {.DefaultValue = ""}, New System.Data.DataColumn("BahanQtyO") With {.DefaultValue = "0"}, New System.Data.DataColumn("BahanSatO") With {.DefaultValue = ""}, New System.Data.DataColumn("ProdukO") With {.DefaultValue = ""}})
        Me.DTSM.Columns.AddRange(New System.Data.DataColumn() {New System.Data.DataColumn("ProdukIdO") With {.DefaultValue = ""}})
        Me.DTSM.TableName = "DTSM"
        '
        'GridSM
        '
        Me.GridSM.ContextMenuStrip = Me.CMnProduk
        Me.GridSM.DataSource = Me.DSSM
        Me.GridSM.DataMember = "DTSM"
        Me.GridSM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSM.Name = "GridSM"
        Me.GridSM.TabIndex = 3
        '
        'CMnProduk
        '
        Me.CMnProduk.Name = "CMnProduk"
        '
        'Gbox1: the header fields
        '
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "No."
        Me.Label1.AutoSize = True
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.TBoxCons.Location = New System.Drawing.Point(90, 8)
        Me.TBoxCons.Name = "TBoxCons"
        Me.TBoxCons.Size = New System.Drawing.Size(54, 22)
        Me.TBoxCons.ReadOnly = True
        Me.Gbox1.Controls.Add(Me.TBoxCons)
        Me.TBoxNo.Location = New System.Drawing.Point(150, 8)
        Me.TBoxNo.Name = "TBoxNo"
        Me.TBoxNo.Size = New System.Drawing.Size(150, 22)
        Me.Gbox1.Controls.Add(Me.TBoxNo)
        Me.Label2.Location = New System.Drawing.Point(320, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Tanggal"
        Me.Label2.AutoSize = True
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.DtpTgl.Location = New System.Drawing.Point(400, 8)
        Me.DtpTgl.Name = "DtpTgl"
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Label_PERIODE.Location = New System.Drawing.Point(620, 10)
        Me.Label_PERIODE.Name = "Label_PERIODE"
        Me.Label_PERIODE.AutoSize = True
        Me.Gbox1.Controls.Add(Me.Label_PERIODE)
        Me.Label4.Location = New System.Drawing.Point(8, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Jenis"
        Me.Label4.AutoSize = True
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.CBoJenis.Location = New System.Drawing.Point(90, 36)
        Me.CBoJenis.Name = "CBoJenis"
        Me.Gbox1.Controls.Add(Me.CBoJenis)
        Me.Label3.Location = New System.Drawing.Point(320, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "SPK"
        Me.Label3.AutoSize = True
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.TBoxCons1.Location = New System.Drawing.Point(400, 36)
        Me.TBoxCons1.Name = "TBoxCons1"
        Me.TBoxCons1.Size = New System.Drawing.Size(54, 22)
        Me.TBoxCons1.ReadOnly = True
        Me.Gbox1.Controls.Add(Me.TBoxCons1)
        Me.TBoxSPK.Location = New System.Drawing.Point(460, 36)
        Me.TBoxSPK.Name = "TBoxSPK"
        Me.TBoxSPK.Size = New System.Drawing.Size(150, 22)
        Me.Gbox1.Controls.Add(Me.TBoxSPK)
        Me.Label5.Location = New System.Drawing.Point(8, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Lokasi"
        Me.Label5.AutoSize = True
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.CboLokasi.Location = New System.Drawing.Point(90, 64)
        Me.CboLokasi.Name = "CboLokasi"
        Me.CboLokasi.Size = New System.Drawing.Size(200, 22)
        Me.Gbox1.Controls.Add(Me.CboLokasi)
        Me.TBoxKet.Location = New System.Drawing.Point(400, 64)
        Me.TBoxKet.Name = "TBoxKet"
        Me.TBoxKet.Size = New System.Drawing.Size(300, 22)
        Me.Gbox1.Controls.Add(Me.TBoxKet)
        Me.CBoJenis.Items.AddRange(New Object() {"SPK", "akun"})
        Me.Label_PERIODE.Text = Periode_
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpTgl.Size = New System.Drawing.Size(200, 22)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(900, 96)
        '
        'FrmPO_Fill_Panel
        '
        Me.FrmPO_Fill_Panel.Controls.Add(Me.GridSM)
        Me.FrmPO_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmPO_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPO_Fill_Panel.Name = "FrmPO_Fill_Panel"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmSM
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.FrmPO_Fill_Panel)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmMasuk_Toolbars_Dock_Area_Top)
        Me.Name = "FrmSM"
        Me.Text = "Supply Material"
        Me.ResumeLayout(False)
    End Sub
End Class
