Partial Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTgl1 As System.Windows.Forms.Label
    Friend WithEvents LblTgl2 As System.Windows.Forms.Label
    Friend WithEvents DtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CboSales As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents LblSales As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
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
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.LblTgl1 = New System.Windows.Forms.Label()
        Me.LblTgl2 = New System.Windows.Forms.Label()
        Me.DtpTo = New System.Windows.Forms.DateTimePicker()
        Me.DtGrid = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CboSales = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.LblSales = New System.Windows.Forms.Label()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DtpFrom
        '
        Me.DtpFrom.CustomFormat = Lookup.StringTable.GetString(1865)
        Me.DtpFrom.Format = CType(Lookup.ValueTable.GetInt32(1116), System.Windows.Forms.DateTimePickerFormat)
        Me.DtpFrom.Location = New System.Drawing.Point(Lookup.ValueTable.GetInt32(1120), Lookup.ValueTable.GetInt32(1124))
        Me.DtpFrom.Margin = New System.Windows.Forms.Padding(Lookup.ValueTable.GetInt32(1128))
        Me.DtpFrom.Name = Lookup.StringTable.GetString(1886)
        Me.DtpFrom.Size = New System.Drawing.Size(Lookup.ValueTable.GetInt32(1132), Lookup.ValueTable.GetInt32(1136))
        Me.DtpFrom.TabIndex = Lookup.ValueTable.GetInt32(1140)
        '
        'LblTgl1
        '
        Me.LblTgl1.AutoSize = Lookup.ValueTable.GetInt32(1144) <> 0
        Me.LblTgl1.Font = New System.Drawing.Font(Lookup.StringTable.GetString(815), Lookup.ValueTable.GetSingle(1148), CType(Lookup.ValueTable.GetInt32(1152), System.Drawing.FontStyle), CType(Lookup.ValueTable.GetInt32(1156), System.Drawing.GraphicsUnit), CByte(Lookup.ValueTable.GetInt32(1160)))
        Me.LblTgl1.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblTgl1.Location = New System.Drawing.Point(Lookup.ValueTable.GetInt32(1164), Lookup.ValueTable.GetInt32(1168))
        Me.LblTgl1.Margin = New System.Windows.Forms.Padding(Lookup.ValueTable.GetInt32(1172), Lookup.ValueTable.GetInt32(1176), Lookup.ValueTable.GetInt32(1180), Lookup.ValueTable.GetInt32(1184))
        Me.LblTgl1.Name = Lookup.StringTable.GetString(1901)
        Me.LblTgl1.Size = New System.Drawing.Size(Lookup.ValueTable.GetInt32(1188), Lookup.ValueTable.GetInt32(1192))
        Me.LblTgl1.TabIndex = Lookup.ValueTable.GetInt32(1196)
        Me.LblTgl1.Text = Lookup.StringTable.GetString(1916)
        '
        'LblTgl2
        '
        Me.LblTgl2.AutoSize = Lookup.ValueTable.GetInt32(1200) <> 0
        Me.LblTgl2.Font = New System.Drawing.Font(Lookup.StringTable.GetString(815), Lookup.ValueTable.GetSingle(1204), CType(Lookup.ValueTable.GetInt32(1208), System.Drawing.FontStyle), CType(Lookup.ValueTable.GetInt32(1212), System.Drawing.GraphicsUnit), CByte(Lookup.ValueTable.GetInt32(1216)))
        Me.LblTgl2.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblTgl2.Location = New System.Drawing.Point(Lookup.ValueTable.GetInt32(1220), Lookup.ValueTable.GetInt32(1224))
        Me.LblTgl2.Margin = New System.Windows.Forms.Padding(Lookup.ValueTable.GetInt32(1228), Lookup.ValueTable.GetInt32(1232), Lookup.ValueTable.GetInt32(1236), Lookup.ValueTable.GetInt32(1240))
        Me.LblTgl2.Name = Lookup.StringTable.GetString(1933)
        Me.LblTgl2.Size = New System.Drawing.Size(Lookup.ValueTable.GetInt32(1244), Lookup.ValueTable.GetInt32(1248))
        Me.LblTgl2.TabIndex = Lookup.ValueTable.GetInt32(1252)
        Me.LblTgl2.Text = Lookup.StringTable.GetString(1948)
        '
        'DtpTo
        '
        Me.DtpTo.CustomFormat = Lookup.StringTable.GetString(1865)
        Me.DtpTo.Format = CType(Lookup.ValueTable.GetInt32(1256), System.Windows.Forms.DateTimePickerFormat)
        Me.DtpTo.Location = New System.Drawing.Point(Lookup.ValueTable.GetInt32(1260), Lookup.ValueTable.GetInt32(1264))
        Me.DtpTo.Margin = New System.Windows.Forms.Padding(Lookup.ValueTable.GetInt32(1268))
        Me.DtpTo.Name = Lookup.StringTable.GetString(1955)
        Me.DtpTo.Size = New System.Drawing.Size(Lookup.ValueTable.GetInt32(1272), Lookup.ValueTable.GetInt32(1276))
        Me.DtpTo.TabIndex = Lookup.ValueTable.GetInt32(1280)
        '
        'DtGrid
        '
        Me.DtGrid.Anchor = CType(Lookup.ValueTable.GetInt32(1284), System.Windows.Forms.AnchorStyles)
        Me.DtGrid.CausesValidation = Lookup.ValueTable.GetInt32(1288) <> 0
        Appearance1.FontData.BoldAsString = Lookup.StringTable.GetString(793)
        Appearance1.FontData.SizeInPoints = Lookup.ValueTable.GetSingle(1292)
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(Lookup.ValueTable.GetInt32(1296), Lookup.ValueTable.GetInt32(1300), Lookup.ValueTable.GetInt32(1304))
        Appearance1.ThemedElementAlpha = CType(Lookup.ValueTable.GetInt32(1308), Infragistics.Win.Alpha)
        Me.DtGrid.DisplayLayout.CaptionAppearance = Appearance1
        Me.DtGrid.DisplayLayout.InterBandSpacing = Lookup.ValueTable.GetInt32(1312)
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(Lookup.ValueTable.GetInt32(1316), Lookup.ValueTable.GetInt32(1320), Lookup.ValueTable.GetInt32(1324))
        Appearance2.FontData.BoldAsString = Lookup.StringTable.GetString(793)
        Appearance2.FontData.SizeInPoints = Lookup.ValueTable.GetSingle(1328)
        Appearance2.ForeColor = System.Drawing.Color.BlueViolet
        Me.DtGrid.DisplayLayout.Override.ActiveRowAppearance = Appearance2
        Me.DtGrid.DisplayLayout.Override.AllowAddNew = CType(Lookup.ValueTable.GetInt32(1332), Infragistics.Win.UltraWinGrid.AllowAddNew)
        Me.DtGrid.DisplayLayout.Override.AllowDelete = CType(Lookup.ValueTable.GetInt32(1336), Infragistics.Win.DefaultableBoolean)
        Me.DtGrid.DisplayLayout.Override.AllowUpdate = CType(Lookup.ValueTable.GetInt32(1340), Infragistics.Win.DefaultableBoolean)
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.DtGrid.DisplayLayout.Override.CardAreaAppearance = Appearance3
        Me.DtGrid.DisplayLayout.Override.CellClickAction = CType(Lookup.ValueTable.GetInt32(1344), Infragistics.Win.UltraWinGrid.CellClickAction)
        Me.DtGrid.DisplayLayout.Override.ColumnAutoSizeMode = CType(Lookup.ValueTable.GetInt32(1348), Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode)
        Appearance4.BackColor = System.Drawing.Color.RoyalBlue
        Appearance4.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance4.BackGradientStyle = CType(Lookup.ValueTable.GetInt32(1352), Infragistics.Win.GradientStyle)
        Appearance4.FontData.BoldAsString = Lookup.StringTable.GetString(793)
        Appearance4.FontData.SizeInPoints = Lookup.ValueTable.GetSingle(1356)
        Appearance4.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance4.TextHAlignAsString = Lookup.StringTable.GetString(802)
        Appearance4.TextVAlignAsString = Lookup.StringTable.GetString(1718)
        Appearance4.ThemedElementAlpha = CType(Lookup.ValueTable.GetInt32(1360), Infragistics.Win.Alpha)
        Me.DtGrid.DisplayLayout.Override.HeaderAppearance = Appearance4
        Me.DtGrid.DisplayLayout.Override.HeaderClickAction = CType(Lookup.ValueTable.GetInt32(1364), Infragistics.Win.UltraWinGrid.HeaderClickAction)
        Appearance5.FontData.BoldAsString = Lookup.StringTable.GetString(793)
        Appearance5.FontData.SizeInPoints = Lookup.ValueTable.GetSingle(1368)
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(Lookup.ValueTable.GetInt32(1372), Lookup.ValueTable.GetInt32(1376), Lookup.ValueTable.GetInt32(1380))
        Me.DtGrid.DisplayLayout.Override.HotTrackHeaderAppearance = Appearance5
        Appearance6.TextVAlignAsString = Lookup.StringTable.GetString(1718)
        Me.DtGrid.DisplayLayout.Override.RowAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.FromArgb(Lookup.ValueTable.GetInt32(1384), Lookup.ValueTable.GetInt32(1388), Lookup.ValueTable.GetInt32(1392))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(Lookup.ValueTable.GetInt32(1396), Lookup.ValueTable.GetInt32(1400), Lookup.ValueTable.GetInt32(1404))
        Appearance7.BackGradientStyle = CType(Lookup.ValueTable.GetInt32(1408), Infragistics.Win.GradientStyle)
        Me.DtGrid.DisplayLayout.Override.RowSelectorAppearance = Appearance7
        Me.DtGrid.DisplayLayout.Override.RowSelectors = CType(Lookup.ValueTable.GetInt32(1412), Infragistics.Win.DefaultableBoolean)
        Me.DtGrid.DisplayLayout.Override.RowSelectorWidth = Lookup.ValueTable.GetInt32(1416)
        Me.DtGrid.DisplayLayout.Override.RowSpacingBefore = Lookup.ValueTable.GetInt32(1420)
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(Lookup.ValueTable.GetInt32(1424), Lookup.ValueTable.GetInt32(1428), Lookup.ValueTable.GetInt32(1432))
        Appearance8.FontData.BoldAsString = Lookup.StringTable.GetString(793)
        Appearance8.FontData.SizeInPoints = Lookup.ValueTable.GetSingle(1436)
        Appearance8.ForeColor = System.Drawing.Color.Blue
        Me.DtGrid.DisplayLayout.Override.SelectedRowAppearance = Appearance8
        Me.DtGrid.DisplayLayout.Override.SelectTypeCell = CType(Lookup.ValueTable.GetInt32(1440), Infragistics.Win.UltraWinGrid.SelectType)
        Me.DtGrid.DisplayLayout.Override.SelectTypeCol = CType(Lookup.ValueTable.GetInt32(1444), Infragistics.Win.UltraWinGrid.SelectType)
        Me.DtGrid.DisplayLayout.Override.SelectTypeRow = CType(Lookup.ValueTable.GetInt32(1448), Infragistics.Win.UltraWinGrid.SelectType)
        Me.DtGrid.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(Lookup.ValueTable.GetInt32(1452), Lookup.ValueTable.GetInt32(1456), Lookup.ValueTable.GetInt32(1460))
        Me.DtGrid.DisplayLayout.RowConnectorStyle = CType(Lookup.ValueTable.GetInt32(1464), Infragistics.Win.UltraWinGrid.RowConnectorStyle)
        Me.DtGrid.DisplayLayout.ScrollBounds = CType(Lookup.ValueTable.GetInt32(1468), Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.DtGrid.DisplayLayout.ScrollStyle = CType(Lookup.ValueTable.GetInt32(1472), Infragistics.Win.UltraWinGrid.ScrollStyle)
        Me.DtGrid.DisplayLayout.TabNavigation = CType(Lookup.ValueTable.GetInt32(1476), Infragistics.Win.UltraWinGrid.TabNavigation)
        Me.DtGrid.DisplayLayout.ViewStyle = CType(Lookup.ValueTable.GetInt32(1480), Infragistics.Win.UltraWinGrid.ViewStyle)
        Me.DtGrid.Font = New System.Drawing.Font(Lookup.StringTable.GetString(815), Lookup.ValueTable.GetSingle(1484), CType(Lookup.ValueTable.GetInt32(1488), System.Drawing.FontStyle), CType(Lookup.ValueTable.GetInt32(1492), System.Drawing.GraphicsUnit), CByte(Lookup.ValueTable.GetInt32(1496)))
        Me.DtGrid.Location = New System.Drawing.Point(Lookup.ValueTable.GetInt32(1500), Lookup.ValueTable.GetInt32(1504))
        Me.DtGrid.Margin = New System.Windows.Forms.Padding(Lookup.ValueTable.GetInt32(1508))
        Me.DtGrid.Name = Lookup.StringTable.GetString(1731)
        Me.DtGrid.Size = New System.Drawing.Size(Lookup.ValueTable.GetInt32(1512), Lookup.ValueTable.GetInt32(1516))
        Me.DtGrid.TabIndex = Lookup.ValueTable.GetInt32(1520)
        Me.DtGrid.Text = Lookup.StringTable.GetString(1744)
        '
        'CboSales
        '
        Me.CboSales.AlwaysInEditMode = Lookup.ValueTable.GetInt32(1524) <> 0
        Appearance9.BackColor = System.Drawing.Color.Honeydew
        Me.CboSales.Appearance = Appearance9
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Appearance10.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CboSales.DisplayLayout.Appearance = Appearance10
        Me.CboSales.DisplayLayout.BorderStyle = CType(Lookup.ValueTable.GetInt32(1528), Infragistics.Win.UIElementBorderStyle)
        Me.CboSales.DisplayLayout.CaptionVisible = CType(Lookup.ValueTable.GetInt32(1532), Infragistics.Win.DefaultableBoolean)
        Appearance11.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientStyle = CType(Lookup.ValueTable.GetInt32(1536), Infragistics.Win.GradientStyle)
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.CboSales.DisplayLayout.GroupByBox.Appearance = Appearance11
        Appearance12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboSales.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance12
        Me.CboSales.DisplayLayout.GroupByBox.BorderStyle = CType(Lookup.ValueTable.GetInt32(1540), Infragistics.Win.UIElementBorderStyle)
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance13.BackColor2 = System.Drawing.SystemColors.Control
        Appearance13.BackGradientStyle = CType(Lookup.ValueTable.GetInt32(1544), Infragistics.Win.GradientStyle)
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CboSales.DisplayLayout.GroupByBox.PromptAppearance = Appearance13
        Me.CboSales.DisplayLayout.MaxColScrollRegions = Lookup.ValueTable.GetInt32(1548)
        Me.CboSales.DisplayLayout.MaxRowScrollRegions = Lookup.ValueTable.GetInt32(1552)
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CboSales.DisplayLayout.Override.ActiveCellAppearance = Appearance14
        Appearance15.BackColor = System.Drawing.SystemColors.Highlight
        Appearance15.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CboSales.DisplayLayout.Override.ActiveRowAppearance = Appearance15
        Me.CboSales.DisplayLayout.Override.BorderStyleCell = CType(Lookup.ValueTable.GetInt32(1556), Infragistics.Win.UIElementBorderStyle)
        Me.CboSales.DisplayLayout.Override.BorderStyleRow = CType(Lookup.ValueTable.GetInt32(1560), Infragistics.Win.UIElementBorderStyle)
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Me.CboSales.DisplayLayout.Override.CardAreaAppearance = Appearance16
        Appearance17.BorderColor = System.Drawing.Color.Silver
        Appearance17.TextTrimming = CType(Lookup.ValueTable.GetInt32(1564), Infragistics.Win.TextTrimming)
        Me.CboSales.DisplayLayout.Override.CellAppearance = Appearance17
        Me.CboSales.DisplayLayout.Override.CellClickAction = CType(Lookup.ValueTable.GetInt32(1568), Infragistics.Win.UltraWinGrid.CellClickAction)
        Me.CboSales.DisplayLayout.Override.CellPadding = Lookup.ValueTable.GetInt32(1572)
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientAlignment = CType(Lookup.ValueTable.GetInt32(1576), Infragistics.Win.GradientAlignment)
        Appearance18.BackGradientStyle = CType(Lookup.ValueTable.GetInt32(1580), Infragistics.Win.GradientStyle)
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.CboSales.DisplayLayout.Override.GroupByRowAppearance = Appearance18
        Appearance19.TextHAlignAsString = Lookup.StringTable.GetString(1966)
        Me.CboSales.DisplayLayout.Override.HeaderAppearance = Appearance19
        Me.CboSales.DisplayLayout.Override.HeaderClickAction = CType(Lookup.ValueTable.GetInt32(1584), Infragistics.Win.UltraWinGrid.HeaderClickAction)
        Me.CboSales.DisplayLayout.Override.HeaderStyle = CType(Lookup.ValueTable.GetInt32(1588), Infragistics.Win.HeaderStyle)
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Me.CboSales.DisplayLayout.Override.RowAppearance = Appearance20
        Me.CboSales.DisplayLayout.Override.RowSelectors = CType(Lookup.ValueTable.GetInt32(1592), Infragistics.Win.DefaultableBoolean)
        Appearance21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CboSales.DisplayLayout.Override.TemplateAddRowAppearance = Appearance21
        Me.CboSales.DisplayLayout.ScrollBounds = CType(Lookup.ValueTable.GetInt32(1596), Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.CboSales.DisplayLayout.ScrollStyle = CType(Lookup.ValueTable.GetInt32(1600), Infragistics.Win.UltraWinGrid.ScrollStyle)
        Me.CboSales.DisplayLayout.ViewStyleBand = CType(Lookup.ValueTable.GetInt32(1604), Infragistics.Win.UltraWinGrid.ViewStyleBand)
        Me.CboSales.Location = New System.Drawing.Point(Lookup.ValueTable.GetInt32(1608), Lookup.ValueTable.GetInt32(1612))
        Me.CboSales.Margin = New System.Windows.Forms.Padding(Lookup.ValueTable.GetInt32(1616))
        Me.CboSales.Name = Lookup.StringTable.GetString(1975)
        Me.CboSales.Size = New System.Drawing.Size(Lookup.ValueTable.GetInt32(1620), Lookup.ValueTable.GetInt32(1624))
        Me.CboSales.TabIndex = Lookup.ValueTable.GetInt32(1628)
        Me.CboSales.Visible = Lookup.ValueTable.GetInt32(1632) <> 0
        '
        'LblSales
        '
        Me.LblSales.AutoSize = Lookup.ValueTable.GetInt32(1636) <> 0
        Me.LblSales.BackColor = System.Drawing.Color.Transparent
        Me.LblSales.Font = New System.Drawing.Font(Lookup.StringTable.GetString(815), Lookup.ValueTable.GetSingle(1640), CType(Lookup.ValueTable.GetInt32(1644), System.Drawing.FontStyle), CType(Lookup.ValueTable.GetInt32(1648), System.Drawing.GraphicsUnit), CByte(Lookup.ValueTable.GetInt32(1652)))
        Me.LblSales.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblSales.Location = New System.Drawing.Point(Lookup.ValueTable.GetInt32(1656), Lookup.ValueTable.GetInt32(1660))
        Me.LblSales.Margin = New System.Windows.Forms.Padding(Lookup.ValueTable.GetInt32(1664), Lookup.ValueTable.GetInt32(1668), Lookup.ValueTable.GetInt32(1672), Lookup.ValueTable.GetInt32(1676))
        Me.LblSales.Name = Lookup.StringTable.GetString(1992)
        Me.LblSales.Size = New System.Drawing.Size(Lookup.ValueTable.GetInt32(1680), Lookup.ValueTable.GetInt32(1684))
        Me.LblSales.TabIndex = Lookup.ValueTable.GetInt32(1688)
        Me.LblSales.Text = Lookup.StringTable.GetString(2009)
        Me.LblSales.Visible = Lookup.ValueTable.GetInt32(1692) <> 0
        '
        'FrmBrowse1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(Lookup.ValueTable.GetSingle(1696), Lookup.ValueTable.GetSingle(1700))
        Me.AutoScaleMode = CType(Lookup.ValueTable.GetInt32(1704), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(Lookup.ValueTable.GetInt32(1708), Lookup.ValueTable.GetInt32(1712))
        Me.ControlBox = Lookup.ValueTable.GetInt32(1716) <> 0
        Me.Controls.Add(Me.CboSales)
        Me.Controls.Add(Me.LblSales)
        Me.Controls.Add(Me.DtGrid)
        Me.Controls.Add(Me.LblTgl2)
        Me.Controls.Add(Me.DtpTo)
        Me.Controls.Add(Me.LblTgl1)
        Me.Controls.Add(Me.DtpFrom)
        Me.FormBorderStyle = CType(Lookup.ValueTable.GetInt32(1720), System.Windows.Forms.FormBorderStyle)
        Me.Margin = New System.Windows.Forms.Padding(Lookup.ValueTable.GetInt32(1724))
        Me.Name = Lookup.StringTable.GetString(2020)
        Me.ShowInTaskbar = Lookup.ValueTable.GetInt32(1728) <> 0
        Me.StartPosition = CType(Lookup.ValueTable.GetInt32(1732), System.Windows.Forms.FormStartPosition)
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(Lookup.ValueTable.GetInt32(1736) <> 0)
        Me.PerformLayout()

    End Sub
End Class
