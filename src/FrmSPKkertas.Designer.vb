<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSPKkertas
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
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand7 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DtStok", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nomer")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("tgl")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nota")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("keterangan")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("debet")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("kredit")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("saldo")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("saldoall")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.GridTagihan = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DsAlert = New System.Data.DataSet()
        Me.DtStok = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TboxProduk = New System.Windows.Forms.TextBox()
        Me.BtnKeluar = New System.Windows.Forms.Button()
        CType(Me.GridTagihan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtStok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridTagihan
        '
        Me.GridTagihan.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right) _
            Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.GridTagihan.DataMember = "DtStok"
        Me.GridTagihan.DataSource = Me.DsAlert
        Appearance23.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance23.BorderColor = System.Drawing.Color.White
        Me.GridTagihan.DisplayLayout.Appearance = Appearance23
        UltraGridBand7.ColHeaderLines = 2
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 29
        UltraGridColumn10.Header.VisiblePosition = 1
        UltraGridColumn10.Width = 108
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 104
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn2.Header.VisiblePosition = 4
        UltraGridColumn2.Width = 102
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn5.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn5.MaskInput = "nnn,nnn,nnn,nnn,nnn,nnn,nnn.nn"
        UltraGridColumn5.Width = 84
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        UltraGridColumn6.CellAppearance = Appearance17
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn6.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn6.MaskInput = "nnn,nnn,nnn,nnn,nnn,nnn,nnn.nn"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        UltraGridColumn7.CellAppearance = Appearance18
        UltraGridColumn7.Header.VisiblePosition = 7
        UltraGridColumn7.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn7.MaskInput = "nnn,nnn,nnn,nnn,nnn,nnn,nnn.nn"
        UltraGridColumn7.Width = 89
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        UltraGridColumn8.CellAppearance = Appearance19
        UltraGridColumn8.Header.VisiblePosition = 8
        UltraGridColumn8.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        UltraGridColumn8.MaskInput = "nnn,nnn,nnn,nnn,nnn,nnn,nnn.nn"
        UltraGridColumn8.Width = 89
        UltraGridBand7.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn10, UltraGridColumn3, UltraGridColumn4, UltraGridColumn2, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        Me.GridTagihan.DisplayLayout.BandsSerializer.Add(UltraGridBand7)
        Me.GridTagihan.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridTagihan.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.SystemColors.Window
        Me.GridTagihan.DisplayLayout.GroupByBox.Appearance = Appearance1
        Appearance2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridTagihan.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance2
        Me.GridTagihan.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.Control
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridTagihan.DisplayLayout.GroupByBox.PromptAppearance = Appearance3
        Me.GridTagihan.DisplayLayout.MaxColScrollRegions = 1
        Me.GridTagihan.DisplayLayout.MaxRowScrollRegions = 1
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridTagihan.DisplayLayout.Override.ActiveCellAppearance = Appearance4
        Appearance5.BorderColor = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridTagihan.DisplayLayout.Override.ActiveRowAppearance = Appearance5
        Me.GridTagihan.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridTagihan.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.GridTagihan.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Appearance7.BorderColor = System.Drawing.Color.Red
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridTagihan.DisplayLayout.Override.CellAppearance = Appearance7
        Me.GridTagihan.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridTagihan.DisplayLayout.Override.CellPadding = 0
        Appearance8.FontData.BoldAsString = "True"
        Me.GridTagihan.DisplayLayout.Override.EditCellAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.GridTagihan.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.DodgerBlue
        Appearance10.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.ForeColor = System.Drawing.Color.FloralWhite
        Appearance10.TextHAlignAsString = "Left"
        Me.GridTagihan.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.GridTagihan.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridTagihan.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Red
        Me.GridTagihan.DisplayLayout.Override.RowAppearance = Appearance11
        Me.GridTagihan.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridTagihan.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.GridTagihan.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridTagihan.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridTagihan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridTagihan.Location = New System.Drawing.Point(4, 2)
        Me.GridTagihan.Margin = New System.Windows.Forms.Padding(2)
        Me.GridTagihan.Name = "GridTagihan"
        Me.GridTagihan.Size = New System.Drawing.Size(915, 217)
        Me.GridTagihan.TabIndex = 2
        '
        'DsAlert
        '
        Me.DsAlert.DataSetName = "DsAlert"
        Me.DsAlert.Tables.AddRange(New System.Data.DataTable() {Me.DtStok})
        '
        'DtStok
        '
        Me.DtStok.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn4, Me.DataColumn3, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9})
        Me.DtStok.TableName = "DtStok"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "nomer"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "No"
        Me.DataColumn2.ColumnName = "id"
        Me.DataColumn2.DataType = GetType(Integer)
        Me.DataColumn2.DefaultValue = 0
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Tgl"
        Me.DataColumn4.ColumnName = "tgl"
        Me.DataColumn4.DataType = GetType(Date)
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Nota"
        Me.DataColumn3.ColumnName = "nota"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Keterangan"
        Me.DataColumn5.ColumnName = "keterangan"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Debet"
        Me.DataColumn6.ColumnName = "debet"
        Me.DataColumn6.DataType = GetType(Decimal)
        Me.DataColumn6.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Kredit"
        Me.DataColumn7.ColumnName = "kredit"
        Me.DataColumn7.DataType = GetType(Decimal)
        Me.DataColumn7.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "Saldo"
        Me.DataColumn8.ColumnName = "saldo"
        Me.DataColumn8.DataType = GetType(Decimal)
        Me.DataColumn8.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Saldo All"
        Me.DataColumn9.ColumnName = "saldoall"
        Me.DataColumn9.DataType = GetType(Decimal)
        Me.DataColumn9.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(9, 245)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 495
        Me.Label3.Tag = "0"
        Me.Label3.Text = "Filter :"
        '
        'TboxProduk
        '
        Me.TboxProduk.BackColor = System.Drawing.Color.White
        Me.TboxProduk.Enabled = False
        Me.TboxProduk.Location = New System.Drawing.Point(70, 241)
        Me.TboxProduk.Margin = New System.Windows.Forms.Padding(2)
        Me.TboxProduk.Name = "TboxProduk"
        Me.TboxProduk.Size = New System.Drawing.Size(197, 20)
        Me.TboxProduk.TabIndex = 483
        '
        'BtnKeluar
        '
        Me.BtnKeluar.Location = New System.Drawing.Point(642, 264)
        Me.BtnKeluar.Name = "BtnKeluar"
        Me.BtnKeluar.Size = New System.Drawing.Size(92, 35)
        Me.BtnKeluar.TabIndex = 470
        Me.BtnKeluar.Text = "Keluar"
        Me.BtnKeluar.UseVisualStyleBackColor = True
        '
        'FrmSPKkertas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 322)
        Me.Controls.Add(Me.BtnKeluar)
        Me.Controls.Add(Me.TboxProduk)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GridTagihan)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmSPKkertas"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form Stok Produk"
        CType(Me.GridTagihan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAlert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtStok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridTagihan As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DsAlert As System.Data.DataSet
    Friend WithEvents DtStok As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TboxProduk As System.Windows.Forms.TextBox
    Friend WithEvents BtnKeluar As System.Windows.Forms.Button
End Class
