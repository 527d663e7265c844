<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSales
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar 1")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNNew")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNSave")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNDelete")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNPrint")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNExit")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNNew")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNSave")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNDelete")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNPrint")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BTNExit")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DTSls", 0)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataColumn1")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataColumn2")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataColumn3")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Alamat 1")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataColumn6")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataColumn4")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataColumn7")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmSales_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBoxrem = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBoxTlp = New System.Windows.Forms.TextBox()
        Me.TBoxalamat = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnUNew = New System.Windows.Forms.Button()
        Me.TBoxNama = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBoxKode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Gridsls = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DSSls = New System.Data.DataSet()
        Me.DTSls = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me._FrmSales_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmSales_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmSales_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmSales_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmSales_Fill_Panel.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.Gridsls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTSls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(32, 32)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17})
        UltraToolbar1.Text = "Toolbar 1"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance17.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ButtonTool1.SharedPropsInternal.Caption = "BTNNew"
        ButtonTool1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool1.SharedPropsInternal.ToolTipText = "Baru"
        Appearance18.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance18
        ButtonTool2.SharedPropsInternal.Caption = "BTNSave"
        ButtonTool2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool2.SharedPropsInternal.ToolTipText = "Simpan"
        Appearance19.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance19
        ButtonTool3.SharedPropsInternal.Caption = "BTNDelete"
        ButtonTool3.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool3.SharedPropsInternal.ToolTipText = "Hapus"
        Appearance20.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance20
        ButtonTool4.SharedPropsInternal.Caption = "BTNPrint"
        ButtonTool4.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        ButtonTool4.SharedPropsInternal.ToolTipText = "Cetak"
        Appearance21.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance21
        ButtonTool5.SharedPropsInternal.Caption = "BTNExit"
        ButtonTool5.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        ButtonTool5.SharedPropsInternal.ToolTipText = "Keluar"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        'FrmSales_Fill_Panel
        '
        Me.FrmSales_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmSales_Fill_Panel.Controls.Add(Me.Gridsls)
        Me.FrmSales_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmSales_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSales_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmSales_Fill_Panel.Margin = New System.Windows.Forms.Padding(2)
        Me.FrmSales_Fill_Panel.Name = "FrmSales_Fill_Panel"
        Me.FrmSales_Fill_Panel.Size = New System.Drawing.Size(983, 490)
        Me.FrmSales_Fill_Panel.TabIndex = 4
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.AliceBlue
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance22
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.TBoxrem)
        Me.Gbox1.Controls.Add(Me.Label12)
        Me.Gbox1.Controls.Add(Me.TBoxTlp)
        Me.Gbox1.Controls.Add(Me.TBoxalamat)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.BtnUNew)
        Me.Gbox1.Controls.Add(Me.TBoxNama)
        Me.Gbox1.Controls.Add(Me.Label10)
        Me.Gbox1.Controls.Add(Me.TBoxKode)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance23.FontData.SizeInPoints = 12.0!
        Me.Gbox1.HeaderAppearance = Appearance23
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        Me.Gbox1.Location = New System.Drawing.Point(5, 2)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(2)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(972, 222)
        Me.Gbox1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(20, 13)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 14)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Tanggal"
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd-MM-yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(110, 11)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(2)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(136, 20)
        Me.DtpTgl.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(20, 171)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 14)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Keterangan"
        '
        'TBoxrem
        '
        Me.TBoxrem.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxrem.Location = New System.Drawing.Point(110, 169)
        Me.TBoxrem.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxrem.MaxLength = 50
        Me.TBoxrem.Multiline = True
        Me.TBoxrem.Name = "TBoxrem"
        Me.TBoxrem.Size = New System.Drawing.Size(334, 39)
        Me.TBoxrem.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(20, 133)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 14)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Nomor HP"
        '
        'TBoxTlp
        '
        Me.TBoxTlp.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxTlp.Location = New System.Drawing.Point(110, 131)
        Me.TBoxTlp.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxTlp.MaxLength = 12
        Me.TBoxTlp.Name = "TBoxTlp"
        Me.TBoxTlp.Size = New System.Drawing.Size(246, 20)
        Me.TBoxTlp.TabIndex = 4
        '
        'TBoxalamat
        '
        Me.TBoxalamat.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxalamat.Location = New System.Drawing.Point(641, 70)
        Me.TBoxalamat.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxalamat.MaxLength = 50
        Me.TBoxalamat.Multiline = True
        Me.TBoxalamat.Name = "TBoxalamat"
        Me.TBoxalamat.Size = New System.Drawing.Size(308, 40)
        Me.TBoxalamat.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(549, 72)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 14)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Alamat 1"
        '
        'BtnUNew
        '
        Me.BtnUNew.Enabled = False
        Me.BtnUNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnUNew.Location = New System.Drawing.Point(257, 18)
        Me.BtnUNew.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnUNew.Name = "BtnUNew"
        Me.BtnUNew.Size = New System.Drawing.Size(78, 19)
        Me.BtnUNew.TabIndex = 35
        Me.BtnUNew.Text = "Data baru"
        Me.BtnUNew.UseVisualStyleBackColor = False
        '
        'TBoxNama
        '
        Me.TBoxNama.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNama.Location = New System.Drawing.Point(641, 39)
        Me.TBoxNama.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxNama.MaxLength = 30
        Me.TBoxNama.Name = "TBoxNama"
        Me.TBoxNama.Size = New System.Drawing.Size(308, 20)
        Me.TBoxNama.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(548, 41)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 14)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Nama"
        '
        'TBoxKode
        '
        Me.TBoxKode.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxKode.Location = New System.Drawing.Point(110, 39)
        Me.TBoxKode.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxKode.MaxLength = 10
        Me.TBoxKode.Name = "TBoxKode"
        Me.TBoxKode.Size = New System.Drawing.Size(125, 20)
        Me.TBoxKode.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(20, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Kode"
        '
        'Gridsls
        '
        Me.Gridsls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gridsls.DataMember = "DTSls"
        Me.Gridsls.DataSource = Me.DSSls
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Gridsls.DisplayLayout.Appearance = Appearance2
        UltraGridBand1.ColHeaderLines = 2
        Appearance6.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = Appearance6
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 49
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        Appearance7.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance7
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 66
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        Appearance8.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance8
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 186
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance9
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.Width = 104
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        Appearance10.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance10
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn5.Width = 163
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance11
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn6.Width = 160
        Appearance3.TextHAlignAsString = "Left"
        UltraGridColumn7.Header.Appearance = Appearance3
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn7.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DisplayText
        UltraGridColumn7.Width = 142
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7})
        Me.Gridsls.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Gridsls.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Gridsls.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance24.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.BorderColor = System.Drawing.SystemColors.Window
        Me.Gridsls.DisplayLayout.GroupByBox.Appearance = Appearance24
        Appearance25.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Gridsls.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance25
        Me.Gridsls.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance26.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance26.BackColor2 = System.Drawing.SystemColors.Control
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Gridsls.DisplayLayout.GroupByBox.PromptAppearance = Appearance26
        Me.Gridsls.DisplayLayout.MaxColScrollRegions = 1
        Me.Gridsls.DisplayLayout.MaxRowScrollRegions = 1
        Appearance27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Gridsls.DisplayLayout.Override.ActiveCellAppearance = Appearance27
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.ForeColor = System.Drawing.Color.BlueViolet
        Me.Gridsls.DisplayLayout.Override.ActiveRowAppearance = Appearance13
        Me.Gridsls.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Gridsls.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Me.Gridsls.DisplayLayout.Override.CardAreaAppearance = Appearance28
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Appearance14.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Gridsls.DisplayLayout.Override.CellAppearance = Appearance14
        Me.Gridsls.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.Gridsls.DisplayLayout.Override.CellPadding = 0
        Appearance16.FontData.BoldAsString = "False"
        Me.Gridsls.DisplayLayout.Override.EditCellAppearance = Appearance16
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.Gridsls.DisplayLayout.Override.GroupByRowAppearance = Appearance12
        Appearance15.BackColor = System.Drawing.Color.RoyalBlue
        Appearance15.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance15.TextHAlignAsString = "Center"
        Me.Gridsls.DisplayLayout.Override.HeaderAppearance = Appearance15
        Me.Gridsls.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.Gridsls.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Me.Gridsls.DisplayLayout.Override.RowAppearance = Appearance29
        Me.Gridsls.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Gridsls.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.Gridsls.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Gridsls.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Gridsls.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gridsls.Location = New System.Drawing.Point(5, 228)
        Me.Gridsls.Margin = New System.Windows.Forms.Padding(2)
        Me.Gridsls.Name = "Gridsls"
        Me.Gridsls.Size = New System.Drawing.Size(972, 262)
        Me.Gridsls.TabIndex = 180
        '
        'DSSls
        '
        Me.DSSls.DataSetName = "NewDataSet"
        Me.DSSls.Tables.AddRange(New System.Data.DataTable() {Me.DTSls})
        '
        'DTSls
        '
        Me.DTSls.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn5, Me.DataColumn6, Me.DataColumn4, Me.DataColumn7})
        Me.DTSls.TableName = "DTSls"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "No"
        Me.DataColumn1.ColumnName = "DataColumn1"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Kode"
        Me.DataColumn2.ColumnName = "DataColumn2"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Nama"
        Me.DataColumn3.ColumnName = "DataColumn3"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Alamat 1"
        Me.DataColumn5.ColumnName = "Alamat 1"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Nomor HP"
        Me.DataColumn6.ColumnName = "DataColumn6"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Tanggal"
        Me.DataColumn4.ColumnName = "DataColumn4"
        Me.DataColumn4.DataType = GetType(Date)
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Status"
        Me.DataColumn7.ColumnName = "DataColumn7"
        Me.DataColumn7.DataType = GetType(Short)
        Me.DataColumn7.DefaultValue = CType(1S, Short)
        '
        '_FrmSales_Toolbars_Dock_Area_Left
        '
        Me._FrmSales_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmSales_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmSales_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmSales_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSales_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._FrmSales_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmSales_Toolbars_Dock_Area_Left.Name = "_FrmSales_Toolbars_Dock_Area_Left"
        Me._FrmSales_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 490)
        Me._FrmSales_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSales_Toolbars_Dock_Area_Right
        '
        Me._FrmSales_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmSales_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmSales_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmSales_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSales_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(983, 0)
        Me._FrmSales_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmSales_Toolbars_Dock_Area_Right.Name = "_FrmSales_Toolbars_Dock_Area_Right"
        Me._FrmSales_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 490)
        Me._FrmSales_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSales_Toolbars_Dock_Area_Top
        '
        Me._FrmSales_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmSales_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmSales_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmSales_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSales_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmSales_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmSales_Toolbars_Dock_Area_Top.Name = "_FrmSales_Toolbars_Dock_Area_Top"
        Me._FrmSales_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(983, 0)
        Me._FrmSales_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSales_Toolbars_Dock_Area_Bottom
        '
        Me._FrmSales_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmSales_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmSales_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmSales_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSales_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 490)
        Me._FrmSales_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmSales_Toolbars_Dock_Area_Bottom.Name = "_FrmSales_Toolbars_Dock_Area_Bottom"
        Me._FrmSales_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(983, 0)
        Me._FrmSales_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(983, 490)
        Me.Controls.Add(Me.FrmSales_Fill_Panel)
        Me.Controls.Add(Me._FrmSales_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmSales_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmSales_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmSales_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmSales"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Data Customers"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmSales_Fill_Panel.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.Gridsls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTSls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmSales_Fill_Panel As Panel
    Friend WithEvents _FrmSales_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSales_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSales_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSales_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents DSSls As System.Data.DataSet
    Friend WithEvents DTSls As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents ErrProv As ErrorProvider
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents DtpTgl As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents TBoxrem As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TBoxTlp As TextBox
    Friend WithEvents TBoxalamat As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents BtnUNew As Button
    Friend WithEvents TBoxNama As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TBoxKode As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Gridsls As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
