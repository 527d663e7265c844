<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCOClose
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.DtGrid = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DsAlert = New System.Data.DataSet()
        Me.DtStok = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtStok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DtGrid
        '
        Appearance1.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance1.BorderColor = System.Drawing.Color.White
        Me.DtGrid.DisplayLayout.Appearance = Appearance1
        Me.DtGrid.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.DtGrid.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.DarkSkin
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.DtGrid.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DtGrid.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.DtGrid.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.DarkSkin
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DtGrid.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.DtGrid.DisplayLayout.MaxColScrollRegions = 1
        Me.DtGrid.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DtGrid.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BorderColor = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.ForeColor = System.Drawing.Color.BlueViolet
        Me.DtGrid.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.DtGrid.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.DtGrid.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.DtGrid.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Red
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.DtGrid.DisplayLayout.Override.CellAppearance = Appearance8
        Me.DtGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.DtGrid.DisplayLayout.Override.CellPadding = 0
        Appearance9.FontData.BoldAsString = "True"
        Me.DtGrid.DisplayLayout.Override.EditCellAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.DarkSkin
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.DtGrid.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.DodgerBlue
        Appearance11.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.FloralWhite
        Appearance11.TextHAlignAsString = "Center"
        Me.DtGrid.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.DtGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.DtGrid.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.Color.Red
        Me.DtGrid.DisplayLayout.Override.RowAppearance = Appearance12
        Me.DtGrid.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DtGrid.DisplayLayout.Override.TemplateAddRowAppearance = Appearance13
        Me.DtGrid.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DtGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DtGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DtGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtGrid.Location = New System.Drawing.Point(0, 0)
        Me.DtGrid.Margin = New System.Windows.Forms.Padding(0)
        Me.DtGrid.Name = "DtGrid"
        Me.DtGrid.Size = New System.Drawing.Size(279, 201)
        Me.DtGrid.TabIndex = 3
        '
        'DsAlert
        '
        Me.DsAlert.DataSetName = "NewDataSet"
        Me.DsAlert.Tables.AddRange(New System.Data.DataTable() {Me.DtStok})
        '
        'DtStok
        '
        Me.DtStok.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn4, Me.DataColumn14, Me.DataColumn3, Me.DataColumn5})
        Me.DtStok.TableName = "stost"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "id_coa"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "No.Barang"
        Me.DataColumn2.ColumnName = "nm_coa"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "No.OE"
        Me.DataColumn4.ColumnName = "type_coa"
        '
        'DataColumn14
        '
        Me.DataColumn14.Caption = "No.Part"
        Me.DataColumn14.ColumnName = "No.Part"
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "stost"
        Me.DataColumn3.DataType = GetType(Decimal)
        Me.DataColumn3.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "min_st"
        Me.DataColumn5.DataType = GetType(Decimal)
        Me.DataColumn5.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'FrmCOClose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 201)
        Me.Controls.Add(Me.DtGrid)
        Me.Margin = New System.Windows.Forms.Padding(8)
        Me.Name = "FrmCOClose"
        Me.ShowIcon = False
        Me.Text = "Menu Close C.O.A"
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAlert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtStok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DtGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DsAlert As System.Data.DataSet
    Friend WithEvents DtStok As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
End Class
