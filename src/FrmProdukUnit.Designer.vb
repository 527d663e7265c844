<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProdukUnit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Baru")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Simpan")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hapus")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cetak")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Keluar")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Baru")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Simpan")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hapus")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cetak")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Keluar")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Produk", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUrut")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoProduk")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Spec")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSeri")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unit")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("produk_unit")
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("produk_unit", 0)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unit")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Faktor")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoProduk")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUrut")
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
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmProduk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmProduk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmProduk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmProduk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DSProduk = New System.Data.DataSet()
        Me.DTProduk = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DtUnit = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.FrmProdukUnit_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TBoxFaktor = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.BtnPNew = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBoxUnit = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GridProduk = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TBoxCari = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmProdukUnit_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.TBoxFaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(35, 35)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 0
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool4, ButtonTool7, ButtonTool10, ButtonTool13})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = My.Resources.gbrnew
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool2.SharedPropsInternal.Caption = "Baru"
        ButtonTool2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool2.SharedPropsInternal.ToolTipText = "Data Baru"
        Appearance3.Image = My.Resources.gbrsave
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool5.SharedPropsInternal.Caption = "Simpan"
        ButtonTool5.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool5.SharedPropsInternal.ToolTipText = "Simpan Data"
        Appearance4.Image = My.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedPropsInternal.Caption = "Hapus"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool8.SharedPropsInternal.ToolTipText = "Hapus Data"
        Appearance5.Image = My.Resources.gbrPrint
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool11.SharedPropsInternal.Caption = "Cetak"
        ButtonTool11.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool11.SharedPropsInternal.ToolTipText = "Cetak Data"
        Appearance6.Image = My.Resources.gbrexit
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool14.SharedPropsInternal.Caption = "Keluar"
        ButtonTool14.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        ButtonTool14.SharedPropsInternal.ToolTipText = "Tutup Form"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool5, ButtonTool8, ButtonTool11, ButtonTool14})
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmProduk_Toolbars_Dock_Area_Top
        '
        Me._FrmProduk_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmProduk_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmProduk_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmProduk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmProduk_Toolbars_Dock_Area_Top.Name = "_FrmProduk_Toolbars_Dock_Area_Top"
        Me._FrmProduk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(398, 42)
        Me._FrmProduk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmProduk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 449)
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Name = "_FrmProduk_Toolbars_Dock_Area_Bottom"
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(398, 0)
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmProduk_Toolbars_Dock_Area_Left
        '
        Me._FrmProduk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmProduk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmProduk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 42)
        Me._FrmProduk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmProduk_Toolbars_Dock_Area_Left.Name = "_FrmProduk_Toolbars_Dock_Area_Left"
        Me._FrmProduk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 407)
        Me._FrmProduk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmProduk_Toolbars_Dock_Area_Right
        '
        Me._FrmProduk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me._FrmProduk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmProduk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(398, 42)
        Me._FrmProduk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._FrmProduk_Toolbars_Dock_Area_Right.Name = "_FrmProduk_Toolbars_Dock_Area_Right"
        Me._FrmProduk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 407)
        Me._FrmProduk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'DSProduk
        '
        Me.DSProduk.DataSetName = "DSProduk"
        Me.DSProduk.Relations.AddRange(New System.Data.DataRelation() {New System.Data.DataRelation("produk_unit", "Produk", "Unit", New String() {"NoProduk"}, New String() {"NoProduk"}, False)})
        Me.DSProduk.Tables.AddRange(New System.Data.DataTable() {Me.DTProduk, Me.DtUnit})
        '
        'DTProduk
        '
        Me.DTProduk.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn6, Me.DataColumn7})
        Me.DTProduk.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"NoProduk"}, False)})
        Me.DTProduk.TableName = "Produk"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "No"
        Me.DataColumn1.ColumnName = "NoUrut"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "No Produk"
        Me.DataColumn2.ColumnName = "NoProduk"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Nama Produk"
        Me.DataColumn3.ColumnName = "Nama"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Spesifikasi"
        Me.DataColumn4.ColumnName = "Spec"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "No Seri"
        Me.DataColumn6.ColumnName = "NoSeri"
        Me.DataColumn6.DefaultValue = ""
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Unit Dasar"
        Me.DataColumn7.ColumnName = "Unit"
        '
        'DtUnit
        '
        Me.DtUnit.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn8, Me.DataColumn9, Me.DataColumn11})
        Me.DtUnit.Constraints.AddRange(New System.Data.Constraint() {New System.Data.ForeignKeyConstraint("produk_unit", "Produk", New String() {"NoProduk"}, New String() {"NoProduk"}, System.Data.AcceptRejectRule.None, System.Data.Rule.Cascade, System.Data.Rule.Cascade)})
        Me.DtUnit.TableName = "Unit"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Unit"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Faktor"
        Me.DataColumn8.DataType = GetType(Decimal)
        Me.DataColumn8.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "NoProduk"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "NoUrut"
        Me.DataColumn11.DataType = GetType(Integer)
        Me.DataColumn11.DefaultValue = CType(0, Integer)
        '
        'FrmProdukUnit_Fill_Panel
        '
        Me.FrmProdukUnit_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
        Me.FrmProdukUnit_Fill_Panel.Controls.Add(Me.GridProduk)
        Me.FrmProdukUnit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmProdukUnit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmProdukUnit_Fill_Panel.Location = New System.Drawing.Point(0, 42)
        Me.FrmProdukUnit_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.FrmProdukUnit_Fill_Panel.Name = "FrmProdukUnit_Fill_Panel"
        Me.FrmProdukUnit_Fill_Panel.Size = New System.Drawing.Size(398, 407)
        Me.FrmProdukUnit_Fill_Panel.TabIndex = 74
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance7.BackColor = System.Drawing.Color.AliceBlue
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance7
        Me.UltraGroupBox1.Controls.Add(Me.TBoxFaktor)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPNew)
        Me.UltraGroupBox1.Controls.Add(Me.Label10)
        Me.UltraGroupBox1.Controls.Add(Me.TBoxUnit)
        Me.UltraGroupBox1.Controls.Add(Me.Label5)
        Appearance8.FontData.SizeInPoints = 11.0!
        Me.UltraGroupBox1.HeaderAppearance = Appearance8
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(384, 180)
        Me.UltraGroupBox1.TabIndex = 0
        '
        'TBoxFaktor
        '
        Appearance9.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxFaktor.Appearance = Appearance9
        Me.TBoxFaktor.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxFaktor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxFaktor.Location = New System.Drawing.Point(132, 46)
        Me.TBoxFaktor.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxFaktor.MaskInput = "nnn,nnn,nnn.nn"
        Me.TBoxFaktor.Name = "TBoxFaktor"
        Me.TBoxFaktor.Size = New System.Drawing.Size(100, 22)
        Me.TBoxFaktor.TabIndex = 105
        '
        'BtnPNew
        '
        Me.BtnPNew.Enabled = False
        Me.BtnPNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnPNew.Location = New System.Drawing.Point(5, 95)
        Me.BtnPNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPNew.Name = "BtnPNew"
        Me.BtnPNew.Size = New System.Drawing.Size(229, 22)
        Me.BtnPNew.TabIndex = 7
        Me.BtnPNew.Text = "Unit Baru"
        Me.BtnPNew.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(8, 50)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 16)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "Faktor"
        '
        'TBoxUnit
        '
        Me.TBoxUnit.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxUnit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxUnit.Location = New System.Drawing.Point(132, 20)
        Me.TBoxUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxUnit.MaxLength = 30
        Me.TBoxUnit.Name = "TBoxUnit"
        Me.TBoxUnit.Size = New System.Drawing.Size(100, 22)
        Me.TBoxUnit.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Unit"
        '
        'GridProduk
        '
        Me.GridProduk.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GridProduk.DataMember = "Produk"
        Me.GridProduk.DataSource = Me.DSProduk
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridProduk.DisplayLayout.Appearance = Appearance10
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance11.TextHAlignAsString = "Center"
        UltraGridColumn1.Header.Appearance = Appearance11
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 44
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        UltraGridColumn2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Appearance12.TextHAlignAsString = "Center"
        UltraGridColumn2.Header.Appearance = Appearance12
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MaskInput = ""
        UltraGridColumn2.Width = 131
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Appearance13.TextHAlignAsString = "Center"
        UltraGridColumn3.Header.Appearance = Appearance13
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 115
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance14.TextHAlignAsString = "Center"
        UltraGridColumn4.Header.Appearance = Appearance14
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 100
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.TextHAlignAsString = "Center"
        UltraGridColumn5.Header.Appearance = Appearance15
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7})
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Appearance16.TextHAlignAsString = "Center"
        UltraGridColumn8.Header.Appearance = Appearance16
        UltraGridColumn8.Header.VisiblePosition = 0
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance17.TextHAlignAsString = "Center"
        UltraGridColumn9.Header.Appearance = Appearance17
        UltraGridColumn9.Header.VisiblePosition = 1
        UltraGridColumn9.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn9.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        UltraGridColumn9.MaskInput = "nnn,nnn.nn"
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.Header.VisiblePosition = 2
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 3
        UltraGridColumn11.Hidden = True
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11})
        Me.GridProduk.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridProduk.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GridProduk.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridProduk.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance18.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.GroupByBox.Appearance = Appearance18
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridProduk.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance19
        Me.GridProduk.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridProduk.DisplayLayout.GroupByBox.PromptAppearance = Appearance20
        Me.GridProduk.DisplayLayout.MaxColScrollRegions = 1
        Me.GridProduk.DisplayLayout.MaxRowScrollRegions = 1
        Appearance21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridProduk.DisplayLayout.Override.ActiveCellAppearance = Appearance21
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(198, Byte), Integer))
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridProduk.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.GridProduk.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridProduk.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridProduk.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.Override.CardAreaAppearance = Appearance23
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Appearance24.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridProduk.DisplayLayout.Override.CellAppearance = Appearance24
        Me.GridProduk.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridProduk.DisplayLayout.Override.CellPadding = 0
        Appearance25.FontData.BoldAsString = "True"
        Me.GridProduk.DisplayLayout.Override.EditCellAppearance = Appearance25
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.Override.GroupByRowAppearance = Appearance26
        Appearance27.BackColor = System.Drawing.Color.RoyalBlue
        Appearance27.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance27.TextHAlignAsString = "Center"
        Me.GridProduk.DisplayLayout.Override.HeaderAppearance = Appearance27
        Me.GridProduk.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridProduk.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Me.GridProduk.DisplayLayout.Override.RowAppearance = Appearance28
        Me.GridProduk.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridProduk.DisplayLayout.Override.TemplateAddRowAppearance = Appearance29
        Me.GridProduk.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridProduk.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridProduk.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridProduk.Location = New System.Drawing.Point(5, 192)
        Me.GridProduk.Margin = New System.Windows.Forms.Padding(4)
        Me.GridProduk.Name = "GridProduk"
        Me.GridProduk.Size = New System.Drawing.Size(384, 209)
        Me.GridProduk.TabIndex = 69
        '
        'TBoxCari
        '
        Me.TBoxCari.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxCari.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxCari.Location = New System.Drawing.Point(144, 503)
        Me.TBoxCari.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxCari.Name = "TBoxCari"
        Me.TBoxCari.Size = New System.Drawing.Size(114, 22)
        Me.TBoxCari.TabIndex = 105
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label28.Location = New System.Drawing.Point(9, 507)
        Me.Label28.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(122, 16)
        Me.Label28.TabIndex = 113
        Me.Label28.Text = "Cari Nama Produk"
        '
        'FrmProdukUnit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(398, 449)
        Me.Controls.Add(Me.TBoxCari)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.FrmProdukUnit_Fill_Panel)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmProdukUnit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "FrmProdukUnit"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmProdukUnit_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.TBoxFaktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridProduk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmProdukUnit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmProduk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmProduk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmProduk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmProduk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DSProduk As System.Data.DataSet
    Friend WithEvents DTProduk As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents GridProduk As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TBoxCari As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents DtUnit As System.Data.DataTable
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TBoxUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnPNew As System.Windows.Forms.Button
    Friend WithEvents TBoxFaktor As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
End Class
