<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSPKClose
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
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Appearance72.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance72.BorderColor = System.Drawing.Color.White
        Me.DtGrid.DisplayLayout.Appearance = Appearance72
        Me.DtGrid.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dialog
        Me.DtGrid.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance73.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance73.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance73.BorderColor = System.Drawing.SystemColors.Window
        Me.DtGrid.DisplayLayout.GroupByBox.Appearance = Appearance73
        Appearance74.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DtGrid.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance74
        Me.DtGrid.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance75.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance75.BackColor2 = System.Drawing.SystemColors.Control
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance75.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DtGrid.DisplayLayout.GroupByBox.PromptAppearance = Appearance75
        Me.DtGrid.DisplayLayout.MaxColScrollRegions = 1
        Me.DtGrid.DisplayLayout.MaxRowScrollRegions = 1
        Appearance76.BackColor = System.Drawing.SystemColors.Window
        Appearance76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DtGrid.DisplayLayout.Override.ActiveCellAppearance = Appearance76
        Appearance77.BorderColor = System.Drawing.Color.Red
        Appearance77.FontData.BoldAsString = "True"
        Appearance77.ForeColor = System.Drawing.Color.BlueViolet
        Me.DtGrid.DisplayLayout.Override.ActiveRowAppearance = Appearance77
        Me.DtGrid.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.DtGrid.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance78.BackColor = System.Drawing.SystemColors.Window
        Me.DtGrid.DisplayLayout.Override.CardAreaAppearance = Appearance78
        Appearance79.BorderColor = System.Drawing.Color.Red
        Appearance79.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.DtGrid.DisplayLayout.Override.CellAppearance = Appearance79
        Me.DtGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DtGrid.DisplayLayout.Override.CellPadding = 0
        Appearance80.FontData.BoldAsString = "True"
        Me.DtGrid.DisplayLayout.Override.EditCellAppearance = Appearance80
        Appearance81.BackColor = System.Drawing.SystemColors.Control
        Appearance81.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance81.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance81.BorderColor = System.Drawing.SystemColors.Window
        Me.DtGrid.DisplayLayout.Override.GroupByRowAppearance = Appearance81
        Appearance82.BackColor = System.Drawing.Color.DodgerBlue
        Appearance82.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance82.FontData.BoldAsString = "True"
        Appearance82.ForeColor = System.Drawing.Color.FloralWhite
        Appearance82.TextHAlignAsString = "Center"
        Me.DtGrid.DisplayLayout.Override.HeaderAppearance = Appearance82
        Me.DtGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.None
        Me.DtGrid.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Without3DEffects
        Appearance83.BackColor = System.Drawing.SystemColors.Window
        Appearance83.BorderColor = System.Drawing.Color.Red
        Me.DtGrid.DisplayLayout.Override.RowAppearance = Appearance83
        Me.DtGrid.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance84.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DtGrid.DisplayLayout.Override.TemplateAddRowAppearance = Appearance84
        Me.DtGrid.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.OnLoad
        Me.DtGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DtGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DtGrid.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtGrid.Location = New System.Drawing.Point(0, 0)
        Me.DtGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.DtGrid.Name = "DtGrid"
        Me.DtGrid.Size = New System.Drawing.Size(950, 541)
        Me.DtGrid.TabIndex = 10
        '
        'DsAlert
        '
        Me.DsAlert.DataSetName = "DsAlert"
        Me.DsAlert.Tables.AddRange(New System.Data.DataTable() {Me.DtStok})
        '
        'DtStok
        '
        Me.DtStok.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn4, Me.DataColumn14, Me.DataColumn3, Me.DataColumn5})
        Me.DtStok.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "NoSpk"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Suplier"
        Me.DataColumn2.ColumnName = "Nama"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Tgl SPK"
        Me.DataColumn4.ColumnName = "Tanggal"
        '
        'DataColumn14
        '
        Me.DataColumn14.Caption = "SPK (Kg)"
        Me.DataColumn14.ColumnName = "SPK (Kg)"
        Me.DataColumn14.DataType = GetType(Decimal)
        Me.DataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "Table1"
        Me.DataColumn3.DataType = GetType(Decimal)
        Me.DataColumn3.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Terima"
        Me.DataColumn5.DataType = GetType(Decimal)
        Me.DataColumn5.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'FrmSPKClose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 541)
        Me.Controls.Add(Me.DtGrid)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmSPKClose"
        Me.ShowIcon = False
        Me.Text = "SPK Close"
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
    Friend WithEvents DataColumn5 As DataColumn
End Class
