<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAlert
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Tagihan", -1)
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("No")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Satuan")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Fisik")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tagihan")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Selisih")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GridTagihan = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DsAlert = New System.Data.DataSet()
        Me.DtStok = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.TabC = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.GridTagihan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtStok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabC.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 22)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(10)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(776, 813)
        '
        'UltraGroupBox4
        '
        Appearance1.BackColor = System.Drawing.Color.Khaki
        Appearance1.BackColor2 = System.Drawing.Color.DarkGoldenrod
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox4.Appearance = Appearance1
        Me.UltraGroupBox4.Controls.Add(Me.GridTagihan)
        Me.UltraGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance18.FontData.SizeInPoints = 12.0!
        Me.UltraGroupBox4.HeaderAppearance = Appearance18
        Me.UltraGroupBox4.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraGroupBox4.Location = New System.Drawing.Point(10, 10)
        Me.UltraGroupBox4.Margin = New System.Windows.Forms.Padding(10)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(756, 793)
        Me.UltraGroupBox4.TabIndex = 11
        '
        'GridTagihan
        '
        Me.GridTagihan.DataMember = "Tagihan"
        Me.GridTagihan.DataSource = Me.DsAlert
        Appearance19.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance19.BorderColor = System.Drawing.Color.White
        Me.GridTagihan.DisplayLayout.Appearance = Appearance19
        UltraGridBand1.ColHeaderLines = 2
        UltraGridColumn17.Header.VisiblePosition = 0
        UltraGridColumn17.Width = 164
        UltraGridColumn18.Header.VisiblePosition = 1
        UltraGridColumn18.Width = 345
        UltraGridColumn19.Header.VisiblePosition = 2
        UltraGridColumn19.Width = 87
        UltraGridColumn21.Header.VisiblePosition = 3
        UltraGridColumn22.Header.VisiblePosition = 4
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        UltraGridColumn23.CellAppearance = Appearance6
        UltraGridColumn23.Header.VisiblePosition = 5
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23})
        Me.GridTagihan.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridTagihan.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.GridTagihan.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True
        Appearance9.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.GridTagihan.DisplayLayout.GroupByBox.Appearance = Appearance9
        Appearance10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridTagihan.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance10
        Me.GridTagihan.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridTagihan.DisplayLayout.GroupByBox.PromptAppearance = Appearance7
        Me.GridTagihan.DisplayLayout.MaxColScrollRegions = 1
        Me.GridTagihan.DisplayLayout.MaxRowScrollRegions = 1
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridTagihan.DisplayLayout.Override.ActiveCellAppearance = Appearance11
        Appearance14.BorderColor = System.Drawing.Color.Red
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridTagihan.DisplayLayout.Override.ActiveRowAppearance = Appearance14
        Me.GridTagihan.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.GridTagihan.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Me.GridTagihan.DisplayLayout.Override.CardAreaAppearance = Appearance13
        Appearance4.BorderColor = System.Drawing.Color.Red
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridTagihan.DisplayLayout.Override.CellAppearance = Appearance4
        Me.GridTagihan.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.GridTagihan.DisplayLayout.Override.CellPadding = 0
        Appearance3.FontData.BoldAsString = "True"
        Me.GridTagihan.DisplayLayout.Override.EditCellAppearance = Appearance3
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.BorderColor = System.Drawing.SystemColors.Window
        Me.GridTagihan.DisplayLayout.Override.GroupByRowAppearance = Appearance5
        Appearance12.BackColor = System.Drawing.Color.DodgerBlue
        Appearance12.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.ForeColor = System.Drawing.Color.FloralWhite
        Appearance12.TextHAlignAsString = "Left"
        Me.GridTagihan.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.GridTagihan.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Me.GridTagihan.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.BorderColor = System.Drawing.Color.Red
        Me.GridTagihan.DisplayLayout.Override.RowAppearance = Appearance2
        Me.GridTagihan.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridTagihan.DisplayLayout.Override.TemplateAddRowAppearance = Appearance16
        Me.GridTagihan.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridTagihan.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridTagihan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTagihan.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridTagihan.Location = New System.Drawing.Point(0, 0)
        Me.GridTagihan.Margin = New System.Windows.Forms.Padding(10)
        Me.GridTagihan.Name = "GridTagihan"
        Me.GridTagihan.Size = New System.Drawing.Size(756, 793)
        Me.GridTagihan.TabIndex = 0
        '
        'DsAlert
        '
        Me.DsAlert.DataSetName = "DsAlert"
        Me.DsAlert.Tables.AddRange(New System.Data.DataTable() {Me.DtStok})
        '
        'DtStok
        '
        Me.DtStok.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn4, Me.DataColumn14, Me.DataColumn3, Me.DataColumn5})
        Me.DtStok.TableName = "Tagihan"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "No"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Nama Bahan"
        Me.DataColumn2.ColumnName = "Nama"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Satuan"
        Me.DataColumn4.ColumnName = "Satuan"
        '
        'DataColumn14
        '
        Me.DataColumn14.Caption = "Fisik"
        Me.DataColumn14.ColumnName = "Fisik"
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "Tagihan"
        Me.DataColumn3.DataType = GetType(Decimal)
        Me.DataColumn3.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Selisih"
        Me.DataColumn5.DataType = GetType(Decimal)
        Me.DataColumn5.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'TabC
        '
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.ForeColor = System.Drawing.Color.Red
        Me.TabC.ActiveTabAppearance = Appearance20
        Me.TabC.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabC.Controls.Add(Me.UltraTabPageControl1)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.Location = New System.Drawing.Point(10, 10)
        Me.TabC.Margin = New System.Windows.Forms.Padding(10)
        Me.TabC.Name = "TabC"
        Me.TabC.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabC.Size = New System.Drawing.Size(780, 837)
        Me.TabC.TabIndex = 36
        Me.TabC.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        UltraTab1.Key = "Pesan"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Alert"
        Me.TabC.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(2, 22)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(10)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(776, 813)
        '
        'FrmAlert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 857)
        Me.Controls.Add(Me.TabC)
        Me.Margin = New System.Windows.Forms.Padding(10)
        Me.Name = "FrmAlert"
        Me.ShowIcon = False
        Me.Text = "Stok Tagihan 7 hari Kedepan"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        CType(Me.GridTagihan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAlert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtStok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabC As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GridTagihan As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DsAlert As System.Data.DataSet
    Friend WithEvents DtStok As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
End Class
