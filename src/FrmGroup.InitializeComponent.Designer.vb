Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc

Partial Class FrmGroup
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Modul", 155389533)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modul")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListNo")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama_Modul")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListDetail")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListRelation")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListExport")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("View_List")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Add")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Active")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Branch", 504693636)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cabang")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListNo")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Detil")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Listvalue")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Add")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Active")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("User", 1448345970)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListNo")
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("User")
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Add")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Active")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("TBarMgr_Docking")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Group", 1825641316)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Group")
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Aktive")
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListNo")
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Active")
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.BtnGNew = New System.Windows.Forms.Button
        Me.LblOBlock = New System.Windows.Forms.Label
        Me.LblGCode = New System.Windows.Forms.Label
        Me.ChkBoxGAccess = New System.Windows.Forms.CheckBox
        Me.LblGGrp = New System.Windows.Forms.Label
        Me.TBoxGnm = New System.Windows.Forms.TextBox
        Me.TBoxGGroup = New System.Windows.Forms.TextBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.GridHak = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DSGroup = New System.Data.DataSet
        Me.DTGroup = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DtModul = New System.Data.DataTable
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.DataColumn20 = New System.Data.DataColumn
        Me.DataColumn21 = New System.Data.DataColumn
        Me.DtBranch = New System.Data.DataTable
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn18 = New System.Data.DataColumn
        Me.DataColumn22 = New System.Data.DataColumn
        Me.DataColumn23 = New System.Data.DataColumn
        Me.DtUser = New System.Data.DataTable
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DataColumn19 = New System.Data.DataColumn
        Me.DataColumn24 = New System.Data.DataColumn
        Me.DataColumn25 = New System.Data.DataColumn
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.GridBra = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.GridUser = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._FrmToko_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmToko_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmToko_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmToko_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FrmGroup_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.TabSCtl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.GridGroup = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.GridHak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtModul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.GridBra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.GridUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmGroup_Fill_Panel.ClientArea.SuspendLayout()
        Me.FrmGroup_Fill_Panel.SuspendLayout()
        CType(Me.TabSCtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSCtl.SuspendLayout()
        CType(Me.GridGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Gbox1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 5)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(759, 411)
        '
        'Gbox1
        '
        Appearance1.BackColor = System.Drawing.Color.AliceBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance1
        Me.Gbox1.Controls.Add(Me.BtnGNew)
        Me.Gbox1.Controls.Add(Me.LblOBlock)
        Me.Gbox1.Controls.Add(Me.LblGCode)
        Me.Gbox1.Controls.Add(Me.ChkBoxGAccess)
        Me.Gbox1.Controls.Add(Me.LblGGrp)
        Me.Gbox1.Controls.Add(Me.TBoxGnm)
        Me.Gbox1.Controls.Add(Me.TBoxGGroup)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance2.FontData.SizeInPoints = 10.0!
        Me.Gbox1.HeaderAppearance = Appearance2
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.Gbox1.Location = New System.Drawing.Point(0, 0)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(759, 411)
        Me.Gbox1.TabIndex = 1
        '
        'BtnGNew
        '
        Me.BtnGNew.Enabled = False
        Me.BtnGNew.ForeColor = System.Drawing.Color.Blue
        Me.BtnGNew.Location = New System.Drawing.Point(40, 136)
        Me.BtnGNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnGNew.Name = "BtnGNew"
        Me.BtnGNew.Size = New System.Drawing.Size(126, 28)
        Me.BtnGNew.TabIndex = 13
        Me.BtnGNew.Text = "Group Baru"
        Me.BtnGNew.UseVisualStyleBackColor = True
        '
        'LblOBlock
        '
        Me.LblOBlock.AutoSize = True
        Me.LblOBlock.BackColor = System.Drawing.Color.Transparent
        Me.LblOBlock.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOBlock.ForeColor = System.Drawing.Color.Red
        Me.LblOBlock.Location = New System.Drawing.Point(161, 120)
        Me.LblOBlock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblOBlock.Name = "LblOBlock"
        Me.LblOBlock.Size = New System.Drawing.Size(63, 16)
        Me.LblOBlock.TabIndex = 11
        Me.LblOBlock.Text = "o.Block"
        '
        'LblGCode
        '
        Me.LblGCode.AutoSize = True
        Me.LblGCode.BackColor = System.Drawing.Color.Transparent
        Me.LblGCode.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGCode.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblGCode.Location = New System.Drawing.Point(36, 57)
        Me.LblGCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblGCode.Name = "LblGCode"
        Me.LblGCode.Size = New System.Drawing.Size(54, 16)
        Me.LblGCode.TabIndex = 1
        Me.LblGCode.Text = "Group"
        '
        'ChkBoxGAccess
        '
        Me.ChkBoxGAccess.AutoSize = True
        Me.ChkBoxGAccess.BackColor = System.Drawing.Color.Transparent
        Me.ChkBoxGAccess.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBoxGAccess.ForeColor = System.Drawing.Color.SlateBlue
        Me.ChkBoxGAccess.Location = New System.Drawing.Point(159, 93)
        Me.ChkBoxGAccess.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkBoxGAccess.Name = "ChkBoxGAccess"
        Me.ChkBoxGAccess.Size = New System.Drawing.Size(69, 20)
        Me.ChkBoxGAccess.TabIndex = 10
        Me.ChkBoxGAccess.Text = "Aktive"
        Me.ChkBoxGAccess.UseVisualStyleBackColor = False
        '
        'LblGGrp
        '
        Me.LblGGrp.AutoSize = True
        Me.LblGGrp.BackColor = System.Drawing.Color.Transparent
        Me.LblGGrp.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGGrp.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblGGrp.Location = New System.Drawing.Point(36, 92)
        Me.LblGGrp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblGGrp.Name = "LblGGrp"
        Me.LblGGrp.Size = New System.Drawing.Size(57, 16)
        Me.LblGGrp.TabIndex = 3
        Me.LblGGrp.Text = "Branch"
        '
        'TBoxGnm
        '
        Me.TBoxGnm.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxGnm.Location = New System.Drawing.Point(159, 54)
        Me.TBoxGnm.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxGnm.MaxLength = 100
        Me.TBoxGnm.Name = "TBoxGnm"
        Me.TBoxGnm.Size = New System.Drawing.Size(221, 22)
        Me.TBoxGnm.TabIndex = 2
        '
        'TBoxGGroup
        '
        Me.TBoxGGroup.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxGGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxGGroup.Location = New System.Drawing.Point(159, 89)
        Me.TBoxGGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxGGroup.MaxLength = 1
        Me.TBoxGGroup.Name = "TBoxGGroup"
        Me.TBoxGGroup.Size = New System.Drawing.Size(88, 22)
        Me.TBoxGGroup.TabIndex = 3
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(759, 411)
        '
        'UltraGroupBox1
        '
        Appearance3.BackColor = System.Drawing.Color.RosyBrown
        Appearance3.BackColor2 = System.Drawing.Color.MistyRose
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance3
        Me.UltraGroupBox1.Controls.Add(Me.GridHak)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance4.FontData.SizeInPoints = 10.0!
        Me.UltraGroupBox1.HeaderAppearance = Appearance4
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(759, 411)
        Me.UltraGroupBox1.TabIndex = 1
        '
        'GridHak
        '
        Me.GridHak.DataMember = "Modul"
        Me.GridHak.DataSource = Me.DSGroup
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridHak.DisplayLayout.Appearance = Appearance5
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance6.TextHAlignAsString = "Center"
        UltraGridColumn1.Header.Appearance = Appearance6
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 172
        Appearance7.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn2.CellAppearance = Appearance7
        Appearance8.TextHAlignAsString = "Center"
        UltraGridColumn2.Header.Appearance = Appearance8
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn2.Width = 36
        Appearance9.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn3.CellAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Center"
        UltraGridColumn3.Header.Appearance = Appearance10
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn3.Width = 36
        Appearance11.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn4.CellAppearance = Appearance11
        Appearance12.TextHAlignAsString = "Center"
        UltraGridColumn4.Header.Appearance = Appearance12
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        Appearance13.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn5.CellAppearance = Appearance13
        Appearance14.TextHAlignAsString = "Center"
        UltraGridColumn5.Header.Appearance = Appearance14
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn5.Width = 36
        Appearance15.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn6.CellAppearance = Appearance15
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn6.Width = 36
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9})
        UltraGridBand1.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.GridHak.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridHak.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.GridHak.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.GridHak.DisplayLayout.GroupByBox.Appearance = Appearance16
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridHak.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance17
        Me.GridHak.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance18.BackColor2 = System.Drawing.SystemColors.Control
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridHak.DisplayLayout.GroupByBox.PromptAppearance = Appearance18
        Me.GridHak.DisplayLayout.MaxColScrollRegions = 1
        Me.GridHak.DisplayLayout.MaxRowScrollRegions = 1
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.Indigo
        Me.GridHak.DisplayLayout.Override.ActiveCellAppearance = Appearance19
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(182, Byte), Integer))
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.ForeColor = System.Drawing.Color.Indigo
        Me.GridHak.DisplayLayout.Override.ActiveRowAppearance = Appearance20
        Me.GridHak.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.GridHak.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Me.GridHak.DisplayLayout.Override.CardAreaAppearance = Appearance21
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Appearance22.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridHak.DisplayLayout.Override.CellAppearance = Appearance22
        Me.GridHak.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GridHak.DisplayLayout.Override.CellPadding = 2
        Appearance23.FontData.BoldAsString = "True"
        Me.GridHak.DisplayLayout.Override.EditCellAppearance = Appearance23
        Appearance24.BackColor = System.Drawing.SystemColors.Control
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.BorderColor = System.Drawing.SystemColors.Window
        Me.GridHak.DisplayLayout.Override.GroupByRowAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.Color.RoyalBlue
        Appearance25.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance25.TextHAlignAsString = "Center"
        Me.GridHak.DisplayLayout.Override.HeaderAppearance = Appearance25
        Me.GridHak.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridHak.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance26.BorderColor = System.Drawing.Color.Transparent
        Me.GridHak.DisplayLayout.Override.RowAppearance = Appearance26
        Me.GridHak.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridHak.DisplayLayout.Override.TemplateAddRowAppearance = Appearance27
        Me.GridHak.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridHak.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridHak.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridHak.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridHak.Location = New System.Drawing.Point(0, 0)
        Me.GridHak.Margin = New System.Windows.Forms.Padding(4)
        Me.GridHak.Name = "GridHak"
        Me.GridHak.Size = New System.Drawing.Size(759, 411)
        Me.GridHak.TabIndex = 0
        '
        'DSGroup
        '
        Me.DSGroup.DataSetName = "DSGroup"
        Me.DSGroup.Tables.AddRange(New System.Data.DataTable() {Me.DTGroup, Me.DtModul, Me.DtBranch, Me.DtUser})
        '
        'DTGroup
        '
        Me.DTGroup.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn6, Me.DataColumn7})
        Me.DTGroup.TableName = "Group"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Group"
        Me.DataColumn1.ColumnName = "Group"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Group"
        Me.DataColumn2.ColumnName = "Nama"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Branch"
        Me.DataColumn3.ColumnName = "Aktive"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Aktive"
        Me.DataColumn6.ColumnName = "ListNo"
        Me.DataColumn6.DataType = GetType(Short)
        Me.DataColumn6.DefaultValue = CType(0, Short)
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Active"
        Me.DataColumn7.DataType = GetType(Long)
        Me.DataColumn7.DefaultValue = CType(0, Long)
        '
        'DtModul
        '
        Me.DtModul.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn5, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn17, Me.DataColumn20, Me.DataColumn21, New System.Data.DataColumn("nmaster"), New System.Data.DataColumn("ndetil"), New System.Data.DataColumn("aactive"), New System.Data.DataColumn("aview"), New System.Data.DataColumn("aadd"), New System.Data.DataColumn("aupd"), New System.Data.DataColumn("adel"), New System.Data.DataColumn("cuser_input"), New System.Data.DataColumn("dinput"), New System.Data.DataColumn("nfield"), New System.Data.DataColumn("acheck"), New System.Data.DataColumn("key_id", GetType(String), "nmaster")})
        Me.DtModul.TableName = "Modul"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Modul"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "No List"
        Me.DataColumn5.ColumnName = "ListNo"
        Me.DataColumn5.DataType = GetType(Short)
        Me.DataColumn5.DefaultValue = CType(0, Short)
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Nama Modul"
        Me.DataColumn8.ColumnName = "Nama_Modul"
        Me.DataColumn8.DataType = GetType(Short)
        Me.DataColumn8.DefaultValue = CType(0, Short)
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Delete"
        Me.DataColumn9.ColumnName = "ListDetail"
        Me.DataColumn9.DataType = GetType(Short)
        Me.DataColumn9.DefaultValue = CType(0, Short)
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Print"
        Me.DataColumn10.ColumnName = "ListRelation"
        Me.DataColumn10.DataType = GetType(Short)
        Me.DataColumn10.DefaultValue = CType(0, Short)
        '
        'DataColumn11
        '
        Me.DataColumn11.Caption = "Aktive"
        Me.DataColumn11.ColumnName = "ListExport"
        Me.DataColumn11.DataType = GetType(Short)
        Me.DataColumn11.DefaultValue = CType(0, Short)
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "View_List"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "Add"
        Me.DataColumn20.DataType = GetType(Short)
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "Active"
        Me.DataColumn21.DataType = GetType(Short)
        '
        'DtBranch
        '
        Me.DtBranch.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn18, Me.DataColumn22, Me.DataColumn23, New System.Data.DataColumn("nmaster"), New System.Data.DataColumn("ndetil"), New System.Data.DataColumn("aactive"), New System.Data.DataColumn("aview"), New System.Data.DataColumn("aadd"), New System.Data.DataColumn("aupd"), New System.Data.DataColumn("acheck"), New System.Data.DataColumn("key_id", GetType(String), "ndetil"), New System.Data.DataColumn("bra_code", GetType(String), "ndetil"), New System.Data.DataColumn("gp_check", GetType(Short)) With {.DefaultValue = CType(0, Short)}})
        Me.DtBranch.TableName = "Branch"
        '
        'DataColumn12
        '
        Me.DataColumn12.Caption = "Branch"
        Me.DataColumn12.ColumnName = "Cabang"
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "No List"
        Me.DataColumn13.ColumnName = "ListNo"
        Me.DataColumn13.DataType = GetType(Short)
        Me.DataColumn13.DefaultValue = CType(0, Short)
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "Detil"
        Me.DataColumn14.DataType = GetType(Short)
        Me.DataColumn14.DefaultValue = CType(0, Short)
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "Listvalue"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "Add"
        Me.DataColumn22.DataType = GetType(Short)
        Me.DataColumn22.DefaultValue = CType(0, Short)
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "Active"
        Me.DataColumn23.DataType = GetType(Short)
        Me.DataColumn23.DefaultValue = CType(0, Short)
        '
        'DtUser
        '
        Me.DtUser.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn15, Me.DataColumn16, Me.DataColumn19, Me.DataColumn24, Me.DataColumn25, New System.Data.DataColumn("nmaster"), New System.Data.DataColumn("ndetil"), New System.Data.DataColumn("acheck"), New System.Data.DataColumn("aview")})
        Me.DtUser.TableName = "User"
        '
        'DataColumn15
        '
        Me.DataColumn15.Caption = "No List"
        Me.DataColumn15.ColumnName = "ListNo"
        Me.DataColumn15.DataType = GetType(Short)
        Me.DataColumn15.DefaultValue = CType(0, Short)
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "User"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "Nama"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "Add"
        Me.DataColumn24.DataType = GetType(Short)
        Me.DataColumn24.DefaultValue = CType(0, Short)
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "Active"
        Me.DataColumn25.DataType = GetType(Short)
        Me.DataColumn25.DefaultValue = CType(0, Short)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(759, 411)
        '
        'UltraGroupBox2
        '
        Appearance28.BackColor = System.Drawing.Color.RosyBrown
        Appearance28.BackColor2 = System.Drawing.Color.MistyRose
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox2.Appearance = Appearance28
        Me.UltraGroupBox2.Controls.Add(Me.GridBra)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance29.FontData.SizeInPoints = 10.0!
        Me.UltraGroupBox2.HeaderAppearance = Appearance29
        Me.UltraGroupBox2.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(759, 411)
        Me.UltraGroupBox2.TabIndex = 1
        '
        'GridBra
        '
        Me.GridBra.DataMember = "Branch"
        Me.GridBra.DataSource = Me.DSGroup
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance30.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridBra.DisplayLayout.Appearance = Appearance30
        UltraGridBand2.ColHeaderLines = 2
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance31.TextHAlignAsString = "Center"
        UltraGridColumn10.Header.Appearance = Appearance31
        UltraGridColumn10.Header.VisiblePosition = 0
        UltraGridColumn10.Width = 171
        Appearance32.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn11.CellAppearance = Appearance32
        UltraGridColumn11.Header.VisiblePosition = 1
        UltraGridColumn11.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn11.Width = 35
        Appearance33.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn12.CellAppearance = Appearance33
        Appearance34.TextHAlignAsString = "Center"
        UltraGridColumn12.Header.Appearance = Appearance34
        UltraGridColumn12.Header.VisiblePosition = 2
        UltraGridColumn12.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn13.Header.VisiblePosition = 3
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 4
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 5
        UltraGridColumn15.Hidden = True
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15})
        UltraGridBand2.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.GridBra.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GridBra.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.GridBra.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance35.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.GridBra.DisplayLayout.GroupByBox.Appearance = Appearance35
        Appearance36.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridBra.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance36
        Me.GridBra.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance37.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance37.BackColor2 = System.Drawing.SystemColors.Control
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance37.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridBra.DisplayLayout.GroupByBox.PromptAppearance = Appearance37
        Me.GridBra.DisplayLayout.MaxColScrollRegions = 1
        Me.GridBra.DisplayLayout.MaxRowScrollRegions = 1
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.ForeColor = System.Drawing.Color.Indigo
        Me.GridBra.DisplayLayout.Override.ActiveCellAppearance = Appearance38
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(182, Byte), Integer))
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.ForeColor = System.Drawing.Color.Indigo
        Me.GridBra.DisplayLayout.Override.ActiveRowAppearance = Appearance39
        Me.GridBra.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.GridBra.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance40.BackColor = System.Drawing.SystemColors.Window
        Me.GridBra.DisplayLayout.Override.CardAreaAppearance = Appearance40
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.BorderColor = System.Drawing.Color.Silver
        Appearance41.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridBra.DisplayLayout.Override.CellAppearance = Appearance41
        Me.GridBra.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GridBra.DisplayLayout.Override.CellPadding = 2
        Appearance42.FontData.BoldAsString = "True"
        Me.GridBra.DisplayLayout.Override.EditCellAppearance = Appearance42
        Appearance43.BackColor = System.Drawing.SystemColors.Control
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.GridBra.DisplayLayout.Override.GroupByRowAppearance = Appearance43
        Appearance44.BackColor = System.Drawing.Color.RoyalBlue
        Appearance44.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance44.TextHAlignAsString = "Center"
        Me.GridBra.DisplayLayout.Override.HeaderAppearance = Appearance44
        Me.GridBra.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridBra.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance45.BorderColor = System.Drawing.Color.Transparent
        Me.GridBra.DisplayLayout.Override.RowAppearance = Appearance45
        Me.GridBra.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance46.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridBra.DisplayLayout.Override.TemplateAddRowAppearance = Appearance46
        Me.GridBra.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridBra.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridBra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridBra.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridBra.Location = New System.Drawing.Point(0, 0)
        Me.GridBra.Margin = New System.Windows.Forms.Padding(4)
        Me.GridBra.Name = "GridBra"
        Me.GridBra.Size = New System.Drawing.Size(759, 411)
        Me.GridBra.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(759, 411)
        '
        'UltraGroupBox3
        '
        Appearance47.BackColor = System.Drawing.Color.RosyBrown
        Appearance47.BackColor2 = System.Drawing.Color.MistyRose
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox3.Appearance = Appearance47
        Me.UltraGroupBox3.Controls.Add(Me.GridUser)
        Me.UltraGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance48.FontData.SizeInPoints = 10.0!
        Me.UltraGroupBox3.HeaderAppearance = Appearance48
        Me.UltraGroupBox3.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.UltraGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(759, 411)
        Me.UltraGroupBox3.TabIndex = 1
        '
        'GridUser
        '
        Me.GridUser.DataMember = "User"
        Me.GridUser.DataSource = Me.DSGroup
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance49.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridUser.DisplayLayout.Appearance = Appearance49
        UltraGridBand3.ColHeaderLines = 2
        Appearance50.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn16.CellAppearance = Appearance50
        Appearance51.TextHAlignAsString = "Center"
        UltraGridColumn16.Header.Appearance = Appearance51
        UltraGridColumn16.Header.VisiblePosition = 0
        UltraGridColumn16.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance52.TextHAlignAsString = "Center"
        UltraGridColumn17.Header.Appearance = Appearance52
        UltraGridColumn17.Header.VisiblePosition = 1
        UltraGridColumn17.Width = 288
        Appearance53.TextHAlignAsString = "Center"
        UltraGridColumn18.Header.Appearance = Appearance53
        UltraGridColumn18.Header.VisiblePosition = 2
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 3
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.Header.VisiblePosition = 4
        UltraGridColumn20.Hidden = True
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20})
        UltraGridBand3.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.GridUser.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GridUser.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.GridUser.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance54.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance54.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance54.BorderColor = System.Drawing.SystemColors.Window
        Me.GridUser.DisplayLayout.GroupByBox.Appearance = Appearance54
        Appearance55.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridUser.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance55
        Me.GridUser.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance56.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance56.BackColor2 = System.Drawing.SystemColors.Control
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance56.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridUser.DisplayLayout.GroupByBox.PromptAppearance = Appearance56
        Me.GridUser.DisplayLayout.MaxColScrollRegions = 1
        Me.GridUser.DisplayLayout.MaxRowScrollRegions = 1
        Appearance57.FontData.BoldAsString = "True"
        Appearance57.ForeColor = System.Drawing.Color.Indigo
        Me.GridUser.DisplayLayout.Override.ActiveCellAppearance = Appearance57
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance58.BorderColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(182, Byte), Integer))
        Appearance58.FontData.BoldAsString = "True"
        Appearance58.ForeColor = System.Drawing.Color.Indigo
        Me.GridUser.DisplayLayout.Override.ActiveRowAppearance = Appearance58
        Me.GridUser.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.GridUser.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance59.BackColor = System.Drawing.SystemColors.Window
        Me.GridUser.DisplayLayout.Override.CardAreaAppearance = Appearance59
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance60.BorderColor = System.Drawing.Color.Silver
        Appearance60.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridUser.DisplayLayout.Override.CellAppearance = Appearance60
        Me.GridUser.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GridUser.DisplayLayout.Override.CellPadding = 2
        Appearance61.FontData.BoldAsString = "True"
        Me.GridUser.DisplayLayout.Override.EditCellAppearance = Appearance61
        Appearance62.BackColor = System.Drawing.SystemColors.Control
        Appearance62.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance62.BorderColor = System.Drawing.SystemColors.Window
        Me.GridUser.DisplayLayout.Override.GroupByRowAppearance = Appearance62
        Appearance63.BackColor = System.Drawing.Color.RoyalBlue
        Appearance63.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance63.FontData.BoldAsString = "True"
        Appearance63.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance63.TextHAlignAsString = "Center"
        Me.GridUser.DisplayLayout.Override.HeaderAppearance = Appearance63
        Me.GridUser.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridUser.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance64.BorderColor = System.Drawing.Color.Transparent
        Me.GridUser.DisplayLayout.Override.RowAppearance = Appearance64
        Me.GridUser.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance65.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridUser.DisplayLayout.Override.TemplateAddRowAppearance = Appearance65
        Me.GridUser.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridUser.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUser.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridUser.Location = New System.Drawing.Point(0, 0)
        Me.GridUser.Margin = New System.Windows.Forms.Padding(4)
        Me.GridUser.Name = "GridUser"
        Me.GridUser.Size = New System.Drawing.Size(759, 411)
        Me.GridUser.TabIndex = 0
        '
        '_FrmToko_Toolbars_Dock_Area_Top
        '
        Me._FrmToko_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmToko_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmToko_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmToko_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmToko_Toolbars_Dock_Area_Top.Name = "_FrmToko_Toolbars_Dock_Area_Top"
        Me._FrmToko_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(759, 34)
        Me._FrmToko_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        'TBarMgr
        '
        Appearance66.BackColor = System.Drawing.Color.Silver
        Appearance66.BackColor2 = System.Drawing.Color.White
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithMirror
        Me.TBarMgr.Appearance = Appearance66
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(40, 40)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "TBarMgr_Docking"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance67.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance67
        ButtonTool6.SharedPropsInternal.Caption = "New"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F4
        Appearance68.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance68
        ButtonTool7.SharedPropsInternal.Caption = "Save"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        Appearance69.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance69
        ButtonTool8.SharedPropsInternal.Caption = "Delete"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F6
        Appearance70.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance70
        ButtonTool9.SharedPropsInternal.Caption = "Print"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F7
        Appearance71.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance71
        ButtonTool10.SharedPropsInternal.Caption = "Exit"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarMgr.UseLargeImagesOnToolbar = False
        '
        '_FrmToko_Toolbars_Dock_Area_Bottom
        '
        Me._FrmToko_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmToko_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmToko_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 498)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Name = "_FrmToko_Toolbars_Dock_Area_Bottom"
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(759, 0)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmToko_Toolbars_Dock_Area_Left
        '
        Me._FrmToko_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmToko_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmToko_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 34)
        Me._FrmToko_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmToko_Toolbars_Dock_Area_Left.Name = "_FrmToko_Toolbars_Dock_Area_Left"
        Me._FrmToko_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 464)
        Me._FrmToko_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmToko_Toolbars_Dock_Area_Right
        '
        Me._FrmToko_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmToko_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmToko_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(759, 34)
        Me._FrmToko_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmToko_Toolbars_Dock_Area_Right.Name = "_FrmToko_Toolbars_Dock_Area_Right"
        Me._FrmToko_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 464)
        Me._FrmToko_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmGroup_Fill_Panel
        '
        '
        'FrmGroup_Fill_Panel.ClientArea
        '
        Me.FrmGroup_Fill_Panel.ClientArea.Controls.Add(Me.TabSCtl)
        Me.FrmGroup_Fill_Panel.ClientArea.Controls.Add(Me.GridGroup)
        Me.FrmGroup_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmGroup_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmGroup_Fill_Panel.Location = New System.Drawing.Point(0, 34)
        Me.FrmGroup_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrmGroup_Fill_Panel.Name = "FrmGroup_Fill_Panel"
        Me.FrmGroup_Fill_Panel.Size = New System.Drawing.Size(759, 464)
        Me.FrmGroup_Fill_Panel.TabIndex = 10
        '
        'TabSCtl
        '
        Appearance72.FontData.BoldAsString = "True"
        Appearance72.ForeColor = System.Drawing.Color.DarkViolet
        Me.TabSCtl.ActiveTabAppearance = Appearance72
        Me.TabSCtl.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance73.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TabSCtl.Appearance = Appearance73
        Me.TabSCtl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabSCtl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabSCtl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabSCtl.Controls.Add(Me.UltraTabPageControl4)
        Me.TabSCtl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabSCtl.Location = New System.Drawing.Point(12, 47)
        Me.TabSCtl.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSCtl.Name = "TabSCtl"
        Me.TabSCtl.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabSCtl.Size = New System.Drawing.Size(763, 417)
        Me.TabSCtl.TabIndex = 5
        UltraTab1.Key = "1"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Group"
        UltraTab2.Key = "2"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Modul"
        UltraTab3.Key = "3"
        UltraTab3.TabPage = Me.UltraTabPageControl4
        UltraTab3.Text = "Branch"
        UltraTab4.Key = "4"
        UltraTab4.TabPage = Me.UltraTabPageControl3
        UltraTab4.Text = "User"
        Me.TabSCtl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(2, 5)
        Me.UltraTabSharedControlsPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(759, 411)
        '
        'GridGroup
        '
        Me.GridGroup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GridGroup.DataSource = Me.DSGroup
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance74.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridGroup.DisplayLayout.Appearance = Appearance74
        UltraGridBand4.ColHeaderLines = 1
        Appearance75.TextHAlignAsString = "Center"
        UltraGridColumn21.Header.Appearance = Appearance75
        UltraGridColumn21.Header.VisiblePosition = 0
        UltraGridColumn21.Width = 78
        Appearance76.TextHAlignAsString = "Center"
        UltraGridColumn22.Header.Appearance = Appearance76
        UltraGridColumn22.Header.VisiblePosition = 1
        UltraGridColumn22.Width = 218
        Appearance77.TextHAlignAsString = "Center"
        UltraGridColumn23.Header.Appearance = Appearance77
        UltraGridColumn23.Header.VisiblePosition = 2
        UltraGridColumn23.Width = 84
        Appearance78.TextHAlignAsString = "Center"
        UltraGridColumn24.Header.Appearance = Appearance78
        UltraGridColumn24.Header.VisiblePosition = 3
        UltraGridColumn24.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn24.Width = 60
        UltraGridColumn25.Header.VisiblePosition = 4
        UltraGridColumn25.Hidden = True
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25})
        UltraGridBand4.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.GridGroup.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.GridGroup.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.GridGroup.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance79.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance79.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance79.BorderColor = System.Drawing.SystemColors.Window
        Me.GridGroup.DisplayLayout.GroupByBox.Appearance = Appearance79
        Appearance80.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridGroup.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance80
        Me.GridGroup.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance81.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance81.BackColor2 = System.Drawing.SystemColors.Control
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance81.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridGroup.DisplayLayout.GroupByBox.PromptAppearance = Appearance81
        Me.GridGroup.DisplayLayout.MaxColScrollRegions = 1
        Me.GridGroup.DisplayLayout.MaxRowScrollRegions = 1
        Appearance82.FontData.BoldAsString = "True"
        Appearance82.ForeColor = System.Drawing.Color.Indigo
        Me.GridGroup.DisplayLayout.Override.ActiveCellAppearance = Appearance82
        Appearance83.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance83.BorderColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(182, Byte), Integer))
        Appearance83.FontData.BoldAsString = "True"
        Appearance83.ForeColor = System.Drawing.Color.Indigo
        Me.GridGroup.DisplayLayout.Override.ActiveRowAppearance = Appearance83
        Me.GridGroup.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridGroup.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.GridGroup.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Rounded4
        Appearance84.BackColor = System.Drawing.SystemColors.Window
        Me.GridGroup.DisplayLayout.Override.CardAreaAppearance = Appearance84
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance85.BorderColor = System.Drawing.Color.Silver
        Appearance85.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridGroup.DisplayLayout.Override.CellAppearance = Appearance85
        Me.GridGroup.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GridGroup.DisplayLayout.Override.CellPadding = 2
        Appearance86.FontData.BoldAsString = "True"
        Me.GridGroup.DisplayLayout.Override.EditCellAppearance = Appearance86
        Appearance87.BackColor = System.Drawing.SystemColors.Control
        Appearance87.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance87.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance87.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance87.BorderColor = System.Drawing.SystemColors.Window
        Me.GridGroup.DisplayLayout.Override.GroupByRowAppearance = Appearance87
        Appearance88.BackColor = System.Drawing.Color.RoyalBlue
        Appearance88.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance88.FontData.BoldAsString = "True"
        Appearance88.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance88.TextHAlignAsString = "Center"
        Me.GridGroup.DisplayLayout.Override.HeaderAppearance = Appearance88
        Me.GridGroup.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridGroup.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance89.BorderColor = System.Drawing.Color.Gray
        Me.GridGroup.DisplayLayout.Override.RowAppearance = Appearance89
        Me.GridGroup.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance90.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridGroup.DisplayLayout.Override.TemplateAddRowAppearance = Appearance90
        Me.GridGroup.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridGroup.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridGroup.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridGroup.Location = New System.Drawing.Point(73, 86)
        Me.GridGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.GridGroup.Name = "GridGroup"
        Me.GridGroup.Size = New System.Drawing.Size(782, 212)
        Me.GridGroup.TabIndex = 8
        '
        'FrmGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 498)
        Me.Controls.Add(Me.FrmGroup_Fill_Panel)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmGroup"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Group"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.GridHak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtModul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtBranch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.GridBra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.GridUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmGroup_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.FrmGroup_Fill_Panel.ResumeLayout(False)
        CType(Me.TabSCtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSCtl.ResumeLayout(False)
        CType(Me.GridGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
