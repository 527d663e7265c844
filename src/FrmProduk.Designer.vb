Partial Class FrmProduk
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Produk", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KodeProduk")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NamaProduk")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TipeProduk", 0, Nothing, 3, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KategoriProduk")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Minimum")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Stdu")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HargaBeli")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Harga")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Set")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PPN")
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
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Menu")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Baru")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Simpan")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hapus")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cetak")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Baru")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Simpan")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hapus")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cetak")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxPProduct = New System.Windows.Forms.TextBox()
        Me.CBoxSet = New System.Windows.Forms.CheckBox()
        Me.TBoxMin = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBoxPTipe = New System.Windows.Forms.ComboBox()
        Me.CBoxPKat = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBoxPNama = New System.Windows.Forms.TextBox()
        Me.TBoxPStdu = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BtnPNew = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LBoxCategory = New System.Windows.Forms.ListBox()
        Me.TBoxKKategori = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnKNew = New System.Windows.Forms.Button()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CBoxTKategori = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LBoxTipe = New System.Windows.Forms.ListBox()
        Me.TBoxTTipe = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnTNew = New System.Windows.Forms.Button()
        Me.FrmProduk_Fill_Panel = New System.Windows.Forms.Panel()
        Me.TabCtrl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.GridProduk = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DSProduk = New System.Data.DataSet()
        Me.DTProduk = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me._FrmProduk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmProduk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmProduk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmProduk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TBoxCari = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.CBoxPPN = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.TBoxMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.FrmProduk_Fill_Panel.SuspendLayout()
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCtrl.SuspendLayout()
        CType(Me.GridProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Gbox1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(447, 220)
        '
        'Gbox1
        '
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance1
        Me.Gbox1.Controls.Add(Me.CBoxPPN)
        Me.Gbox1.Controls.Add(Me.Label7)
        Me.Gbox1.Controls.Add(Me.TBoxPProduct)
        Me.Gbox1.Controls.Add(Me.CBoxSet)
        Me.Gbox1.Controls.Add(Me.TBoxMin)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.CBoxPTipe)
        Me.Gbox1.Controls.Add(Me.CBoxPKat)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Controls.Add(Me.TBoxPNama)
        Me.Gbox1.Controls.Add(Me.TBoxPStdu)
        Me.Gbox1.Controls.Add(Me.Label12)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.Label14)
        Me.Gbox1.Controls.Add(Me.BtnPNew)
        Me.Gbox1.Controls.Add(Me.Label10)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance2.FontData.SizeInPoints = 12.0!
        Me.Gbox1.HeaderAppearance = Appearance2
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.[Double]
        Me.Gbox1.Location = New System.Drawing.Point(0, 0)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(447, 220)
        Me.Gbox1.TabIndex = 5
        '
        'TBoxPProduct
        '
        Me.TBoxPProduct.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPProduct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxPProduct.Location = New System.Drawing.Point(168, 24)
        Me.TBoxPProduct.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPProduct.MaxLength = 50
        Me.TBoxPProduct.Name = "TBoxPProduct"
        Me.TBoxPProduct.Size = New System.Drawing.Size(164, 20)
        Me.TBoxPProduct.TabIndex = 0
        '
        'CBoxSet
        '
        Me.CBoxSet.AutoSize = True
        Me.CBoxSet.Location = New System.Drawing.Point(122, 199)
        Me.CBoxSet.Name = "CBoxSet"
        Me.CBoxSet.Size = New System.Drawing.Size(105, 17)
        Me.CBoxSet.TabIndex = 8
        Me.CBoxSet.Text = "Untuk produk set"
        Me.CBoxSet.UseVisualStyleBackColor = True
        '
        'TBoxMin
        '
        Appearance3.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxMin.Appearance = Appearance3
        Me.TBoxMin.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxMin.Location = New System.Drawing.Point(168, 172)
        Me.TBoxMin.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxMin.MaskInput = "n"
        Me.TBoxMin.Name = "TBoxMin"
        Me.TBoxMin.Size = New System.Drawing.Size(85, 20)
        Me.TBoxMin.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(22, 175)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Minimum Order Produk"
        '
        'CBoxPTipe
        '
        Me.CBoxPTipe.FormattingEnabled = True
        Me.CBoxPTipe.Location = New System.Drawing.Point(168, 100)
        Me.CBoxPTipe.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoxPTipe.Name = "CBoxPTipe"
        Me.CBoxPTipe.Size = New System.Drawing.Size(164, 21)
        Me.CBoxPTipe.TabIndex = 4
        '
        'CBoxPKat
        '
        Me.CBoxPKat.FormattingEnabled = True
        Me.CBoxPKat.Location = New System.Drawing.Point(168, 76)
        Me.CBoxPKat.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoxPKat.Name = "CBoxPKat"
        Me.CBoxPKat.Size = New System.Drawing.Size(164, 21)
        Me.CBoxPKat.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(62, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Kategori"
        '
        'TBoxPNama
        '
        Me.TBoxPNama.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPNama.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxPNama.Location = New System.Drawing.Point(168, 148)
        Me.TBoxPNama.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPNama.MaxLength = 50
        Me.TBoxPNama.Name = "TBoxPNama"
        Me.TBoxPNama.Size = New System.Drawing.Size(249, 20)
        Me.TBoxPNama.TabIndex = 6
        '
        'TBoxPStdu
        '
        Me.TBoxPStdu.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPStdu.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxPStdu.Location = New System.Drawing.Point(168, 124)
        Me.TBoxPStdu.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPStdu.MaxLength = 50
        Me.TBoxPStdu.Name = "TBoxPStdu"
        Me.TBoxPStdu.Size = New System.Drawing.Size(111, 20)
        Me.TBoxPStdu.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(47, 127)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 15)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Satuan Dasar Unit"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(67, 103)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Tipe"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label14.Location = New System.Drawing.Point(22, 151)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(135, 15)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Nama Produk Singkat"
        '
        'BtnPNew
        '
        Me.BtnPNew.Enabled = False
        Me.BtnPNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnPNew.Location = New System.Drawing.Point(345, 162)
        Me.BtnPNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPNew.Name = "BtnPNew"
        Me.BtnPNew.Size = New System.Drawing.Size(87, 34)
        Me.BtnPNew.TabIndex = 9
        Me.BtnPNew.Text = "SIMPAN"
        Me.BtnPNew.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(89, 79)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Satuan"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(447, 220)
        '
        'UltraGroupBox2
        '
        Appearance4.BackColor = System.Drawing.Color.AliceBlue
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox2.Appearance = Appearance4
        Me.UltraGroupBox2.Controls.Add(Me.LBoxCategory)
        Me.UltraGroupBox2.Controls.Add(Me.TBoxKKategori)
        Me.UltraGroupBox2.Controls.Add(Me.Label3)
        Me.UltraGroupBox2.Controls.Add(Me.BtnKNew)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance5.FontData.SizeInPoints = 12.0!
        Me.UltraGroupBox2.HeaderAppearance = Appearance5
        Me.UltraGroupBox2.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.[Double]
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(447, 220)
        Me.UltraGroupBox2.TabIndex = 5
        '
        'LBoxCategory
        '
        Me.LBoxCategory.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LBoxCategory.FormattingEnabled = True
        Me.LBoxCategory.ItemHeight = 16
        Me.LBoxCategory.Location = New System.Drawing.Point(145, 50)
        Me.LBoxCategory.Margin = New System.Windows.Forms.Padding(4)
        Me.LBoxCategory.Name = "LBoxCategory"
        Me.LBoxCategory.Size = New System.Drawing.Size(178, 68)
        Me.LBoxCategory.TabIndex = 0
        '
        'TBoxKKategori
        '
        Me.TBoxKKategori.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKKategori.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxKKategori.Location = New System.Drawing.Point(145, 27)
        Me.TBoxKKategori.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKKategori.MaxLength = 50
        Me.TBoxKKategori.Name = "TBoxKKategori"
        Me.TBoxKKategori.Size = New System.Drawing.Size(178, 20)
        Me.TBoxKKategori.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(40, 30)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Kategori"
        '
        'BtnKNew
        '
        Me.BtnKNew.Enabled = False
        Me.BtnKNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnKNew.Location = New System.Drawing.Point(356, 33)
        Me.BtnKNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnKNew.Name = "BtnKNew"
        Me.BtnKNew.Size = New System.Drawing.Size(87, 34)
        Me.BtnKNew.TabIndex = 9
        Me.BtnKNew.Text = "SIMPAN"
        Me.BtnKNew.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(447, 220)
        '
        'UltraGroupBox1
        '
        Appearance6.BackColor = System.Drawing.Color.AliceBlue
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance6
        Me.UltraGroupBox1.Controls.Add(Me.CBoxTKategori)
        Me.UltraGroupBox1.Controls.Add(Me.Label4)
        Me.UltraGroupBox1.Controls.Add(Me.LBoxTipe)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxTTipe)
        Me.UltraGroupBox1.Controls.Add(Me.Label5)
        Me.UltraGroupBox1.Controls.Add(Me.BtnTNew)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance7.FontData.SizeInPoints = 12.0!
        Me.UltraGroupBox1.HeaderAppearance = Appearance7
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.[Double]
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(447, 220)
        Me.UltraGroupBox1.TabIndex = 5
        '
        'CBoxTKategori
        '
        Me.CBoxTKategori.FormattingEnabled = True
        Me.CBoxTKategori.Location = New System.Drawing.Point(145, 50)
        Me.CBoxTKategori.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoxTKategori.Name = "CBoxTKategori"
        Me.CBoxTKategori.Size = New System.Drawing.Size(178, 21)
        Me.CBoxTKategori.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(67, 30)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Kategori"
        '
        'LBoxTipe
        '
        Me.LBoxTipe.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LBoxTipe.FormattingEnabled = True
        Me.LBoxTipe.ItemHeight = 16
        Me.LBoxTipe.Location = New System.Drawing.Point(145, 77)
        Me.LBoxTipe.Margin = New System.Windows.Forms.Padding(4)
        Me.LBoxTipe.Name = "LBoxTipe"
        Me.LBoxTipe.Size = New System.Drawing.Size(178, 68)
        Me.LBoxTipe.TabIndex = 0
        '
        'TBoxTTipe
        '
        Me.TBoxTTipe.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxTTipe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxTTipe.Location = New System.Drawing.Point(145, 27)
        Me.TBoxTTipe.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxTTipe.MaxLength = 50
        Me.TBoxTTipe.Name = "TBoxTTipe"
        Me.TBoxTTipe.Size = New System.Drawing.Size(178, 20)
        Me.TBoxTTipe.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(78, 106)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Tipe Produk"
        '
        'BtnTNew
        '
        Me.BtnTNew.Enabled = False
        Me.BtnTNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnTNew.Location = New System.Drawing.Point(356, 33)
        Me.BtnTNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnTNew.Name = "BtnTNew"
        Me.BtnTNew.Size = New System.Drawing.Size(87, 34)
        Me.BtnTNew.TabIndex = 9
        Me.BtnTNew.Text = "SIMPAN"
        Me.BtnTNew.UseVisualStyleBackColor = False
        '
        'FrmProduk_Fill_Panel
        '
        Me.FrmProduk_Fill_Panel.Controls.Add(Me.TabCtrl)
        Me.FrmProduk_Fill_Panel.Controls.Add(Me.GridProduk)
        Me.FrmProduk_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmProduk_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmProduk_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmProduk_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrmProduk_Fill_Panel.Name = "FrmProduk_Fill_Panel"
        Me.FrmProduk_Fill_Panel.Size = New System.Drawing.Size(850, 421)
        Me.FrmProduk_Fill_Panel.TabIndex = 0
        '
        'TabCtrl
        '
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.ForeColor = System.Drawing.Color.SlateBlue
        Me.TabCtrl.ActiveTabAppearance = Appearance8
        Me.TabCtrl.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.TabCtrl.Appearance = Appearance9
        Me.TabCtrl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabCtrl.Location = New System.Drawing.Point(4, 7)
        Me.TabCtrl.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabCtrl.Size = New System.Drawing.Size(449, 244)
        Me.TabCtrl.TabIndex = 0
        UltraTab1.Key = "Produk"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Produk"
        UltraTab2.Key = "Kategori"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Kategori"
        UltraTab3.Key = "Tipe"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Tipe"
        Me.TabCtrl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1, 1)
        '
        'GridProduk
        '
        Me.GridProduk.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GridProduk.DataMember = "Produk"
        Me.GridProduk.DataSource = Me.DSProduk
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.PathBackwardDiagonal
        Appearance10.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridProduk.DisplayLayout.Appearance = Appearance10
        UltraGridBand1.ColHeaderLines = 2
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance11
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 65
        UltraGridColumn2.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Appearance12.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance12
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = 197
        UltraGridColumn3.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance13.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance13
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 143
        Appearance14.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance14
        UltraGridColumn4.Header.VisiblePosition = 5
        UltraGridColumn4.Width = 100
        Appearance15.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance15
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn5.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.IntegerNonNegative
        UltraGridColumn5.Width = 60
        Appearance16.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance16
        UltraGridColumn6.Header.VisiblePosition = 7
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn8.Header.VisiblePosition = 8
        UltraGridColumn9.Header.VisiblePosition = 9
        UltraGridColumn9.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn9.Width = 40
        UltraGridColumn10.Header.VisiblePosition = 4
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10})
        Me.GridProduk.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridProduk.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridProduk.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance17.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.GroupByBox.Appearance = Appearance17
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridProduk.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance18
        Me.GridProduk.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance19.BackColor2 = System.Drawing.SystemColors.Control
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridProduk.DisplayLayout.GroupByBox.PromptAppearance = Appearance19
        Me.GridProduk.DisplayLayout.MaxColScrollRegions = 1
        Me.GridProduk.DisplayLayout.MaxRowScrollRegions = 1
        Appearance20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridProduk.DisplayLayout.Override.ActiveCellAppearance = Appearance20
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridProduk.DisplayLayout.Override.ActiveRowAppearance = Appearance21
        Me.GridProduk.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridProduk.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridProduk.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.Override.CardAreaAppearance = Appearance22
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Appearance23.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridProduk.DisplayLayout.Override.CellAppearance = Appearance23
        Me.GridProduk.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridProduk.DisplayLayout.Override.CellPadding = 0
        Appearance24.FontData.BoldAsString = "True"
        Me.GridProduk.DisplayLayout.Override.EditCellAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.SystemColors.Control
        Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.BorderColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.Override.GroupByRowAppearance = Appearance25
        Appearance26.BackColor = System.Drawing.Color.RoyalBlue
        Appearance26.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance26.TextHAlignAsString = "Left"
        Me.GridProduk.DisplayLayout.Override.HeaderAppearance = Appearance26
        Me.GridProduk.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Me.GridProduk.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.GridProduk.DisplayLayout.Override.RowAppearance = Appearance27
        Me.GridProduk.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridProduk.DisplayLayout.Override.TemplateAddRowAppearance = Appearance28
        Me.GridProduk.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridProduk.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridProduk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridProduk.Location = New System.Drawing.Point(4, 255)
        Me.GridProduk.Margin = New System.Windows.Forms.Padding(4)
        Me.GridProduk.Name = "GridProduk"
        Me.GridProduk.Size = New System.Drawing.Size(449, 155)
        Me.GridProduk.TabIndex = 1
        '
        'DSProduk
        '
        Me.DSProduk.DataSetName = "DataSet1"
        Me.DSProduk.Tables.AddRange(New System.Data.DataTable() {Me.DTProduk})
        '
        'DTProduk
        '
        Me.DTProduk.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.DTProduk.TableName = "Produk"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Kode"
        Me.DataColumn1.ColumnName = "KodeProduk"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Satuan"
        Me.DataColumn2.ColumnName = "NamaProduk"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Nama Produk Singkat"
        Me.DataColumn3.ColumnName = "TipeProduk"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Kategori"
        Me.DataColumn4.ColumnName = "KategoriProduk"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Minimum Order"
        Me.DataColumn5.ColumnName = "Minimum"
        Me.DataColumn5.DataType = GetType(Short)
        Me.DataColumn5.DefaultValue = CType(0I, Short)
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Satuan Dasar Unit"
        Me.DataColumn6.ColumnName = "Stdu"
        Me.DataColumn6.DefaultValue = ""
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Tipe"
        Me.DataColumn7.ColumnName = "HargaBeli"
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "PPN"
        Me.DataColumn8.ColumnName = "Harga"
        Me.DataColumn8.DataType = GetType(Decimal)
        Me.DataColumn8.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "SET"
        Me.DataColumn9.ColumnName = "Set"
        Me.DataColumn9.DataType = GetType(Short)
        Me.DataColumn9.DefaultValue = CType(0S, Short)
        '
        '_FrmProduk_Toolbars_Dock_Area_Left
        '
        Me._FrmProduk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmProduk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmProduk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._FrmProduk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmProduk_Toolbars_Dock_Area_Left.Name = "_FrmProduk_Toolbars_Dock_Area_Left"
        Me._FrmProduk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 421)
        Me._FrmProduk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        'TBarMgr
        '
        Appearance29.BackColor = System.Drawing.Color.Silver
        Appearance29.BackColor2 = System.Drawing.Color.White
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.TBarMgr.Appearance = Appearance29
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
        UltraToolbar1.Text = "Menu"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance30.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance30
        ButtonTool6.SharedPropsInternal.Caption = "Baru"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.ShiftF10
        ButtonTool6.SharedPropsInternal.ToolTipText = "Tambah Data Baru"
        Appearance31.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance31
        ButtonTool7.SharedPropsInternal.Caption = "Simpan"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool7.SharedPropsInternal.ToolTipText = "Simpan Data"
        Appearance32.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance32
        ButtonTool8.SharedPropsInternal.Caption = "Hapus"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        ButtonTool8.SharedPropsInternal.ToolTipText = "Hapus Data"
        Appearance33.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance33
        ButtonTool9.SharedPropsInternal.Caption = "Cetak"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool9.SharedPropsInternal.ToolTipText = "Cetak Laporan"
        Appearance34.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance34
        ButtonTool10.SharedPropsInternal.Caption = "Exit"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        ButtonTool10.SharedPropsInternal.ToolTipText = "Keluar dari Form Produk"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmProduk_Toolbars_Dock_Area_Right
        '
        Me._FrmProduk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmProduk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmProduk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(854, 0)
        Me._FrmProduk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmProduk_Toolbars_Dock_Area_Right.Name = "_FrmProduk_Toolbars_Dock_Area_Right"
        Me._FrmProduk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 421)
        Me._FrmProduk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        '_FrmProduk_Toolbars_Dock_Area_Top
        '
        Me._FrmProduk_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmProduk_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmProduk_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmProduk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmProduk_Toolbars_Dock_Area_Top.Name = "_FrmProduk_Toolbars_Dock_Area_Top"
        Me._FrmProduk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(858, 0)
        Me._FrmProduk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmProduk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 421)
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Name = "_FrmProduk_Toolbars_Dock_Area_Bottom"
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(858, 4)
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TBoxCari
        '
        Me.TBoxCari.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxCari.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxCari.Location = New System.Drawing.Point(488, 12)
        Me.TBoxCari.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxCari.Name = "TBoxCari"
        Me.TBoxCari.Size = New System.Drawing.Size(356, 20)
        Me.TBoxCari.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label28.Location = New System.Drawing.Point(349, 15)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(131, 15)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Cari berdasarkan"
        '
        'RBtn1
        '
        Me.RBtn1.AutoSize = True
        Me.RBtn1.Checked = True
        Me.RBtn1.ForeColor = System.Drawing.Color.DarkOrchid
        Me.RBtn1.Location = New System.Drawing.Point(87, 388)
        Me.RBtn1.Name = "RBtn1"
        Me.RBtn1.Size = New System.Drawing.Size(84, 17)
        Me.RBtn1.TabIndex = 4
        Me.RBtn1.TabStop = True
        Me.RBtn1.Text = "Data Harga"
        Me.RBtn1.UseVisualStyleBackColor = True
        '
        'RBtn2
        '
        Me.RBtn2.AutoSize = True
        Me.RBtn2.ForeColor = System.Drawing.Color.DarkOrchid
        Me.RBtn2.Location = New System.Drawing.Point(200, 388)
        Me.RBtn2.Name = "RBtn2"
        Me.RBtn2.Size = New System.Drawing.Size(103, 17)
        Me.RBtn2.TabIndex = 5
        Me.RBtn2.Text = "Stok Keseluruhan"
        Me.RBtn2.UseVisualStyleBackColor = True
        '
        'CBoxPPN
        '
        Me.CBoxPPN.FormattingEnabled = True
        Me.CBoxPPN.Items.AddRange(New Object() {"N", "Y"})
        Me.CBoxPPN.Location = New System.Drawing.Point(168, 52)
        Me.CBoxPPN.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoxPPN.Name = "CBoxPPN"
        Me.CBoxPPN.Size = New System.Drawing.Size(120, 21)
        Me.CBoxPPN.TabIndex = 10
        Me.CBoxPPN.Text = "N"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label7.Location = New System.Drawing.Point(128, 55)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 15)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "PPN"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "PPN"
        '
        'FrmProduk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 425)
        Me.Controls.Add(Me.RBtn2)
        Me.Controls.Add(Me.RBtn1)
        Me.Controls.Add(Me.TBoxCari)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.FrmProduk_Fill_Panel)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmProduk"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "NamaProduk"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.TBoxMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        Me.FrmProduk_Fill_Panel.ResumeLayout(False)
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCtrl.ResumeLayout(False)
        CType(Me.GridProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
