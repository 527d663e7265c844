<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBrowse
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
        Me.DtGrid = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBoxCari = New System.Windows.Forms.TextBox()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DtGrid
        '
        Me.DtGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtGrid.CausesValidation = False
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.SizeInPoints = 12.0!
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(114, Byte), Integer))
        Appearance1.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DtGrid.DisplayLayout.CaptionAppearance = Appearance1
        Me.DtGrid.DisplayLayout.InterBandSpacing = 10
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(170, Byte), Integer))
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.BlueViolet
        Me.DtGrid.DisplayLayout.Override.ActiveRowAppearance = Appearance2
        Me.DtGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DtGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DtGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.DtGrid.DisplayLayout.Override.CardAreaAppearance = Appearance3
        Me.DtGrid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DtGrid.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance4.BackColor = System.Drawing.Color.RoyalBlue
        Appearance4.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.SizeInPoints = 12.0!
        Appearance4.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Appearance4.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DtGrid.DisplayLayout.Override.HeaderAppearance = Appearance4
        Me.DtGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.SizeInPoints = 12.0!
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.DtGrid.DisplayLayout.Override.HotTrackHeaderAppearance = Appearance5
        Appearance6.TextVAlignAsString = "Middle"
        Me.DtGrid.DisplayLayout.Override.RowAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(115, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(170, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.DtGrid.DisplayLayout.Override.RowSelectorAppearance = Appearance7
        Me.DtGrid.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.DtGrid.DisplayLayout.Override.RowSelectorWidth = 21
        Me.DtGrid.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(170, Byte), Integer))
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.SizeInPoints = 10.0!
        Appearance8.ForeColor = System.Drawing.Color.BlueViolet
        Me.DtGrid.DisplayLayout.Override.SelectedRowAppearance = Appearance8
        Me.DtGrid.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.DtGrid.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.DtGrid.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.DtGrid.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DtGrid.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.DtGrid.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DtGrid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DtGrid.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextCell
        Me.DtGrid.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.DtGrid.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DtGrid.Location = New System.Drawing.Point(29, 75)
        Me.DtGrid.Margin = New System.Windows.Forms.Padding(6)
        Me.DtGrid.Name = "DtGrid"
        Me.DtGrid.Size = New System.Drawing.Size(541, 214)
        Me.DtGrid.TabIndex = 4
        Me.DtGrid.Text = "UltraGrid1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label1.Location = New System.Drawing.Point(33, 33)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 19)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Pencarian"
        '
        'TBoxCari
        '
        Me.TBoxCari.Location = New System.Drawing.Point(144, 30)
        Me.TBoxCari.Margin = New System.Windows.Forms.Padding(6)
        Me.TBoxCari.Name = "TBoxCari"
        Me.TBoxCari.Size = New System.Drawing.Size(150, 20)
        Me.TBoxCari.TabIndex = 7
        '
        'RBtn1
        '
        Me.RBtn1.AutoSize = True
        Me.RBtn1.Checked = True
        Me.RBtn1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.RBtn1.ForeColor = System.Drawing.Color.DarkOrchid
        Me.RBtn1.Location = New System.Drawing.Point(310, 31)
        Me.RBtn1.Margin = New System.Windows.Forms.Padding(6)
        Me.RBtn1.Name = "RBtn1"
        Me.RBtn1.Size = New System.Drawing.Size(75, 23)
        Me.RBtn1.TabIndex = 8
        Me.RBtn1.TabStop = True
        Me.RBtn1.Text = "Indsile"
        Me.RBtn1.UseVisualStyleBackColor = True
        '
        'RBtn2
        '
        Me.RBtn2.AutoSize = True
        Me.RBtn2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.RBtn2.ForeColor = System.Drawing.Color.DarkOrchid
        Me.RBtn2.Location = New System.Drawing.Point(398, 31)
        Me.RBtn2.Margin = New System.Windows.Forms.Padding(6)
        Me.RBtn2.Name = "RBtn2"
        Me.RBtn2.Size = New System.Drawing.Size(90, 23)
        Me.RBtn2.TabIndex = 9
        Me.RBtn2.Text = "Exsaggole"
        Me.RBtn2.UseVisualStyleBackColor = True
        '
        'FrmBrowse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.RBtn2)
        Me.Controls.Add(Me.RBtn1)
        Me.Controls.Add(Me.TBoxCari)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DtGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "FrmBrowse"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DtGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBoxCari As System.Windows.Forms.TextBox
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
End Class
