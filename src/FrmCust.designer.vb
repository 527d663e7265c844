Partial Class FrmCust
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
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DtAddr", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Alamat")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MstCusKanwilId")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MstCusKotaId")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Jabatan")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("HP")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("No_Telp")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MstCusTerimaId")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MstCusUtamaId")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MstCusBayarId")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ref")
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
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("mnstrip")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Silang")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Silang")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DTCus", -1)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Contact_Person")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("No_Telp")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("No_Fax")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("E_Mail")
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MstCusKotaId")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Alamat_Website")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sales")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Top")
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
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChkBoxBerikat = New System.Windows.Forms.CheckBox()
        Me.NUDTOP = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBoxAlamat = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBoxNPWP = New System.Windows.Forms.TextBox()
        Me.TBoxKode = New System.Windows.Forms.TextBox()
        Me.DTPGabung = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TBoxNama = New System.Windows.Forms.TextBox()
        Me.CBoxSales = New System.Windows.Forms.ComboBox()
        Me.BtnUNew = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBoxKota = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBoxHP = New System.Windows.Forms.TextBox()
        Me.TBoxPos = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBoxPerson = New System.Windows.Forms.TextBox()
        Me.TBoxTlp = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBoxEmail = New System.Windows.Forms.TextBox()
        Me.TBoxFax = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBoxWeb = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GridAddr = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DSCus = New System.Data.DataSet()
        Me.DTCus = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DtAddr = New System.Data.DataTable()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TBarM = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmCust_Fill_Panel = New System.Windows.Forms.Panel()
        Me.TabCtrl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.GrdCus = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me._FrmCust_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCust_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCust_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCust_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TBoxCari = New System.Windows.Forms.TextBox()
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.NUDTOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.GridAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSCus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTCus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCust_Fill_Panel.SuspendLayout()
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCtrl.SuspendLayout()
        CType(Me.GrdCus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1363, 738)
        '
        'UltraGroupBox1
        '
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.Controls.Add(Me.ChkBoxBerikat)
        Me.UltraGroupBox1.Controls.Add(Me.NUDTOP)
        Me.UltraGroupBox1.Controls.Add(Me.Label4)
        Me.UltraGroupBox1.Controls.Add(Me.Label5)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxAlamat)
        Me.UltraGroupBox1.Controls.Add(Me.Label1)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNPWP)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxKode)
        Me.UltraGroupBox1.Controls.Add(Me.DTPGabung)
        Me.UltraGroupBox1.Controls.Add(Me.Label10)
        Me.UltraGroupBox1.Controls.Add(Me.Label27)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxNama)
        Me.UltraGroupBox1.Controls.Add(Me.CBoxSales)
        Me.UltraGroupBox1.Controls.Add(Me.BtnUNew)
        Me.UltraGroupBox1.Controls.Add(Me.Label15)
        Me.UltraGroupBox1.Controls.Add(Me.Label3)
        Me.UltraGroupBox1.Controls.Add(Me.Label14)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxKota)
        Me.UltraGroupBox1.Controls.Add(Me.Label8)
        Me.UltraGroupBox1.Controls.Add(Me.Label6)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxHP)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxPos)
        Me.UltraGroupBox1.Controls.Add(Me.Label2)
        Me.UltraGroupBox1.Controls.Add(Me.Label7)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxPerson)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxTlp)
        Me.UltraGroupBox1.Controls.Add(Me.Label9)
        Me.UltraGroupBox1.Controls.Add(Me.Label12)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxEmail)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxFax)
        Me.UltraGroupBox1.Controls.Add(Me.Label13)
        Me.UltraGroupBox1.Controls.Add(Me.Label11)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxWeb)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance2.FontData.SizeInPoints = 10.0!
        Me.UltraGroupBox1.HeaderAppearance = Appearance2
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(1363, 738)
        Me.UltraGroupBox1.TabIndex = 0
        '
        'ChkBoxBerikat
        '
        Me.ChkBoxBerikat.AutoSize = True
        Me.ChkBoxBerikat.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBoxBerikat.ForeColor = System.Drawing.Color.DarkOrchid
        Me.ChkBoxBerikat.Location = New System.Drawing.Point(13, 11)
        Me.ChkBoxBerikat.Name = "ChkBoxBerikat"
        Me.ChkBoxBerikat.Size = New System.Drawing.Size(89, 19)
        Me.ChkBoxBerikat.TabIndex = 63
        Me.ChkBoxBerikat.Text = "Berikat DN,"
        Me.ChkBoxBerikat.UseVisualStyleBackColor = True
        '
        'NUDTOP
        '
        Me.NUDTOP.BackColor = System.Drawing.Color.Honeydew
        Me.NUDTOP.Location = New System.Drawing.Point(536, 187)
        Me.NUDTOP.Margin = New System.Windows.Forms.Padding(4)
        Me.NUDTOP.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.NUDTOP.Name = "NUDTOP"
        Me.NUDTOP.Size = New System.Drawing.Size(67, 21)
        Me.NUDTOP.TabIndex = 241
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(431, 188)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 15)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "Durasi Toleransi"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(432, 221)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 15)
        Me.Label5.TabIndex = 244
        Me.Label5.Text = "TOP [4]"
        '
        'TBoxAlamat
        '
        Me.TBoxAlamat.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxAlamat.Location = New System.Drawing.Point(581, 314)
        Me.TBoxAlamat.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxAlamat.Name = "TBoxAlamat"
        Me.TBoxAlamat.Size = New System.Drawing.Size(438, 21)
        Me.TBoxAlamat.TabIndex = 324
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(432, 89)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 15)
        Me.Label1.TabIndex = 224
        Me.Label1.Text = "NPWP:"
        '
        'TBoxNPWP
        '
        Me.TBoxNPWP.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNPWP.Location = New System.Drawing.Point(536, 90)
        Me.TBoxNPWP.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNPWP.Name = "TBoxNPWP"
        Me.TBoxNPWP.Size = New System.Drawing.Size(140, 21)
        Me.TBoxNPWP.TabIndex = 223
        '
        'TBoxKode
        '
        Me.TBoxKode.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxKode.Location = New System.Drawing.Point(536, 32)
        Me.TBoxKode.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKode.MaxLength = 3
        Me.TBoxKode.Name = "TBoxKode"
        Me.TBoxKode.Size = New System.Drawing.Size(81, 21)
        Me.TBoxKode.TabIndex = 263
        '
        'DTPGabung
        '
        Me.DTPGabung.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.DTPGabung.Location = New System.Drawing.Point(536, 144)
        Me.DTPGabung.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPGabung.Name = "DTPGabung"
        Me.DTPGabung.Size = New System.Drawing.Size(140, 21)
        Me.DTPGabung.TabIndex = 265
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(432, 146)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 15)
        Me.Label10.TabIndex = 266
        Me.Label10.Text = "Tgl Bergabung"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label27.Location = New System.Drawing.Point(432, 31)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 15)
        Me.Label27.TabIndex = 262
        Me.Label27.Text = "Kode"
        '
        'TBoxNama
        '
        Me.TBoxNama.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNama.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxNama.Location = New System.Drawing.Point(536, 59)
        Me.TBoxNama.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNama.Name = "TBoxNama"
        Me.TBoxNama.Size = New System.Drawing.Size(483, 21)
        Me.TBoxNama.TabIndex = 238
        '
        'CBoxSales
        '
        Me.CBoxSales.BackColor = System.Drawing.Color.Honeydew
        Me.CBoxSales.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBoxSales.FormattingEnabled = True
        Me.CBoxSales.Location = New System.Drawing.Point(536, 212)
        Me.CBoxSales.Margin = New System.Windows.Forms.Padding(4)
        Me.CBoxSales.Name = "CBoxSales"
        Me.CBoxSales.Size = New System.Drawing.Size(215, 22)
        Me.CBoxSales.TabIndex = 217
        '
        'BtnUNew
        '
        Me.BtnUNew.Enabled = False
        Me.BtnUNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnUNew.Location = New System.Drawing.Point(6197, 325)
        Me.BtnUNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnUNew.Name = "BtnUNew"
        Me.BtnUNew.Size = New System.Drawing.Size(122, 29)
        Me.BtnUNew.TabIndex = 73
        Me.BtnUNew.Text = "Baru"
        Me.BtnUNew.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label15.Location = New System.Drawing.Point(432, 215)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 15)
        Me.Label15.TabIndex = 218
        Me.Label15.Text = "Sales Penjualan"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(431, 60)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 15)
        Me.Label3.TabIndex = 239
        Me.Label3.Text = "Nama"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label14.Location = New System.Drawing.Point(432, 342)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 15)
        Me.Label14.TabIndex = 253
        Me.Label14.Text = "Kota/StatePf"
        '
        'TBoxKota
        '
        Me.TBoxKota.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKota.Location = New System.Drawing.Point(536, 339)
        Me.TBoxKota.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKota.Name = "TBoxKota"
        Me.TBoxKota.Size = New System.Drawing.Size(483, 21)
        Me.TBoxKota.TabIndex = 252
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label8.Location = New System.Drawing.Point(432, 315)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 15)
        Me.Label8.TabIndex = 237
        Me.Label8.Text = "Alamat Pengirimaan"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(24, 221)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 15)
        Me.Label6.TabIndex = 230
        Me.Label6.Text = "HP/Fax"
        '
        'TBoxHP
        '
        Me.TBoxHP.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxHP.Location = New System.Drawing.Point(123, 218)
        Me.TBoxHP.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxHP.Name = "TBoxHP"
        Me.TBoxHP.Size = New System.Drawing.Size(95, 21)
        Me.TBoxHP.TabIndex = 229
        '
        'TBoxPos
        '
        Me.TBoxPos.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPos.Location = New System.Drawing.Point(123, 191)
        Me.TBoxPos.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPos.Name = "TBoxPos"
        Me.TBoxPos.Size = New System.Drawing.Size(95, 21)
        Me.TBoxPos.TabIndex = 227
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(24, 90)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 15)
        Me.Label2.TabIndex = 226
        Me.Label2.Text = "No Telp/Ext. (2):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label7.Location = New System.Drawing.Point(432, 284)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 15)
        Me.Label7.TabIndex = 235
        Me.Label7.Text = "Contact Person"
        '
        'TBoxPerson
        '
        Me.TBoxPerson.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPerson.Location = New System.Drawing.Point(536, 281)
        Me.TBoxPerson.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPerson.Name = "TBoxPerson"
        Me.TBoxPerson.Size = New System.Drawing.Size(140, 21)
        Me.TBoxPerson.TabIndex = 234
        '
        'TBoxTlp
        '
        Me.TBoxTlp.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxTlp.Location = New System.Drawing.Point(123, 87)
        Me.TBoxTlp.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxTlp.Name = "TBoxTlp"
        Me.TBoxTlp.Size = New System.Drawing.Size(301, 21)
        Me.TBoxTlp.TabIndex = 225
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(24, 191)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 15)
        Me.Label9.TabIndex = 226
        Me.Label9.Text = "Kode Pos/Zip"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(24, 245)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 15)
        Me.Label12.TabIndex = 236
        Me.Label12.Text = "E-Mail address"
        '
        'TBoxEmail
        '
        Me.TBoxEmail.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxEmail.Location = New System.Drawing.Point(123, 242)
        Me.TBoxEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxEmail.Name = "TBoxEmail"
        Me.TBoxEmail.Size = New System.Drawing.Size(301, 21)
        Me.TBoxEmail.TabIndex = 231
        '
        'TBoxFax
        '
        Me.TBoxFax.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxFax.Location = New System.Drawing.Point(354, 218)
        Me.TBoxFax.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxFax.Name = "TBoxFax"
        Me.TBoxFax.Size = New System.Drawing.Size(70, 21)
        Me.TBoxFax.TabIndex = 233
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label13.Location = New System.Drawing.Point(24, 273)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 15)
        Me.Label13.TabIndex = 238
        Me.Label13.Text = "Website"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(123, 123)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 15)
        Me.Label11.TabIndex = 237
        Me.Label11.Text = "type here .."
        '
        'TBoxWeb
        '
        Me.TBoxWeb.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxWeb.Location = New System.Drawing.Point(123, 269)
        Me.TBoxWeb.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxWeb.Name = "TBoxWeb"
        Me.TBoxWeb.Size = New System.Drawing.Size(301, 21)
        Me.TBoxWeb.TabIndex = 232
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1363, 738)
        '
        'UltraGroupBox2
        '
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BackColor2 = System.Drawing.Color.DarkKhaki
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox2.Appearance = Appearance3
        Me.UltraGroupBox2.Controls.Add(Me.GridAddr)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance4.FontData.SizeInPoints = 10.0!
        Me.UltraGroupBox2.HeaderAppearance = Appearance4
        Me.UltraGroupBox2.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(1363, 738)
        Me.UltraGroupBox2.TabIndex = 0
        '
        'GridAddr
        '
        Me.GridAddr.DataMember = "DtAddr"
        Me.GridAddr.DataSource = Me.DSCus
        Appearance5.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridAddr.DisplayLayout.Appearance = Appearance5
        UltraGridBand1.ColHeaderLines = 1
        Appearance6.TextHAlignAsString = "Center"
        UltraGridColumn1.Header.Appearance = Appearance6
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridColumn1.Width = 79
        Appearance7.TextHAlignAsString = "Center"
        UltraGridColumn2.Header.Appearance = Appearance7
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn2.Width = 308
        Appearance8.TextHAlignAsString = "Center"
        UltraGridColumn3.Header.Appearance = Appearance8
        UltraGridColumn3.Header.VisiblePosition = 3
        Appearance9.TextHAlignAsString = "Center"
        UltraGridColumn4.Header.Appearance = Appearance9
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.Width = 92
        Appearance10.TextHAlignAsString = "Center"
        UltraGridColumn5.Header.Appearance = Appearance10
        UltraGridColumn5.Header.VisiblePosition = 5
        Appearance11.TextHAlignAsString = "Center"
        UltraGridColumn6.Header.Appearance = Appearance11
        UltraGridColumn6.Header.VisiblePosition = 6
        Appearance12.TextHAlignAsString = "Center"
        UltraGridColumn7.Header.Appearance = Appearance12
        UltraGridColumn7.Header.VisiblePosition = 7
        Appearance13.TextHAlignAsString = "Center"
        UltraGridColumn8.Header.Appearance = Appearance13
        UltraGridColumn8.Header.VisiblePosition = 8
        UltraGridColumn8.Width = 86
        Appearance14.TextHAlignAsString = "Center"
        UltraGridColumn9.Header.Appearance = Appearance14
        UltraGridColumn9.Header.VisiblePosition = 9
        UltraGridColumn9.Width = 102
        UltraGridColumn10.Header.VisiblePosition = 10
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 11
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 12
        UltraGridColumn12.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12})
        Me.GridAddr.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridAddr.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridAddr.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.BorderColor = System.Drawing.SystemColors.Window
        Me.GridAddr.DisplayLayout.GroupByBox.Appearance = Appearance15
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridAddr.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance16
        Me.GridAddr.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridAddr.DisplayLayout.GroupByBox.PromptAppearance = Appearance17
        Me.GridAddr.DisplayLayout.MaxColScrollRegions = 1
        Me.GridAddr.DisplayLayout.MaxRowScrollRegions = 1
        Appearance18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridAddr.DisplayLayout.Override.ActiveCellAppearance = Appearance18
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridAddr.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.GridAddr.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridAddr.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Me.GridAddr.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.Color.Honeydew
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Appearance21.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridAddr.DisplayLayout.Override.CellAppearance = Appearance21
        Me.GridAddr.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GridAddr.DisplayLayout.Override.CellPadding = 0
        Appearance22.FontData.BoldAsString = "True"
        Me.GridAddr.DisplayLayout.Override.EditCellAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.GridAddr.DisplayLayout.Override.GroupByRowAppearance = Appearance23
        Appearance24.BackColor = System.Drawing.Color.RoyalBlue
        Appearance24.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWithMirroredBands
        Appearance24.FontData.BoldAsString = "True"
        Appearance24.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance24.TextHAlignAsString = "Left"
        Me.GridAddr.DisplayLayout.Override.HeaderAppearance = Appearance24
        Me.GridAddr.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridAddr.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Me.GridAddr.DisplayLayout.Override.RowAppearance = Appearance25
        Me.GridAddr.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridAddr.DisplayLayout.Override.TemplateAddRowAppearance = Appearance26
        Me.GridAddr.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridAddr.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridAddr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAddr.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridAddr.Location = New System.Drawing.Point(0, 0)
        Me.GridAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.GridAddr.Name = "GridAddr"
        Me.GridAddr.Size = New System.Drawing.Size(1363, 738)
        Me.GridAddr.TabIndex = 248
        '
        'DSCus
        '
        Me.DSCus.DataSetName = "DSCus"
        Me.DSCus.Tables.AddRange(New System.Data.DataTable() {Me.DTCus, Me.DtAddr})
        '
        'DTCus
        '
        Me.DTCus.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn15, Me.DataColumn17, Me.DataColumn21, Me.DataColumn22})
        Me.DTCus.TableName = "DTCus"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Kode"
        Me.DataColumn1.ColumnName = "Kode"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Nama"
        Me.DataColumn2.ColumnName = "Nama"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Contact_Person"
        Me.DataColumn3.ColumnName = "Contact_Person"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "No_Telp"
        Me.DataColumn4.ColumnName = "No_Telp"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "No_Fax"
        Me.DataColumn5.ColumnName = "No_Fax"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "E_Mail"
        Me.DataColumn6.ColumnName = "E_Mail"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "MstCusKotaId"
        Me.DataColumn15.DataType = GetType(Short)
        Me.DataColumn15.DefaultValue = CType(0, Short)
        '
        'DataColumn17
        '
        Me.DataColumn17.Caption = "Alamat_Website"
        Me.DataColumn17.ColumnName = "Alamat_Website"
        '
        'DataColumn21
        '
        Me.DataColumn21.Caption = "Sales"
        Me.DataColumn21.ColumnName = "Sales"
        Me.DataColumn21.DataType = GetType(Integer)
        Me.DataColumn21.DefaultValue = 0
        '
        'DataColumn22
        '
        Me.DataColumn22.Caption = "Top"
        Me.DataColumn22.ColumnName = "Top"
        Me.DataColumn22.DataType = GetType(Short)
        Me.DataColumn22.DefaultValue = CType(0, Short)
        '
        'DtAddr
        '
        Me.DtAddr.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn16, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20})
        Me.DtAddr.TableName = "DtAddr"
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "DtAddrId"
        Me.DataColumn7.ColumnName = "Kode"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Nama"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Alamat"
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Kota"
        Me.DataColumn10.ColumnName = "MstCusKanwilId"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "MstCusKotaId"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "Jabatan"
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "HP"
        Me.DataColumn13.ColumnName = "HP"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "No_Telp"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "MstCusTerimaId"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "MstCusUtamaId"
        Me.DataColumn18.DataType = GetType(Short)
        Me.DataColumn18.DefaultValue = CType(0, Short)
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "MstCusBayarId"
        Me.DataColumn19.DataType = GetType(Short)
        Me.DataColumn19.DefaultValue = CType(0, Short)
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "Ref"
        Me.DataColumn20.DataType = GetType(Integer)
        Me.DataColumn20.DefaultValue = CType(0, Integer)
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label28.Location = New System.Drawing.Point(6797, 147)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(177, 15)
        Me.Label28.TabIndex = 230
        Me.Label28.Text = "Cari Nama Seperti .." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "New-Klick"
        '
        'TBarM
        '
        Appearance27.BackColor = System.Drawing.Color.Silver
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.TBarM.Appearance = Appearance27
        Me.TBarM.DesignerFlags = 1
        Me.TBarM.DockWithinContainer = Me
        Me.TBarM.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarM.ImageSizeLarge = New System.Drawing.Size(25, 25)
        Me.TBarM.LockToolbars = True
        Me.TBarM.MdiMergeable = False
        Me.TBarM.ShowFullMenusDelay = 500
        Me.TBarM.ShowQuickCustomizeButton = False
        Me.TBarM.ShowShortcutsInToolTips = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "mnstrip"
        Me.TBarM.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance28.Image = Global.WELTEVIK.My.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance28
        ButtonTool6.SharedPropsInternal.Caption = "Baru"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F2
        ButtonTool6.SharedPropsInternal.ToolTipText = "Baru"
        Appearance29.Image = Global.WELTEVIK.My.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance29
        ButtonTool7.SharedPropsInternal.Caption = "Save"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F3
        ButtonTool7.SharedPropsInternal.ToolTipText = "Save"
        Appearance30.Image = Global.WELTEVIK.My.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance30
        ButtonTool8.SharedPropsInternal.Caption = "Delete"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F9
        ButtonTool8.SharedPropsInternal.ToolTipText = "Delete"
        Appearance31.Image = Global.WELTEVIK.My.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance31
        ButtonTool9.SharedPropsInternal.Caption = "Print"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        ButtonTool9.SharedPropsInternal.ToolTipText = "Print"
        Appearance32.Image = Global.WELTEVIK.My.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance32
        ButtonTool10.SharedPropsInternal.Caption = "Batal"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F11
        ButtonTool10.SharedPropsInternal.ToolTipText = "Batal"
        Me.TBarM.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarM.UseLargeImagesOnToolbar = False
        '
        'FrmCust_Fill_Panel
        '
        Me.FrmCust_Fill_Panel.BackColor = System.Drawing.Color.Beige
        Me.FrmCust_Fill_Panel.Controls.Add(Me.TabCtrl)
        Me.FrmCust_Fill_Panel.Controls.Add(Me.GrdCus)
        Me.FrmCust_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmCust_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCust_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmCust_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrmCust_Fill_Panel.Name = "FrmCust_Fill_Panel"
        Me.FrmCust_Fill_Panel.Size = New System.Drawing.Size(1363, 965)
        Me.FrmCust_Fill_Panel.TabIndex = 262
        '
        'TabCtrl
        '
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.ForeColor = System.Drawing.Color.SlateBlue
        Me.TabCtrl.ActiveTabAppearance = Appearance33
        Me.TabCtrl.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TabCtrl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabCtrl.Location = New System.Drawing.Point(2, 516)
        Me.TabCtrl.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabCtrl.Size = New System.Drawing.Size(1359, 755)
        Me.TabCtrl.TabIndex = 0
        UltraTab1.Key = "New"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "New"
        UltraTab2.Key = "Detil"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Detil Alamat Kirim"
        Me.TabCtrl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1363, 738)
        '
        'GrdCus
        '
        Me.GrdCus.DataMember = "DTCus"
        Me.GrdCus.DataSource = Me.DSCus
        Appearance34.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GrdCus.DisplayLayout.Appearance = Appearance34
        UltraGridBand2.ColHeaderLines = 2
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn13.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Appearance35.TextHAlignAsString = "Center"
        UltraGridColumn13.Header.Appearance = Appearance35
        UltraGridColumn13.Header.VisiblePosition = 1
        UltraGridColumn13.Width = 79
        UltraGridColumn14.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Appearance36.TextHAlignAsString = "Center"
        UltraGridColumn14.Header.Appearance = Appearance36
        UltraGridColumn14.Header.VisiblePosition = 2
        UltraGridColumn14.Width = 308
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn15.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Appearance37.TextHAlignAsString = "Center"
        UltraGridColumn15.Header.Appearance = Appearance37
        UltraGridColumn15.Header.VisiblePosition = 3
        UltraGridColumn15.Width = 120
        UltraGridColumn16.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Appearance38.TextHAlignAsString = "Center"
        UltraGridColumn16.Header.Appearance = Appearance38
        UltraGridColumn16.Header.VisiblePosition = 4
        UltraGridColumn16.Width = 92
        UltraGridColumn17.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Appearance39.TextHAlignAsString = "Center"
        UltraGridColumn17.Header.Appearance = Appearance39
        UltraGridColumn17.Header.VisiblePosition = 5
        UltraGridColumn17.Width = 100
        UltraGridColumn18.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Appearance40.TextHAlignAsString = "Center"
        UltraGridColumn18.Header.Appearance = Appearance40
        UltraGridColumn18.Header.VisiblePosition = 6
        UltraGridColumn18.Width = 150
        UltraGridColumn19.Header.VisiblePosition = 7
        UltraGridColumn19.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn19.Width = 86
        Appearance41.TextHAlignAsString = "Center"
        UltraGridColumn20.Header.Appearance = Appearance41
        UltraGridColumn20.Header.VisiblePosition = 8
        UltraGridColumn20.Width = 102
        UltraGridColumn21.Header.VisiblePosition = 9
        UltraGridColumn22.Header.VisiblePosition = 10
        UltraGridColumn22.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn22.Width = 60
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22})
        Appearance42.TextHAlignAsString = "Center"
        UltraGridBand2.Header.Appearance = Appearance42
        Me.GrdCus.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GrdCus.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdCus.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance43.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdCus.DisplayLayout.GroupByBox.Appearance = Appearance43
        Appearance44.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdCus.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance44
        Me.GrdCus.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance45.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance45.BackColor2 = System.Drawing.SystemColors.Control
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdCus.DisplayLayout.GroupByBox.PromptAppearance = Appearance45
        Me.GrdCus.DisplayLayout.MaxColScrollRegions = 1
        Me.GrdCus.DisplayLayout.MaxRowScrollRegions = 1
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Appearance46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrdCus.DisplayLayout.Override.ActiveCellAppearance = Appearance46
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdCus.DisplayLayout.Override.ActiveRowAppearance = Appearance47
        Me.GrdCus.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GrdCus.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance48.BackColor = System.Drawing.SystemColors.Window
        Me.GrdCus.DisplayLayout.Override.CardAreaAppearance = Appearance48
        Appearance49.BorderColor = System.Drawing.Color.Silver
        Appearance49.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GrdCus.DisplayLayout.Override.CellAppearance = Appearance49
        Me.GrdCus.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GrdCus.DisplayLayout.Override.CellPadding = 0
        Appearance50.FontData.BoldAsString = "True"
        Me.GrdCus.DisplayLayout.Override.EditCellAppearance = Appearance50
        Appearance51.BackColor = System.Drawing.SystemColors.Control
        Appearance51.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance51.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance51.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdCus.DisplayLayout.Override.GroupByRowAppearance = Appearance51
        Appearance52.BackColor = System.Drawing.Color.RoyalBlue
        Appearance52.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWithMirroredBands
        Appearance52.FontData.BoldAsString = "True"
        Appearance52.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance52.TextHAlignAsString = "Center"
        Me.GrdCus.DisplayLayout.Override.HeaderAppearance = Appearance52
        Me.GrdCus.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GrdCus.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance53.BorderColor = System.Drawing.Color.Silver
        Me.GrdCus.DisplayLayout.Override.RowAppearance = Appearance53
        Me.GrdCus.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance54.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrdCus.DisplayLayout.Override.TemplateAddRowAppearance = Appearance54
        Me.GrdCus.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GrdCus.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GrdCus.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdCus.Location = New System.Drawing.Point(2, 2)
        Me.GrdCus.Margin = New System.Windows.Forms.Padding(4)
        Me.GrdCus.Name = "GrdCus"
        Me.GrdCus.Size = New System.Drawing.Size(1359, 506)
        Me.GrdCus.TabIndex = 255
        '
        '_FrmCust_Toolbars_Dock_Area_Left
        '
        Me._FrmCust_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmCust_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmCust_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmCust_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCust_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._FrmCust_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmCust_Toolbars_Dock_Area_Left.Name = "_FrmCust_Toolbars_Dock_Area_Left"
        Me._FrmCust_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 965)
        Me._FrmCust_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarM
        '
        '_FrmCust_Toolbars_Dock_Area_Right
        '
        Me._FrmCust_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmCust_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmCust_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmCust_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCust_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1359, 0)
        Me._FrmCust_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmCust_Toolbars_Dock_Area_Right.Name = "_FrmCust_Toolbars_Dock_Area_Right"
        Me._FrmCust_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 965)
        Me._FrmCust_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarM
        '
        '_FrmCust_Toolbars_Dock_Area_Top
        '
        Me._FrmCust_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmCust_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmCust_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmCust_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCust_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmCust_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmCust_Toolbars_Dock_Area_Top.Name = "_FrmCust_Toolbars_Dock_Area_Top"
        Me._FrmCust_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1363, 2)
        Me._FrmCust_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarM
        '
        '_FrmCust_Toolbars_Dock_Area_Bottom
        '
        Me._FrmCust_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmCust_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmCust_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmCust_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCust_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 965)
        Me._FrmCust_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmCust_Toolbars_Dock_Area_Bottom.Name = "_FrmCust_Toolbars_Dock_Area_Bottom"
        Me._FrmCust_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1363, 0)
        Me._FrmCust_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarM
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'TBoxCari
        '
        Me.TBoxCari.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxCari.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxCari.Location = New System.Drawing.Point(242, 144)
        Me.TBoxCari.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxCari.Name = "TBoxCari"
        Me.TBoxCari.Size = New System.Drawing.Size(252, 21)
        Me.TBoxCari.TabIndex = 251
        '
        'TTips
        '
        Me.TTips.AutoPopDelay = 5000
        Me.TTips.BackColor = System.Drawing.Color.PapayaWhip
        Me.TTips.ForeColor = System.Drawing.Color.DarkOrchid
        Me.TTips.InitialDelay = 50
        Me.TTips.IsBalloon = True
        Me.TTips.ReshowDelay = 100
        Me.TTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TTips.ToolTipTitle = "Keterangan"
        '
        'FrmCust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1363, 965)
        Me.ControlBox = True
        Me.Controls.Add(Me.TBoxCari)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.FrmCust_Fill_Panel)
        Me.Controls.Add(Me._FrmCust_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmCust_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmCust_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmCust_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmCust"
        Me.Text = "Detil"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.NUDTOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.GridAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSCus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTCus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCust_Fill_Panel.ResumeLayout(False)
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCtrl.ResumeLayout(False)
        CType(Me.GrdCus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
