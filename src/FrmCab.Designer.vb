Partial Class FrmCab
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Cabang", -1)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Branch")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Alamat")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kota")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Region")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgNPWP")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Fax")
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgTelp")
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgFax")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("e-mail")
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgWeb")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgPoskota")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("KtrPusat")
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SimpanToolbar")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RollbackToolbar")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HapusToolbar")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CetakToolbar")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KeluarToolbar")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SimpanToolbar")
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RollbackToolbar")
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HapusToolbar")
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CetakToolbar")
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KeluarToolbar")
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTabuno As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2dos As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Penyimpanan", -1)
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgKode")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgInit")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Branch")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgPKP")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Region")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgClosing")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgCreateDt")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Alamat")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kota")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgPosKota")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgNPWP")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Fax")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgPaper")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("e-mail")
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgRem")
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CbgTgl")
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TBoxRem = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TBoxEmail = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TBoxWeb = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TBoxFax = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TBoxTlp = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TBoxPos = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TBoxKota = New System.Windows.Forms.TextBox
        Me.TBoxalamat = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TBoxKacab = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTPpkp = New System.Windows.Forms.DateTimePicker
        Me.TBoxPKP = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TBoxNpwp = New System.Windows.Forms.TextBox
        Me.DTPtgl = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.BtnUNew = New System.Windows.Forms.Button
        Me.TBoxNama = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TBoxKode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.GridAddr = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DSBra = New System.Data.DataSet
        Me.DTBra = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DtAddr = New System.Data.DataTable
        Me.DataColumn17 = New System.Data.DataColumn
        Me.DataColumn18 = New System.Data.DataColumn
        Me.DataColumn19 = New System.Data.DataColumn
        Me.DataColumn20 = New System.Data.DataColumn
        Me.DataColumn21 = New System.Data.DataColumn
        Me.DataColumn22 = New System.Data.DataColumn
        Me.DataColumn23 = New System.Data.DataColumn
        Me.DataColumn24 = New System.Data.DataColumn
        Me.DataColumn25 = New System.Data.DataColumn
        Me.DataColumn26 = New System.Data.DataColumn
        Me.DataColumn27 = New System.Data.DataColumn
        Me.DataColumn28 = New System.Data.DataColumn
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmToko_Fill_Panel = New System.Windows.Forms.Panel
        Me.TabCtrl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.GridStore = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._FrmToko_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmToko_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmToko_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmToko_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.GridAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSBra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTBra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmToko_Fill_Panel.SuspendLayout()
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCtrl.SuspendLayout()
        CType(Me.GridStore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Gbox1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(797, 412)
        '
        'Gbox1
        '
        Appearance36.BackColor = System.Drawing.Color.AliceBlue
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.Gbox1.Appearance = Appearance36
        Me.Gbox1.Controls.Add(Me.Label15)
        Me.Gbox1.Controls.Add(Me.TBoxRem)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.TBoxEmail)
        Me.Gbox1.Controls.Add(Me.Label13)
        Me.Gbox1.Controls.Add(Me.TBoxWeb)
        Me.Gbox1.Controls.Add(Me.Label11)
        Me.Gbox1.Controls.Add(Me.TBoxFax)
        Me.Gbox1.Controls.Add(Me.Label12)
        Me.Gbox1.Controls.Add(Me.TBoxTlp)
        Me.Gbox1.Controls.Add(Me.Label7)
        Me.Gbox1.Controls.Add(Me.TBoxPos)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.TBoxKota)
        Me.Gbox1.Controls.Add(Me.TBoxalamat)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.Label14)
        Me.Gbox1.Controls.Add(Me.TBoxKacab)
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.DTPpkp)
        Me.Gbox1.Controls.Add(Me.TBoxPKP)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.TBoxNpwp)
        Me.Gbox1.Controls.Add(Me.DTPtgl)
        Me.Gbox1.Controls.Add(Me.Label8)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.BtnUNew)
        Me.Gbox1.Controls.Add(Me.TBoxNama)
        Me.Gbox1.Controls.Add(Me.Label10)
        Me.Gbox1.Controls.Add(Me.TBoxKode)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance31.FontData.SizeInPoints = 10.0!
        Me.Gbox1.HeaderAppearance = Appearance31
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Gbox1.Location = New System.Drawing.Point(0, 0)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(797, 412)
        Me.Gbox1.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label15.Location = New System.Drawing.Point(4, 284)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 14)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "Keterangan"
        '
        'TBoxRem
        '
        Me.TBoxRem.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxRem.Location = New System.Drawing.Point(81, 281)
        Me.TBoxRem.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxRem.MaxLength = 60
        Me.TBoxRem.Name = "TBoxRem"
        Me.TBoxRem.Size = New System.Drawing.Size(308, 20)
        Me.TBoxRem.TabIndex = 103
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(4, 230)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 14)
        Me.Label9.TabIndex = 102
        Me.Label9.Text = "e-mail"
        '
        'TBoxEmail
        '
        Me.TBoxEmail.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxEmail.Location = New System.Drawing.Point(81, 227)
        Me.TBoxEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxEmail.MaxLength = 30
        Me.TBoxEmail.Name = "TBoxEmail"
        Me.TBoxEmail.Size = New System.Drawing.Size(229, 20)
        Me.TBoxEmail.TabIndex = 101
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label13.Location = New System.Drawing.Point(4, 256)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 14)
        Me.Label13.TabIndex = 98
        Me.Label13.Text = "Web"
        '
        'TBoxWeb
        '
        Me.TBoxWeb.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxWeb.Location = New System.Drawing.Point(81, 253)
        Me.TBoxWeb.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxWeb.MaxLength = 40
        Me.TBoxWeb.Name = "TBoxWeb"
        Me.TBoxWeb.Size = New System.Drawing.Size(308, 20)
        Me.TBoxWeb.TabIndex = 97
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(4, 204)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 14)
        Me.Label11.TabIndex = 96
        Me.Label11.Text = "Fax"
        '
        'TBoxFax
        '
        Me.TBoxFax.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxFax.Location = New System.Drawing.Point(81, 201)
        Me.TBoxFax.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxFax.MaxLength = 20
        Me.TBoxFax.Name = "TBoxFax"
        Me.TBoxFax.Size = New System.Drawing.Size(133, 20)
        Me.TBoxFax.TabIndex = 95
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(4, 178)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 14)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "Tlp"
        '
        'TBoxTlp
        '
        Me.TBoxTlp.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxTlp.Location = New System.Drawing.Point(81, 175)
        Me.TBoxTlp.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxTlp.MaxLength = 20
        Me.TBoxTlp.Name = "TBoxTlp"
        Me.TBoxTlp.Size = New System.Drawing.Size(133, 20)
        Me.TBoxTlp.TabIndex = 93
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label7.Location = New System.Drawing.Point(4, 152)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 14)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "Kode Pos"
        '
        'TBoxPos
        '
        Me.TBoxPos.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPos.Location = New System.Drawing.Point(81, 149)
        Me.TBoxPos.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPos.MaxLength = 6
        Me.TBoxPos.Name = "TBoxPos"
        Me.TBoxPos.Size = New System.Drawing.Size(133, 20)
        Me.TBoxPos.TabIndex = 91
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(4, 126)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 14)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "Kota"
        '
        'TBoxKota
        '
        Me.TBoxKota.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKota.Location = New System.Drawing.Point(81, 123)
        Me.TBoxKota.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKota.MaxLength = 40
        Me.TBoxKota.Name = "TBoxKota"
        Me.TBoxKota.Size = New System.Drawing.Size(308, 20)
        Me.TBoxKota.TabIndex = 89
        '
        'TBoxalamat
        '
        Me.TBoxalamat.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxalamat.Location = New System.Drawing.Point(81, 72)
        Me.TBoxalamat.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxalamat.MaxLength = 150
        Me.TBoxalamat.Multiline = True
        Me.TBoxalamat.Name = "TBoxalamat"
        Me.TBoxalamat.Size = New System.Drawing.Size(436, 46)
        Me.TBoxalamat.TabIndex = 88
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(4, 74)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 14)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "Alamat"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label14.Location = New System.Drawing.Point(4, 50)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 14)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "Inisial Kadiv"
        '
        'TBoxKacab
        '
        Me.TBoxKacab.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKacab.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxKacab.Location = New System.Drawing.Point(81, 46)
        Me.TBoxKacab.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKacab.MaxLength = 4
        Me.TBoxKacab.Name = "TBoxKacab"
        Me.TBoxKacab.Size = New System.Drawing.Size(71, 20)
        Me.TBoxKacab.TabIndex = 72
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(303, 127)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 14)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Tgl Berdiri"
        '
        'DTPpkp
        '
        Me.DTPpkp.CustomFormat = "dd MMM yyyy"
        Me.DTPpkp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPpkp.Location = New System.Drawing.Point(305, 149)
        Me.DTPpkp.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPpkp.Name = "DTPpkp"
        Me.DTPpkp.Size = New System.Drawing.Size(113, 20)
        Me.DTPpkp.TabIndex = 69
        '
        'TBoxPKP
        '
        Me.TBoxPKP.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPKP.Location = New System.Drawing.Point(305, 201)
        Me.TBoxPKP.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPKP.MaxLength = 25
        Me.TBoxPKP.Name = "TBoxPKP"
        Me.TBoxPKP.Size = New System.Drawing.Size(113, 20)
        Me.TBoxPKP.TabIndex = 68
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(304, 178)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 14)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "No PKP"
        '
        'TBoxNpwp
        '
        Me.TBoxNpwp.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNpwp.Location = New System.Drawing.Point(415, 149)
        Me.TBoxNpwp.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNpwp.MaxLength = 25
        Me.TBoxNpwp.Name = "TBoxNpwp"
        Me.TBoxNpwp.Size = New System.Drawing.Size(225, 20)
        Me.TBoxNpwp.TabIndex = 64
        '
        'DTPtgl
        '
        Me.DTPtgl.CustomFormat = "dd MMM yyyy"
        Me.DTPtgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPtgl.Location = New System.Drawing.Point(415, 97)
        Me.DTPtgl.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPtgl.Name = "DTPtgl"
        Me.DTPtgl.Size = New System.Drawing.Size(123, 20)
        Me.DTPtgl.TabIndex = 35
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label8.Location = New System.Drawing.Point(414, 73)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 14)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "NPWP"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(414, 126)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 14)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Opr(Tgl)"
        '
        'BtnUNew
        '
        Me.BtnUNew.Enabled = False
        Me.BtnUNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnUNew.Location = New System.Drawing.Point(153, 44)
        Me.BtnUNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnUNew.Name = "BtnUNew"
        Me.BtnUNew.Size = New System.Drawing.Size(53, 26)
        Me.BtnUNew.TabIndex = 19
        Me.BtnUNew.Text = "New"
        Me.BtnUNew.UseVisualStyleBackColor = True
        '
        'TBoxNama
        '
        Me.TBoxNama.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNama.Location = New System.Drawing.Point(246, 46)
        Me.TBoxNama.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNama.MaxLength = 25
        Me.TBoxNama.Name = "TBoxNama"
        Me.TBoxNama.Size = New System.Drawing.Size(271, 20)
        Me.TBoxNama.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(246, 28)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 14)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Nama"
        '
        'TBoxKode
        '
        Me.TBoxKode.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxKode.Location = New System.Drawing.Point(81, 22)
        Me.TBoxKode.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKode.MaxLength = 8
        Me.TBoxKode.Name = "TBoxKode"
        Me.TBoxKode.Size = New System.Drawing.Size(125, 20)
        Me.TBoxKode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(4, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Kode Cabang"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(797, 412)
        '
        'UltraGroupBox2
        '
        Appearance32.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance32.BackColor2 = System.Drawing.Color.DarkKhaki
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox2.Appearance = Appearance32
        Me.UltraGroupBox2.Controls.Add(Me.GridAddr)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance33.FontData.SizeInPoints = 12.0!
        Me.UltraGroupBox2.HeaderAppearance = Appearance33
        Me.UltraGroupBox2.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(797, 412)
        Me.UltraGroupBox2.TabIndex = 0
        '
        'GridAddr
        '
        Me.GridAddr.DataMember = "Cabang"
        Me.GridAddr.DataSource = Me.DSBra
        Appearance34.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridAddr.DisplayLayout.Appearance = Appearance34
        UltraGridBand3.ColHeaderLines = 2
        Appearance35.TextHAlignAsString = "Left"
        UltraGridColumn14.Header.Appearance = Appearance35
        UltraGridColumn14.Header.VisiblePosition = 0
        UltraGridColumn14.Width = 94
        Appearance37.TextHAlignAsString = "Left"
        UltraGridColumn15.Header.Appearance = Appearance37
        UltraGridColumn15.Header.VisiblePosition = 1
        UltraGridColumn15.Width = 80
        Appearance38.TextHAlignAsString = "Left"
        UltraGridColumn16.Header.Appearance = Appearance38
        UltraGridColumn16.Header.VisiblePosition = 2
        UltraGridColumn17.Header.VisiblePosition = 3
        Appearance39.TextHAlignAsString = "Left"
        UltraGridColumn18.Header.Appearance = Appearance39
        UltraGridColumn18.Header.VisiblePosition = 4
        Appearance57.TextHAlignAsString = "Left"
        UltraGridColumn19.Header.Appearance = Appearance57
        UltraGridColumn19.Header.VisiblePosition = 5
        Appearance40.TextHAlignAsString = "Left"
        UltraGridColumn20.Header.Appearance = Appearance40
        UltraGridColumn20.Header.VisiblePosition = 6
        Appearance41.TextHAlignAsString = "Left"
        UltraGridColumn21.Header.Appearance = Appearance41
        UltraGridColumn21.Header.VisiblePosition = 7
        Appearance42.TextHAlignAsString = "Left"
        UltraGridColumn22.Header.Appearance = Appearance42
        UltraGridColumn22.Header.VisiblePosition = 8
        UltraGridColumn22.Width = 153
        UltraGridColumn23.Header.VisiblePosition = 9
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.VisiblePosition = 10
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.Header.VisiblePosition = 11
        UltraGridColumn25.Hidden = True
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25})
        Me.GridAddr.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GridAddr.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridAddr.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance43.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.[Default]
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.GridAddr.DisplayLayout.GroupByBox.Appearance = Appearance43
        Appearance44.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridAddr.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance44
        Me.GridAddr.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance45.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance45.BackColor2 = System.Drawing.SystemColors.Control
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.[Default]
        Appearance45.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridAddr.DisplayLayout.GroupByBox.PromptAppearance = Appearance45
        Me.GridAddr.DisplayLayout.MaxColScrollRegions = 1
        Me.GridAddr.DisplayLayout.MaxRowScrollRegions = 1
        Appearance46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridAddr.DisplayLayout.Override.ActiveCellAppearance = Appearance46
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(166, Byte), Integer))
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridAddr.DisplayLayout.Override.ActiveRowAppearance = Appearance47
        Me.GridAddr.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridAddr.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance48.BackColor = System.Drawing.SystemColors.Window
        Me.GridAddr.DisplayLayout.Override.CardAreaAppearance = Appearance48
        Appearance49.BackColor = System.Drawing.Color.Honeydew
        Appearance49.BorderColor = System.Drawing.Color.Silver
        Appearance49.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridAddr.DisplayLayout.Override.CellAppearance = Appearance49
        Me.GridAddr.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridAddr.DisplayLayout.Override.CellPadding = 0
        Appearance50.FontData.BoldAsString = "True"
        Me.GridAddr.DisplayLayout.Override.EditCellAppearance = Appearance50
        Appearance51.BackColor = System.Drawing.SystemColors.Control
        Appearance51.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance51.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance51.BorderColor = System.Drawing.SystemColors.Window
        Me.GridAddr.DisplayLayout.Override.GroupByRowAppearance = Appearance51
        Appearance52.BackColor = System.Drawing.Color.RoyalBlue
        Appearance52.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance52.FontData.BoldAsString = "True"
        Appearance52.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance52.TextHAlignAsString = "Left"
        Me.GridAddr.DisplayLayout.Override.HeaderAppearance = Appearance52
        Me.GridAddr.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridAddr.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance53.BorderColor = System.Drawing.Color.Silver
        Me.GridAddr.DisplayLayout.Override.RowAppearance = Appearance53
        Me.GridAddr.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance54.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.GridAddr.DisplayLayout.Override.SelectedRowAppearance = Appearance54
        Appearance55.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridAddr.DisplayLayout.Override.TemplateAddRowAppearance = Appearance55
        Me.GridAddr.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridAddr.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridAddr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridAddr.Location = New System.Drawing.Point(0, 0)
        Me.GridAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.GridAddr.Name = "GridAddr"
        Me.GridAddr.Size = New System.Drawing.Size(797, 412)
        Me.GridAddr.TabIndex = 0
        '
        'DSBra
        '
        Me.DSBra.DataSetName = "Dataset1"
        Me.DSBra.Tables.AddRange(New System.Data.DataTable() {Me.DTBra, Me.DtAddr})
        '
        'DTBra
        '
        Me.DTBra.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16})
        Me.DTBra.TableName = "Penyimpanan"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Branch"
        Me.DataColumn1.ColumnName = "CbgKode"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Kode Cabang"
        Me.DataColumn2.ColumnName = "CbgInit"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Nama"
        Me.DataColumn3.ColumnName = "Branch"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Inisial Kadiv"
        Me.DataColumn4.ColumnName = "CbgPKP"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Opr(Tgl)"
        Me.DataColumn5.ColumnName = "Region"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "CbgClosing"
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Tgl Buat"
        Me.DataColumn7.ColumnName = "CbgCreateDt"
        Me.DataColumn7.DataType = GetType(Date)
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Alamat Cabang"
        Me.DataColumn8.ColumnName = "Alamat"
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Kota"
        Me.DataColumn9.ColumnName = "Kota"
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Kode Pos"
        Me.DataColumn10.ColumnName = "CbgPosKota"
        '
        'DataColumn11
        '
        Me.DataColumn11.Caption = "CbgNPWP"
        Me.DataColumn11.ColumnName = "CbgNPWP"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "Fax"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "CbgPaper"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "e-mail"
        '
        'DataColumn15
        '
        Me.DataColumn15.Caption = "Keterangan"
        Me.DataColumn15.ColumnName = "CbgRem"
        '
        'DataColumn16
        '
        Me.DataColumn16.Caption = "NPWP"
        Me.DataColumn16.ColumnName = "CbgTgl"
        Me.DataColumn16.DataType = GetType(Date)
        '
        'DtAddr
        '
        Me.DtAddr.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, New System.Data.DataColumn("INDEX"), New System.Data.DataColumn("VALID"), New System.Data.DataColumn("ADDRESS_ID"), New System.Data.DataColumn("ADDRESS_TYPE"), New System.Data.DataColumn("ADDRESS"), New System.Data.DataColumn("Kode"), New System.Data.DataColumn("ROW_ADDR"), New System.Data.DataColumn("TIPE_ID"), New System.Data.DataColumn("EDIT"), New System.Data.DataColumn("DESC_"), New System.Data.DataColumn("ADDR2"), New System.Data.DataColumn("ADDR3"), New System.Data.DataColumn("ZIP"), New System.Data.DataColumn("COUNTRY"), New System.Data.DataColumn("CITY"), New System.Data.DataColumn("EMAIL"), New System.Data.DataColumn("PHONE1"), New System.Data.DataColumn("btjdStac")})
        Me.DtAddr.TableName = "Cabang"
        '
        'DataColumn17
        '
        Me.DataColumn17.Caption = "Branch"
        Me.DataColumn17.ColumnName = "Branch"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "Alamat"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "Kota"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "Region"
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "CbgNPWP"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "Fax"
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "CbgTelp"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "CbgFax"
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "e-mail"
        '
        'DataColumn26
        '
        Me.DataColumn26.ColumnName = "CbgWeb"
        Me.DataColumn26.DataType = GetType(Short)
        Me.DataColumn26.DefaultValue = CType(0, Short)
        '
        'DataColumn27
        '
        Me.DataColumn27.ColumnName = "CbgPoskota"
        Me.DataColumn27.DataType = GetType(Short)
        Me.DataColumn27.DefaultValue = CType(0, Short)
        '
        'DataColumn28
        '
        Me.DataColumn28.ColumnName = "KtrPusat"
        Me.DataColumn28.DataType = GetType(Integer)
        Me.DataColumn28.DefaultValue = 0
        '
        'TBarMgr
        '
        Appearance56.BackColor = System.Drawing.Color.Silver
        Appearance56.BackColor2 = System.Drawing.Color.White
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.TBarMgr.Appearance = Appearance56
        Me.TBarMgr.DesignerFlags = 0
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(32, 32)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar4.DockedColumn = 0
        UltraToolbar4.DockedRow = 0
        UltraToolbar4.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15})
        UltraToolbar4.Text = "Toolbar"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar4})
        Appearance60.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool16.SharedPropsInternal.AppearancesSmall.Appearance = Appearance60
        ButtonTool16.SharedPropsInternal.Caption = "SimpanToolbar"
        ButtonTool16.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Appearance61.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool17.SharedPropsInternal.AppearancesSmall.Appearance = Appearance61
        ButtonTool17.SharedPropsInternal.Caption = "RollbackToolbar"
        ButtonTool17.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F9
        Appearance62.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool18.SharedPropsInternal.AppearancesSmall.Appearance = Appearance62
        ButtonTool18.SharedPropsInternal.Caption = "HapusToolbar"
        ButtonTool18.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F8
        Appearance63.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool19.SharedPropsInternal.AppearancesSmall.Appearance = Appearance63
        ButtonTool19.SharedPropsInternal.Caption = "CetakToolbar"
        ButtonTool19.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Appearance64.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool20.SharedPropsInternal.AppearancesSmall.Appearance = Appearance64
        ButtonTool20.SharedPropsInternal.Caption = "KeluarToolbar"
        ButtonTool20.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20})
        Me.TBarMgr.UseLargeImagesOnToolbar = False
        '
        'FrmToko_Fill_Panel
        '
        Me.FrmToko_Fill_Panel.Controls.Add(Me.TabCtrl)
        Me.FrmToko_Fill_Panel.Controls.Add(Me.GridStore)
        Me.FrmToko_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmToko_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmToko_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmToko_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrmToko_Fill_Panel.Name = "FrmToko_Fill_Panel"
        Me.FrmToko_Fill_Panel.Size = New System.Drawing.Size(872, 450)
        Me.FrmToko_Fill_Panel.TabIndex = 4
        '
        'TabCtrl
        '
        Appearance65.FontData.BoldAsString = "True"
        Appearance65.ForeColor = System.Drawing.Color.SlateBlue
        Me.TabCtrl.ActiveTabAppearance = Appearance65
        Me.TabCtrl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Appearance66.ForeColor = System.Drawing.Color.DarkKhaki
        Me.TabCtrl.Appearance = Appearance66
        Me.TabCtrl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabCtrl.Location = New System.Drawing.Point(47, -4)
        Me.TabCtrl.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabCtrl.Size = New System.Drawing.Size(799, 418)
        Me.TabCtrl.TabIndex = 8
        UltraTabuno.Key = "First"
        UltraTabuno.TabPage = Me.UltraTabPageControl1
        UltraTabuno.Text = "Cabang"
        UltraTab2dos.Key = "Second"
        UltraTab2dos.TabPage = Me.UltraTabPageControl2
        UltraTab2dos.Text = "Alamat"
        Me.TabCtrl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTabuno, UltraTab2dos})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(797, 412)
        '
        'GridStore
        '
        Me.GridStore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GridStore.DataSource = Me.DSBra
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridStore.DisplayLayout.Appearance = Appearance19
        UltraGridBand4.ColHeaderLines = 2
        Appearance20.TextHAlignAsString = "Left"
        UltraGridColumn27.Header.Appearance = Appearance20
        UltraGridColumn27.Header.VisiblePosition = 0
        UltraGridColumn27.Width = 91
        Appearance21.TextHAlignAsString = "Left"
        UltraGridColumn28.Header.Appearance = Appearance21
        UltraGridColumn28.Header.VisiblePosition = 1
        UltraGridColumn28.Width = 81
        Appearance22.TextHAlignAsString = "Left"
        UltraGridColumn29.Header.Appearance = Appearance22
        UltraGridColumn29.Header.VisiblePosition = 2
        UltraGridColumn29.Width = 69
        Appearance23.TextHAlignAsString = "Left"
        UltraGridColumn30.Header.Appearance = Appearance23
        UltraGridColumn30.Header.VisiblePosition = 3
        Appearance24.TextHAlignAsString = "Left"
        UltraGridColumn31.Header.Appearance = Appearance24
        UltraGridColumn31.Header.VisiblePosition = 4
        Appearance25.TextHAlignAsString = "Left"
        UltraGridColumn32.Header.Appearance = Appearance25
        UltraGridColumn32.Header.VisiblePosition = 5
        Appearance26.TextHAlignAsString = "Left"
        UltraGridColumn33.Header.Appearance = Appearance26
        UltraGridColumn33.Header.VisiblePosition = 6
        Appearance27.TextHAlignAsString = "Left"
        UltraGridColumn34.Header.Appearance = Appearance27
        UltraGridColumn34.Header.VisiblePosition = 7
        Appearance28.TextHAlignAsString = "Left"
        UltraGridColumn35.Header.Appearance = Appearance28
        UltraGridColumn35.Header.VisiblePosition = 8
        Appearance29.TextHAlignAsString = "Left"
        UltraGridColumn36.Header.Appearance = Appearance29
        UltraGridColumn36.Header.VisiblePosition = 9
        Appearance30.TextHAlignAsString = "Left"
        UltraGridColumn37.Header.Appearance = Appearance30
        UltraGridColumn37.Header.VisiblePosition = 10
        Appearance17.TextHAlignAsString = "Left"
        UltraGridColumn38.Header.Appearance = Appearance17
        UltraGridColumn38.Header.VisiblePosition = 11
        Appearance18.TextHAlignAsString = "Left"
        UltraGridColumn39.Header.Appearance = Appearance18
        UltraGridColumn39.Header.VisiblePosition = 12
        Appearance67.TextHAlignAsString = "Left"
        UltraGridColumn40.Header.Appearance = Appearance67
        UltraGridColumn40.Header.VisiblePosition = 13
        Appearance68.TextHAlignAsString = "Left"
        UltraGridColumn41.Header.Appearance = Appearance68
        UltraGridColumn41.Header.VisiblePosition = 14
        Appearance69.TextHAlignAsString = "Left"
        UltraGridColumn42.Header.Appearance = Appearance69
        UltraGridColumn42.Header.VisiblePosition = 15
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42})
        Me.GridStore.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.GridStore.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridStore.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance70.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance70.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.[Default]
        Appearance70.BorderColor = System.Drawing.SystemColors.Window
        Me.GridStore.DisplayLayout.GroupByBox.Appearance = Appearance70
        Appearance71.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridStore.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance71
        Me.GridStore.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance72.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance72.BackColor2 = System.Drawing.SystemColors.Control
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.[Default]
        Appearance72.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridStore.DisplayLayout.GroupByBox.PromptAppearance = Appearance72
        Me.GridStore.DisplayLayout.MaxColScrollRegions = 1
        Me.GridStore.DisplayLayout.MaxRowScrollRegions = 1
        Appearance73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridStore.DisplayLayout.Override.ActiveCellAppearance = Appearance73
        Appearance74.BorderColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(166, Byte), Integer))
        Appearance74.FontData.BoldAsString = "True"
        Appearance74.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridStore.DisplayLayout.Override.ActiveRowAppearance = Appearance74
        Me.GridStore.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridStore.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance75.BackColor = System.Drawing.SystemColors.Window
        Me.GridStore.DisplayLayout.Override.CardAreaAppearance = Appearance75
        Appearance76.BorderColor = System.Drawing.Color.Silver
        Appearance76.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridStore.DisplayLayout.Override.CellAppearance = Appearance76
        Me.GridStore.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridStore.DisplayLayout.Override.CellPadding = 0
        Appearance77.FontData.BoldAsString = "True"
        Me.GridStore.DisplayLayout.Override.EditCellAppearance = Appearance77
        Appearance78.BackColor = System.Drawing.SystemColors.Control
        Appearance78.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance78.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance78.BorderColor = System.Drawing.SystemColors.Window
        Me.GridStore.DisplayLayout.Override.GroupByRowAppearance = Appearance78
        Appearance79.BackColor = System.Drawing.Color.RoyalBlue
        Appearance79.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance79.FontData.BoldAsString = "True"
        Appearance79.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance79.TextHAlignAsString = "Center"
        Me.GridStore.DisplayLayout.Override.HeaderAppearance = Appearance79
        Me.GridStore.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridStore.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance80.BorderColor = System.Drawing.Color.Silver
        Me.GridStore.DisplayLayout.Override.RowAppearance = Appearance80
        Me.GridStore.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance81.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridStore.DisplayLayout.Override.TemplateAddRowAppearance = Appearance81
        Me.GridStore.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridStore.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridStore.Location = New System.Drawing.Point(0, 0)
        Me.GridStore.Margin = New System.Windows.Forms.Padding(4)
        Me.GridStore.Name = "GridStore"
        Me.GridStore.Size = New System.Drawing.Size(43, 348)
        Me.GridStore.TabIndex = 7
        '
        '_FrmToko_Toolbars_Dock_Area_Left
        '
        Me._FrmToko_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmToko_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmToko_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._FrmToko_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmToko_Toolbars_Dock_Area_Left.Name = "_FrmToko_Toolbars_Dock_Area_Left"
        Me._FrmToko_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 450)
        Me._FrmToko_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmToko_Toolbars_Dock_Area_Right
        '
        Me._FrmToko_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmToko_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmToko_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(872, 0)
        Me._FrmToko_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmToko_Toolbars_Dock_Area_Right.Name = "_FrmToko_Toolbars_Dock_Area_Right"
        Me._FrmToko_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 450)
        Me._FrmToko_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        '_FrmToko_Toolbars_Dock_Area_Top
        '
        Me._FrmToko_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmToko_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmToko_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmToko_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmToko_Toolbars_Dock_Area_Top.Name = "_FrmToko_Toolbars_Dock_Area_Top"
        Me._FrmToko_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(872, 0)
        Me._FrmToko_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmToko_Toolbars_Dock_Area_Bottom
        '
        Me._FrmToko_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grip
        Me._FrmToko_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmToko_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 450)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Name = "_FrmToko_Toolbars_Dock_Area_Bottom"
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(872, 0)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmCab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(872, 450)
        Me.Controls.Add(Me.FrmToko_Fill_Panel)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmCab"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Cabang"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.GridAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSBra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTBra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmToko_Fill_Panel.ResumeLayout(False)
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCtrl.ResumeLayout(False)
        CType(Me.GridStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
