Partial Class FrmProdukPrice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Table", -1)
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("iID")
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("iPrice")
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn122 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("dFrom")
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn123 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Table")
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn124 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DTo")
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn125 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Disc1")
        Dim UltraGridColumn126 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Disc2")
        Dim UltraGridColumn127 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Disc3")
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance144 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance145 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance146 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance147 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance148 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance149 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance150 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance151 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance152 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance154 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DtProduk", -1)
        Dim UltraGridColumn129 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("iID")
        Dim Appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn130 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn131 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode")
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn132 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SKUCode")
        Dim UltraGridColumn133 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("sMerk")
        Dim UltraGridColumn134 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("iUID")
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ToolbarMenu")
        Dim ButtonToolNew12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnNew")
        Dim ButtonToolSave7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnSave")
        Dim ButtonToolDel5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnDelete")
        Dim ButtonToolPrint7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnPrint")
        Dim ButtonToolExit7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnExit")
        Dim ButtonTool145 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnNew")
        Dim Appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool146 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnSave")
        Dim Appearance174 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool147 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnDelete")
        Dim Appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool148 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnPrint")
        Dim Appearance176 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool149 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnExit")
        Dim Appearance177 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.GrdHarga = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DSProduk = New System.Data.DataSet
        Me.DTProduk = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DtHarga = New System.Data.DataTable
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.FrmProduk_Fill_Panel = New System.Windows.Forms.Panel
        Me.TabCtrl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.GridProduk = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._FrmProduk_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmProduk_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmProduk_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmProduk_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TBoxCari = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.GrdHarga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtHarga, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmProduk_Fill_Panel.SuspendLayout()
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCtrl.SuspendLayout()
        CType(Me.GridProduk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Gbox1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(4, 4)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(18)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1819, 726)
        '
        'Gbox1
        '
        Appearance135.BackColor = System.Drawing.Color.AliceBlue
        Appearance135.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.Gbox1.Appearance = Appearance135
        Me.Gbox1.Controls.Add(Me.GrdHarga)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance136.FontData.SizeInPoints = 10.0!
        Me.Gbox1.HeaderAppearance = Appearance136
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.RoundedSolid
        Me.Gbox1.Location = New System.Drawing.Point(4, 4)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(18)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(1811, 718)
        Me.Gbox1.TabIndex = 3
        '
        'GrdHarga
        '
        Me.GrdHarga.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GrdHarga.DataMember = "Table"
        Me.GrdHarga.DataSource = Me.DSProduk
        Appearance137.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance137.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GrdHarga.DisplayLayout.Appearance = Appearance137
        UltraGridBand5.ColHeaderLines = 2
        UltraGridColumn120.Header.VisiblePosition = 0
        UltraGridColumn120.Width = 128
        Appearance138.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn121.CellAppearance = Appearance138
        UltraGridColumn121.Header.VisiblePosition = 1
        Appearance139.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn122.CellAppearance = Appearance139
        UltraGridColumn122.Header.VisiblePosition = 2
        Appearance140.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn123.CellAppearance = Appearance140
        UltraGridColumn123.Header.VisiblePosition = 4
        UltraGridColumn123.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsAndPromptCharacters
        UltraGridColumn123.MaskInput = "{double:9.0}"
        UltraGridColumn123.Width = 126
        Appearance141.BackColor = System.Drawing.Color.Honeydew
        UltraGridColumn124.CellAppearance = Appearance141
        UltraGridColumn124.Header.VisiblePosition = 5
        UltraGridColumn125.Header.VisiblePosition = 6
        UltraGridColumn125.Hidden = True
        UltraGridColumn126.Header.VisiblePosition = 7
        UltraGridColumn126.Hidden = True
        UltraGridColumn127.Header.VisiblePosition = 8
        UltraGridColumn127.Hidden = True
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn120, UltraGridColumn121, UltraGridColumn122, UltraGridColumn123, UltraGridColumn124, UltraGridColumn125, UltraGridColumn126, UltraGridColumn127})
        Me.GrdHarga.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.GrdHarga.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdHarga.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance142.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance142.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance142.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance142.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdHarga.DisplayLayout.GroupByBox.Appearance = Appearance142
        Appearance143.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdHarga.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance143
        Me.GrdHarga.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance144.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance144.BackColor2 = System.Drawing.SystemColors.Control
        Appearance144.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance144.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GrdHarga.DisplayLayout.GroupByBox.PromptAppearance = Appearance144
        Me.GrdHarga.DisplayLayout.MaxColScrollRegions = 1
        Me.GrdHarga.DisplayLayout.MaxRowScrollRegions = 1
        Appearance145.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrdHarga.DisplayLayout.Override.ActiveCellAppearance = Appearance145
        Appearance146.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance146.FontData.BoldAsString = "False"
        Appearance146.ForeColor = System.Drawing.Color.BlueViolet
        Me.GrdHarga.DisplayLayout.Override.ActiveRowAppearance = Appearance146
        Me.GrdHarga.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GrdHarga.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance147.BackColor = System.Drawing.SystemColors.Window
        Me.GrdHarga.DisplayLayout.Override.CardAreaAppearance = Appearance147
        Appearance148.BorderColor = System.Drawing.Color.Red
        Appearance148.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GrdHarga.DisplayLayout.Override.CellAppearance = Appearance148
        Me.GrdHarga.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GrdHarga.DisplayLayout.Override.CellPadding = 5
        Appearance149.FontData.BoldAsString = "False"
        Me.GrdHarga.DisplayLayout.Override.EditCellAppearance = Appearance149
        Appearance150.BackColor = System.Drawing.SystemColors.Control
        Appearance150.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance150.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance150.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance150.BorderColor = System.Drawing.SystemColors.Window
        Me.GrdHarga.DisplayLayout.Override.GroupByRowAppearance = Appearance150
        Appearance151.BackColor = System.Drawing.Color.RoyalBlue
        Appearance151.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance151.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance151.FontData.BoldAsString = "False"
        Appearance151.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance151.TextHAlignAsString = "Left"
        Me.GrdHarga.DisplayLayout.Override.HeaderAppearance = Appearance151
        Me.GrdHarga.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GrdHarga.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance152.BorderColor = System.Drawing.Color.Transparent
        Me.GrdHarga.DisplayLayout.Override.RowAppearance = Appearance152
        Me.GrdHarga.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance153.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GrdHarga.DisplayLayout.Override.TemplateAddRowAppearance = Appearance153
        Me.GrdHarga.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GrdHarga.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GrdHarga.Font = New System.Drawing.Font("Lucida Sans Unicode", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdHarga.Location = New System.Drawing.Point(36, 58)
        Me.GrdHarga.Margin = New System.Windows.Forms.Padding(36)
        Me.GrdHarga.Name = "GrdHarga"
        Me.GrdHarga.Size = New System.Drawing.Size(1739, 652)
        Me.GrdHarga.TabIndex = 3
        Me.GrdHarga.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'DSProduk
        '
        Me.DSProduk.DataSetName = "DSProduct"
        Me.DSProduk.Tables.AddRange(New System.Data.DataTable() {Me.DTProduk, Me.DtHarga})
        '
        'DTProduk
        '
        Me.DTProduk.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn8, Me.DataColumn14})
        Me.DTProduk.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"Nama", "sMerk"}, False)})
        Me.DTProduk.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn2, Me.DataColumn8}
        Me.DTProduk.TableName = "DtProduk"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "iID"
        Me.DataColumn1.ColumnName = "iID"
        '
        'DataColumn2
        '
        Me.DataColumn2.AllowDBNull = False
        Me.DataColumn2.Caption = "Nama Produk"
        Me.DataColumn2.ColumnName = "Nama"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Code Produk"
        Me.DataColumn3.ColumnName = "Kode"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "SKUCode"
        Me.DataColumn4.ColumnName = "SKUCode"
        '
        'DataColumn8
        '
        Me.DataColumn8.AllowDBNull = False
        Me.DataColumn8.Caption = "Merk Produk"
        Me.DataColumn8.ColumnName = "sMerk"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "iUID"
        '
        'DtHarga
        '
        Me.DtHarga.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn9, Me.DataColumn10, Me.DataColumn12, Me.DataColumn13, Me.DataColumn15, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7})
        Me.DtHarga.TableName = "Table"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "iID"
        '
        'DataColumn10
        '
        Me.DataColumn10.Caption = "Harga"
        Me.DataColumn10.ColumnName = "iPrice"
        Me.DataColumn10.DataType = GetType(Decimal)
        Me.DataColumn10.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn12
        '
        Me.DataColumn12.Caption = "Date From"
        Me.DataColumn12.ColumnName = "dFrom"
        Me.DataColumn12.DataType = GetType(Decimal)
        Me.DataColumn12.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "Table"
        Me.DataColumn13.DataType = GetType(Decimal)
        Me.DataColumn13.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn15
        '
        Me.DataColumn15.Caption = "Date To"
        Me.DataColumn15.ColumnName = "DTo"
        Me.DataColumn15.DataType = GetType(Decimal)
        Me.DataColumn15.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Disc1"
        Me.DataColumn5.DataType = GetType(Integer)
        Me.DataColumn5.DefaultValue = 0
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Disc2"
        Me.DataColumn6.DataType = GetType(Short)
        Me.DataColumn6.DefaultValue = CType(0, Short)
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Disc3"
        Me.DataColumn7.DataType = GetType(Short)
        Me.DataColumn7.DefaultValue = CType(0, Short)
        '
        'FrmProduk_Fill_Panel
        '
        Me.FrmProduk_Fill_Panel.Controls.Add(Me.TabCtrl)
        Me.FrmProduk_Fill_Panel.Controls.Add(Me.GridProduk)
        Me.FrmProduk_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmProduk_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmProduk_Fill_Panel.Location = New System.Drawing.Point(43, 41)
        Me.FrmProduk_Fill_Panel.Margin = New System.Windows.Forms.Padding(43)
        Me.FrmProduk_Fill_Panel.Name = "FrmProduk_Fill_Panel"
        Me.FrmProduk_Fill_Panel.Size = New System.Drawing.Size(1827, 734)
        Me.FrmProduk_Fill_Panel.TabIndex = 0
        '
        'TabCtrl
        '
        Appearance154.FontData.BoldAsString = "False"
        Appearance154.ForeColor = System.Drawing.Color.SlateBlue
        Me.TabCtrl.ActiveTabAppearance = Appearance154
        Me.TabCtrl.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance155.ForeColor = System.Drawing.Color.DarkKhaki
        Me.TabCtrl.Appearance = Appearance155
        Me.TabCtrl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabCtrl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabCtrl.Location = New System.Drawing.Point(43, 41)
        Me.TabCtrl.Margin = New System.Windows.Forms.Padding(43)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabCtrl.Size = New System.Drawing.Size(1827, 734)
        Me.TabCtrl.TabIndex = 0
        UltraTab2.Key = "DtProduk"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Data Produk"
        Me.TabCtrl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(4, 4)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(18)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1819, 726)
        '
        'GridProduk
        '
        Me.GridProduk.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GridProduk.DataMember = "DtProduk"
        Me.GridProduk.DataSource = Me.DSProduk
        Appearance156.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance156.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridProduk.DisplayLayout.Appearance = Appearance156
        UltraGridBand6.ColHeaderLines = 2
        UltraGridColumn129.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance157.TextHAlignAsString = "Left"
        UltraGridColumn129.Header.Appearance = Appearance157
        UltraGridColumn129.Header.VisiblePosition = 0
        UltraGridColumn129.Width = 128
        UltraGridColumn130.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn130.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance158.TextHAlignAsString = "Left"
        UltraGridColumn130.Header.Appearance = Appearance158
        UltraGridColumn130.Header.VisiblePosition = 1
        UltraGridColumn130.Width = 127
        UltraGridColumn131.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn131.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance159.TextHAlignAsString = "Left"
        UltraGridColumn131.Header.Appearance = Appearance159
        UltraGridColumn131.Header.VisiblePosition = 2
        UltraGridColumn131.Width = 126
        UltraGridColumn132.Header.VisiblePosition = 4
        UltraGridColumn133.Header.VisiblePosition = 10
        UltraGridColumn134.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn134.Header.VisiblePosition = 3
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn129, UltraGridColumn130, UltraGridColumn131, UltraGridColumn132, UltraGridColumn133, UltraGridColumn134})
        Me.GridProduk.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.GridProduk.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridProduk.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance160.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance160.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance160.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance160.BorderColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.GroupByBox.Appearance = Appearance160
        Appearance161.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridProduk.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance161
        Me.GridProduk.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance162.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance162.BackColor2 = System.Drawing.SystemColors.Control
        Appearance162.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance162.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridProduk.DisplayLayout.GroupByBox.PromptAppearance = Appearance162
        Me.GridProduk.DisplayLayout.MaxColScrollRegions = 1
        Me.GridProduk.DisplayLayout.MaxRowScrollRegions = 1
        Appearance163.BackColor = System.Drawing.SystemColors.Window
        Appearance163.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridProduk.DisplayLayout.Override.ActiveCellAppearance = Appearance163
        Appearance164.BackColor = System.Drawing.Color.White
        Appearance164.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance164.FontData.BoldAsString = "False"
        Appearance164.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridProduk.DisplayLayout.Override.ActiveRowAppearance = Appearance164
        Me.GridProduk.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridProduk.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance165.BackColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.Override.CardAreaAppearance = Appearance165
        Appearance166.BackColor = System.Drawing.Color.White
        Appearance166.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance166.BorderColor = System.Drawing.Color.Red
        Appearance166.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridProduk.DisplayLayout.Override.CellAppearance = Appearance166
        Me.GridProduk.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridProduk.DisplayLayout.Override.CellPadding = 5
        Appearance167.FontData.BoldAsString = "False"
        Me.GridProduk.DisplayLayout.Override.EditCellAppearance = Appearance167
        Appearance168.BackColor = System.Drawing.SystemColors.Control
        Appearance168.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance168.BackGradientAlignment = Infragistics.Win.GradientAlignment.[Element]
        Appearance168.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance168.BorderColor = System.Drawing.SystemColors.Window
        Me.GridProduk.DisplayLayout.Override.GroupByRowAppearance = Appearance168
        Appearance169.BackColor = System.Drawing.Color.RoyalBlue
        Appearance169.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance169.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance169.FontData.BoldAsString = "False"
        Appearance169.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance169.TextHAlignAsString = "Left"
        Me.GridProduk.DisplayLayout.Override.HeaderAppearance = Appearance169
        Me.GridProduk.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridProduk.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance170.BackColor = System.Drawing.SystemColors.Window
        Appearance170.BorderColor = System.Drawing.Color.Transparent
        Me.GridProduk.DisplayLayout.Override.RowAppearance = Appearance170
        Me.GridProduk.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance171.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridProduk.DisplayLayout.Override.TemplateAddRowAppearance = Appearance171
        Me.GridProduk.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridProduk.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridProduk.Font = New System.Drawing.Font("Lucida Sans Unicode", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridProduk.Location = New System.Drawing.Point(36, 58)
        Me.GridProduk.Margin = New System.Windows.Forms.Padding(36)
        Me.GridProduk.Name = "GridProduk"
        Me.GridProduk.Size = New System.Drawing.Size(1739, 652)
        Me.GridProduk.TabIndex = 1
        Me.GridProduk.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        '_FrmProduk_Toolbars_Dock_Area_Left
        '
        Me._FrmProduk_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.[Grouping]
        Me._FrmProduk_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmProduk_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(18, 34)
        Me._FrmProduk_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(18)
        Me._FrmProduk_Toolbars_Dock_Area_Left.Name = "_FrmProduk_Toolbars_Dock_Area_Left"
        Me._FrmProduk_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(25, 866)
        Me._FrmProduk_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        'TBarMgr
        '
        Appearance172.BackColor = System.Drawing.Color.Silver
        Appearance172.BackColor2 = System.Drawing.Color.White
        Appearance172.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithMirror
        Me.TBarMgr.Appearance = Appearance172
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(32, 32)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonToolNew12, ButtonToolSave7, ButtonToolDel5, ButtonToolPrint7, ButtonToolExit7})
        UltraToolbar1.Text = "ToolbarMenu"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance173.Image = My.Resources.Resources.gbrnew
        ButtonTool145.SharedPropsInternal.AppearancesSmall.Appearance = Appearance173
        ButtonTool145.SharedPropsInternal.Caption = "BtnNew"
        ButtonTool145.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool145.SharedPropsInternal.ToolTipText = "Data Baru"
        Appearance174.Image = My.Resources.Resources.gbrsave
        ButtonTool146.SharedPropsInternal.AppearancesSmall.Appearance = Appearance174
        ButtonTool146.SharedPropsInternal.Caption = "BtnSave"
        ButtonTool146.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool146.SharedPropsInternal.ToolTipText = "Simpan Data"
        Appearance175.Image = My.Resources.Resources.gbrdelete
        ButtonTool147.SharedPropsInternal.AppearancesSmall.Appearance = Appearance175
        ButtonTool147.SharedPropsInternal.Caption = "BtnDelete"
        ButtonTool147.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool147.SharedPropsInternal.ToolTipText = "Hapus Data"
        Appearance176.Image = My.Resources.Resources.gbrPrint
        ButtonTool148.SharedPropsInternal.AppearancesSmall.Appearance = Appearance176
        ButtonTool148.SharedPropsInternal.Caption = "BtnPrint"
        ButtonTool148.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool148.SharedPropsInternal.ToolTipText = "Cetak Data"
        Appearance177.Image = My.Resources.Resources.gbrexit
        ButtonTool149.SharedPropsInternal.AppearancesSmall.Appearance = Appearance177
        ButtonTool149.SharedPropsInternal.Caption = "BtnExit"
        ButtonTool149.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        ButtonTool149.SharedPropsInternal.ToolTipText = "Keluar"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool145, ButtonTool146, ButtonTool147, ButtonTool148, ButtonTool149})
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmProduk_Toolbars_Dock_Area_Right
        '
        Me._FrmProduk_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.[Grouping]
        Me._FrmProduk_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmProduk_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1870, 34)
        Me._FrmProduk_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(18)
        Me._FrmProduk_Toolbars_Dock_Area_Right.Name = "_FrmProduk_Toolbars_Dock_Area_Right"
        Me._FrmProduk_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(26, 866)
        Me._FrmProduk_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        '_FrmProduk_Toolbars_Dock_Area_Top
        '
        Me._FrmProduk_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.[Grouping]
        Me._FrmProduk_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmProduk_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(18, 34)
        Me._FrmProduk_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(18)
        Me._FrmProduk_Toolbars_Dock_Area_Top.Name = "_FrmProduk_Toolbars_Dock_Area_Top"
        Me._FrmProduk_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1878, 35)
        Me._FrmProduk_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmProduk_Toolbars_Dock_Area_Bottom
        '
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.[Grouping]
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(18, 902)
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(18)
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Name = "_FrmProduk_Toolbars_Dock_Area_Bottom"
        Me._FrmProduk_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1878, 35)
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
        Me.TBoxCari.Location = New System.Drawing.Point(5281, 34)
        Me.TBoxCari.Margin = New System.Windows.Forms.Padding(18)
        Me.TBoxCari.Name = "TBoxCari"
        Me.TBoxCari.Size = New System.Drawing.Size(337, 45)
        Me.TBoxCari.TabIndex = 66
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Lucida Sans Unicode", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label28.Location = New System.Drawing.Point(5136, 18)
        Me.Label28.Margin = New System.Windows.Forms.Padding(9, 17, 9, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(118, 25)
        Me.Label28.TabIndex = 65
        Me.Label28.Text = "Cari Produk"
        '
        'FrmProdukPrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1913, 954)
        Me.Controls.Add(Me.TBoxCari)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.FrmProduk_Fill_Panel)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmProduk_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "FrmProdukPrice"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Ganti Harga Produk"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        CType(Me.GrdHarga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtHarga, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmProduk_Fill_Panel.ResumeLayout(False)
        CType(Me.TabCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCtrl.ResumeLayout(False)
        CType(Me.GridProduk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
