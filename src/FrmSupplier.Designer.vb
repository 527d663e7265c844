Partial Class FrmSupplier
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("TBase")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBNew")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBSave")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBDelete")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBPrint")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBExit")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBNew")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBSave")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBDelete")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBPrint")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TBExit")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Table", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kode")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nama")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Alamat")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kota")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Phone")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Fax")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Email")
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
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmSupplier_Fill_Panel = New System.Windows.Forms.Panel
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DtpTgl = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.TBoxNegara = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TBoxPerson = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TBoxEmail = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TBoxWeb = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TBoxFax = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TBoxTlp = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TBoxPos = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TBoxalamat = New System.Windows.Forms.TextBox
        Me.TBoxKota = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.BtnUNew = New System.Windows.Forms.Button
        Me.TBoxNama = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TBoxKode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GridSupplier = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DSSup = New System.Data.DataSet
        Me.DTSup = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me._FrmSupplier_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmSupplier_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmSupplier_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        DirectCast(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmSupplier_Fill_Panel.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.GridSupplier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTSup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(48, 48)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16})
        UltraToolbar1.Text = "TBase"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance3.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool11.SharedPropsInternal.Caption = "TBNew"
        ButtonTool11.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Appearance4.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool2.SharedPropsInternal.Caption = "TBSave"
        ButtonTool2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Appearance5.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool3.SharedPropsInternal.Caption = "TBDelete"
        ButtonTool3.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Appearance6.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool4.SharedPropsInternal.Caption = "TBPrint"
        ButtonTool4.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Appearance7.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool5.SharedPropsInternal.Caption = "TBExit"
        ButtonTool5.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        'FrmSupplier_Fill_Panel
        '
        Me.FrmSupplier_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmSupplier_Fill_Panel.Controls.Add(Me.GridSupplier)
        Me.FrmSupplier_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmSupplier_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSupplier_Fill_Panel.Location = New System.Drawing.Point(0, 31)
        Me.FrmSupplier_Fill_Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.FrmSupplier_Fill_Panel.Name = "FrmSupplier_Fill_Panel"
        Me.FrmSupplier_Fill_Panel.Size = New System.Drawing.Size(1008, 573)
        Me.FrmSupplier_Fill_Panel.TabIndex = 81
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Appearance2.BackColor = System.Drawing.Color.AliceBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Gbox1.Appearance = Appearance2
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.DtpTgl)
        Me.Gbox1.Controls.Add(Me.Label4)
        Me.Gbox1.Controls.Add(Me.TBoxNegara)
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.TBoxPerson)
        Me.Gbox1.Controls.Add(Me.Label9)
        Me.Gbox1.Controls.Add(Me.TBoxEmail)
        Me.Gbox1.Controls.Add(Me.Label13)
        Me.Gbox1.Controls.Add(Me.TBoxWeb)
        Me.Gbox1.Controls.Add(Me.Label11)
        Me.Gbox1.Controls.Add(Me.TBoxFax)
        Me.Gbox1.Controls.Add(Me.Label12)
        Me.Gbox1.Controls.Add(Me.TBoxTlp)
        Me.Gbox1.Controls.Add(Me.Label7)
        Me.Gbox1.Controls.Add(Me.TBoxPos)
        Me.Gbox1.Controls.Add(Me.Label6)
        Me.Gbox1.Controls.Add(Me.TBoxalamat)
        Me.Gbox1.Controls.Add(Me.TBoxKota)
        Me.Gbox1.Controls.Add(Me.Label3)
        Me.Gbox1.Controls.Add(Me.BtnUNew)
        Me.Gbox1.Controls.Add(Me.TBoxNama)
        Me.Gbox1.Controls.Add(Me.Label10)
        Me.Gbox1.Controls.Add(Me.TBoxKode)
        Me.Gbox1.Controls.Add(Me.Label1)
        Appearance8.FontData.SizeInPoints = 11.0!
        Me.Gbox1.HeaderAppearance = Appearance8
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Gbox1.Location = New System.Drawing.Point(14, 8)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(640, 424)
        Me.Gbox1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(366, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 17)
        Me.Label5.TabIndex = 543
        Me.Label5.Text = "Tgl Entry"
        '
        'DtpTgl
        '
        Me.DtpTgl.CustomFormat = "dd MMMM yyyy"
        Me.DtpTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTgl.Location = New System.Drawing.Point(440, 21)
        Me.DtpTgl.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpTgl.Name = "DtpTgl"
        Me.DtpTgl.Size = New System.Drawing.Size(166, 22)
        Me.DtpTgl.TabIndex = 542
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(186, 167)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 17)
        Me.Label4.TabIndex = 541
        Me.Label4.Text = "Negara/Kota"
        '
        'TBoxNegara
        '
        Me.TBoxNegara.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNegara.Location = New System.Drawing.Point(272, 160)
        Me.TBoxNegara.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNegara.MaxLength = 30
        Me.TBoxNegara.Name = "TBoxNegara"
        Me.TBoxNegara.Size = New System.Drawing.Size(156, 22)
        Me.TBoxNegara.TabIndex = 536
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(183, 298)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.TabIndex = 539
        Me.Label2.Text = "Contact Person"
        '
        'TBoxPerson
        '
        Me.TBoxPerson.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPerson.Location = New System.Drawing.Point(272, 290)
        Me.TBoxPerson.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPerson.MaxLength = 50
        Me.TBoxPerson.Name = "TBoxPerson"
        Me.TBoxPerson.Size = New System.Drawing.Size(244, 22)
        Me.TBoxPerson.TabIndex = 530
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(231, 321)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 17)
        Me.Label9.TabIndex = 537
        Me.Label9.Text = "Email"
        '
        'TBoxEmail
        '
        Me.TBoxEmail.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxEmail.Location = New System.Drawing.Point(272, 314)
        Me.TBoxEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxEmail.MaxLength = 80
        Me.TBoxEmail.Name = "TBoxEmail"
        Me.TBoxEmail.Size = New System.Drawing.Size(244, 22)
        Me.TBoxEmail.TabIndex = 531
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label13.Location = New System.Drawing.Point(232, 344)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 17)
        Me.Label13.TabIndex = 535
        Me.Label13.Text = "Web"
        '
        'TBoxWeb
        '
        Me.TBoxWeb.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxWeb.Location = New System.Drawing.Point(272, 337)
        Me.TBoxWeb.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxWeb.MaxLength = 50
        Me.TBoxWeb.Name = "TBoxWeb"
        Me.TBoxWeb.Size = New System.Drawing.Size(244, 22)
        Me.TBoxWeb.TabIndex = 532
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(245, 367)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 17)
        Me.Label11.TabIndex = 533
        Me.Label11.Text = "Fax"
        '
        'TBoxFax
        '
        Me.TBoxFax.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxFax.Location = New System.Drawing.Point(272, 360)
        Me.TBoxFax.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxFax.MaxLength = 20
        Me.TBoxFax.Name = "TBoxFax"
        Me.TBoxFax.Size = New System.Drawing.Size(244, 22)
        Me.TBoxFax.TabIndex = 533
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(231, 390)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 17)
        Me.Label12.TabIndex = 531
        Me.Label12.Text = "Phone"
        '
        'TBoxTlp
        '
        Me.TBoxTlp.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxTlp.Location = New System.Drawing.Point(272, 383)
        Me.TBoxTlp.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxTlp.MaxLength = 20
        Me.TBoxTlp.Name = "TBoxTlp"
        Me.TBoxTlp.Size = New System.Drawing.Size(244, 22)
        Me.TBoxTlp.TabIndex = 534
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label7.Location = New System.Drawing.Point(145, 252)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 17)
        Me.Label7.TabIndex = 529
        Me.Label7.Text = "Pos/Telp/Fax/Email"
        '
        'TBoxPos
        '
        Me.TBoxPos.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPos.Location = New System.Drawing.Point(272, 244)
        Me.TBoxPos.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxPos.MaxLength = 10
        Me.TBoxPos.Name = "TBoxPos"
        Me.TBoxPos.Size = New System.Drawing.Size(106, 22)
        Me.TBoxPos.TabIndex = 528
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(244, 198)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 17)
        Me.Label6.TabIndex = 533
        Me.Label6.Text = "Kota"
        '
        'TBoxalamat
        '
        Me.TBoxalamat.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxalamat.Location = New System.Drawing.Point(272, 69)
        Me.TBoxalamat.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxalamat.MaxLength = 100
        Me.TBoxalamat.Multiline = True
        Me.TBoxalamat.Name = "TBoxalamat"
        Me.TBoxalamat.Size = New System.Drawing.Size(347, 84)
        Me.TBoxalamat.TabIndex = 525
        '
        'TBoxKota
        '
        Me.TBoxKota.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKota.Location = New System.Drawing.Point(272, 191)
        Me.TBoxKota.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKota.MaxLength = 50
        Me.TBoxKota.Name = "TBoxKota"
        Me.TBoxKota.Size = New System.Drawing.Size(156, 22)
        Me.TBoxKota.TabIndex = 527
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(231, 71)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 17)
        Me.Label3.TabIndex = 540
        Me.Label3.Text = "Alamat"
        '
        'BtnUNew
        '
        Me.BtnUNew.Enabled = False
        Me.BtnUNew.ForeColor = System.Drawing.Color.BlueViolet
        Me.BtnUNew.Location = New System.Drawing.Point(544, 380)
        Me.BtnUNew.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnUNew.Name = "BtnUNew"
        Me.BtnUNew.Size = New System.Drawing.Size(75, 26)
        Me.BtnUNew.TabIndex = 500
        Me.BtnUNew.Text = "Unit New"
        Me.BtnUNew.UseVisualStyleBackColor = False
        '
        'TBoxNama
        '
        Me.TBoxNama.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNama.Location = New System.Drawing.Point(272, 47)
        Me.TBoxNama.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxNama.MaxLength = 50
        Me.TBoxNama.Name = "TBoxNama"
        Me.TBoxNama.Size = New System.Drawing.Size(346, 22)
        Me.TBoxNama.TabIndex = 524
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(224, 50)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 17)
        Me.Label10.TabIndex = 538
        Me.Label10.Text = "Nama"
        '
        'TBoxKode
        '
        Me.TBoxKode.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxKode.Enabled = False
        Me.TBoxKode.Location = New System.Drawing.Point(272, 21)
        Me.TBoxKode.Margin = New System.Windows.Forms.Padding(4)
        Me.TBoxKode.MaxLength = 5
        Me.TBoxKode.Name = "TBoxKode"
        Me.TBoxKode.Size = New System.Drawing.Size(77, 22)
        Me.TBoxKode.TabIndex = 523
        Me.TTips.SetToolTip(Me.TBoxKode, "Masukkan Sandi [5] karakter")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(230, 23)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.TabIndex = 522
        Me.Label1.Text = "KODE"
        '
        'GridSupplier
        '
        Me.GridSupplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GridSupplier.DataMember = "Table"
        Me.GridSupplier.DataSource = Me.DSSup
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridSupplier.DisplayLayout.Appearance = Appearance9
        UltraGridBand1.ColHeaderLines = 2
        Appearance11.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance11
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Width = 50
        Appearance12.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance12
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn3.Width = 234
        Appearance13.TextHAlignAsString = "Left"
        UltraGridColumn4.Header.Appearance = Appearance13
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn4.Width = 165
        Appearance14.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = Appearance14
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn5.Width = 129
        Appearance15.TextHAlignAsString = "Left"
        UltraGridColumn6.Header.Appearance = Appearance15
        UltraGridColumn6.Header.VisiblePosition = 4
        UltraGridColumn6.Width = 125
        Appearance16.TextHAlignAsString = "Left"
        UltraGridColumn7.Header.Appearance = Appearance16
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn7.Width = 150
        Appearance17.TextHAlignAsString = "Left"
        UltraGridColumn8.Header.Appearance = Appearance17
        UltraGridColumn8.Header.VisiblePosition = 6
        UltraGridColumn8.Width = 150
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        Me.GridSupplier.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridSupplier.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridSupplier.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance18.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.GridSupplier.DisplayLayout.GroupByBox.Appearance = Appearance18
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridSupplier.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance19
        Me.GridSupplier.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridSupplier.DisplayLayout.GroupByBox.PromptAppearance = Appearance20
        Me.GridSupplier.DisplayLayout.MaxColScrollRegions = 1
        Me.GridSupplier.DisplayLayout.MaxRowScrollRegions = 1
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridSupplier.DisplayLayout.Override.ActiveCellAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.FontData.BoldAsString = "False"
        Appearance22.ForeColor = System.Drawing.Color.BlueViolet
        Me.GridSupplier.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.GridSupplier.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridSupplier.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dashed
        Me.GridSupplier.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dashed
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Me.GridSupplier.DisplayLayout.Override.CardAreaAppearance = Appearance23
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Appearance24.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridSupplier.DisplayLayout.Override.CellAppearance = Appearance24
        Me.GridSupplier.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridSupplier.DisplayLayout.Override.CellPadding = 0
        Appearance25.FontData.BoldAsString = "False"
        Me.GridSupplier.DisplayLayout.Override.EditCellAppearance = Appearance25
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.GridSupplier.DisplayLayout.Override.GroupByRowAppearance = Appearance26
        Appearance27.BackColor = System.Drawing.Color.RoyalBlue
        Appearance27.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "False"
        Appearance27.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance27.TextHAlignAsString = "Center"
        Me.GridSupplier.DisplayLayout.Override.HeaderAppearance = Appearance27
        Me.GridSupplier.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Me.GridSupplier.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Windows7
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Me.GridSupplier.DisplayLayout.Override.RowAppearance = Appearance28
        Me.GridSupplier.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridSupplier.DisplayLayout.Override.TemplateAddRowAppearance = Appearance29
        Me.GridSupplier.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.None
        Me.GridSupplier.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridSupplier.Font = New System.Drawing.Font("Times New Roman", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridSupplier.Location = New System.Drawing.Point(2, 438)
        Me.GridSupplier.Margin = New System.Windows.Forms.Padding(4)
        Me.GridSupplier.Name = "GridSupplier"
        Me.GridSupplier.Size = New System.Drawing.Size(1005, 133)
        Me.GridSupplier.TabIndex = 1
        '
        'DSSup
        '
        Me.DSSup.DataSetName = "NewDataSet"
        Me.DSSup.Tables.AddRange(New System.Data.DataTable() {Me.DTSup})
        '
        'DTSup
        '
        Me.DTSup.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7})
        Me.DTSup.TableName = "Table"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Kode"
        Me.DataColumn1.ColumnName = "Kode"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Nama"
        Me.DataColumn2.ColumnName = "Nama"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Nama"
        Me.DataColumn3.ColumnName = "Alamat"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Contact Person"
        Me.DataColumn4.ColumnName = "Kota"
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Phone"
        Me.DataColumn5.ColumnName = "Phone"
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Fax"
        Me.DataColumn6.ColumnName = "Fax"
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Negara/Kota"
        Me.DataColumn7.ColumnName = "Email"
        '
        '_FrmSupplier_Toolbars_Dock_Area_Left
        '
        Me._FrmSupplier_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmSupplier_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmSupplier_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmSupplier_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSupplier_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._FrmSupplier_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmSupplier_Toolbars_Dock_Area_Left.Name = "_FrmSupplier_Toolbars_Dock_Area_Left"
        Me._FrmSupplier_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 573)
        Me._FrmSupplier_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSupplier_Toolbars_Dock_Area_Right
        '
        Me._FrmSupplier_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmSupplier_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmSupplier_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmSupplier_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSupplier_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1008, 31)
        Me._FrmSupplier_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmSupplier_Toolbars_Dock_Area_Right.Name = "_FrmSupplier_Toolbars_Dock_Area_Right"
        Me._FrmSupplier_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 573)
        Me._FrmSupplier_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSupplier_Toolbars_Dock_Area_Top
        '
        Me._FrmSupplier_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmSupplier_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmSupplier_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmSupplier_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSupplier_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmSupplier_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmSupplier_Toolbars_Dock_Area_Top.Name = "_FrmSupplier_Toolbars_Dock_Area_Top"
        Me._FrmSupplier_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1008, 31)
        Me._FrmSupplier_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmSupplier_Toolbars_Dock_Area_Bottom
        '
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 604)
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(2)
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.Name = "_FrmSupplier_Toolbars_Dock_Area_Bottom"
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1008, 0)
        Me._FrmSupplier_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmSupplier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 604)
        Me.Controls.Add(Me.FrmSupplier_Fill_Panel)
        Me.Controls.Add(Me._FrmSupplier_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmSupplier_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmSupplier_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmSupplier_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmSupplier"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Supplier"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmSupplier_Fill_Panel.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.GridSupplier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTSup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
