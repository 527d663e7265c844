<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompany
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("TBar")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmCompany_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTPpkp = New System.Windows.Forms.DateTimePicker()
        Me.TBoxPKP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBoxNpwp = New System.Windows.Forms.TextBox()
        Me.DTPtgl = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBoxPerson = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBoxEmail = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TBoxWeb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBoxFax = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBoxTlp = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBoxPos = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBoxalamat = New System.Windows.Forms.TextBox()
        Me.TBoxKota = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBoxNama = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me._FrmCompany_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCompany_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCompany_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmCompany_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCompany_Fill_Panel.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance18.BackColor = System.Drawing.Color.Silver
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.TBarMgr.Appearance = Appearance18
        Me.TBarMgr.DesignerFlags = 0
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
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "TBar"
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance16.Image = Global.WELTEVIK.My.Resources.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance16
        ButtonTool6.SharedPropsInternal.Caption = "New"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        ButtonTool6.SharedPropsInternal.ToolTipText = "New Data"
        Appearance14.Image = Global.WELTEVIK.My.Resources.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance14
        ButtonTool7.SharedPropsInternal.Caption = "Save"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool7.SharedPropsInternal.ToolTipText = "Save Data"
        Appearance15.Image = Global.WELTEVIK.My.Resources.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance15
        ButtonTool8.SharedPropsInternal.Caption = "Delete"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool8.SharedPropsInternal.ToolTipText = "Delete Data"
        Appearance17.Image = Global.WELTEVIK.My.Resources.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ButtonTool9.SharedPropsInternal.Caption = "Print"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool9.SharedPropsInternal.ToolTipText = "Print Data"
        Appearance13.Image = Global.WELTEVIK.My.Resources.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ButtonTool10.SharedPropsInternal.Caption = "Exit"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        ButtonTool10.SharedPropsInternal.ToolTipText = "Exit Form"
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        'FrmCompany_Fill_Panel
        '
        Me.FrmCompany_Fill_Panel.Controls.Add(Me.Gbox1)
        Me.FrmCompany_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmCompany_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCompany_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmCompany_Fill_Panel.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.FrmCompany_Fill_Panel.Name = "FrmCompany_Fill_Panel"
        Me.FrmCompany_Fill_Panel.Size = New System.Drawing.Size(786, 432)
        Me.FrmCompany_Fill_Panel.TabIndex = 8
        '
        'Gbox1
        '
        Appearance19.BackColor = System.Drawing.Color.AliceBlue
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop25Percent
        Me.Gbox1.Appearance = Appearance19
        Me.Gbox1.Controls.Add(Me.Label5)
        Me.Gbox1.Controls.Add(Me.DTPpkp)
        Me.Gbox1.Controls.Add(Me.TBoxPKP)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Controls.Add(Me.TBoxNpwp)
        Me.Gbox1.Controls.Add(Me.DTPtgl)
        Me.Gbox1.Controls.Add(Me.Label8)
        Me.Gbox1.Controls.Add(Me.Label4)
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
        Me.Gbox1.Controls.Add(Me.TBoxNama)
        Me.Gbox1.Controls.Add(Me.Label10)
        Me.Gbox1.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance20.FontData.SizeInPoints = 8.75!
        Me.Gbox1.HeaderAppearance = Appearance20
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Gbox1.Location = New System.Drawing.Point(0, 0)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(786, 432)
        Me.Gbox1.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label5.Location = New System.Drawing.Point(13, 96)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "NPKP"
        '
        'DTPpkp
        '
        Me.DTPpkp.CustomFormat = "MM/dd/yyyy"
        Me.DTPpkp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPpkp.Location = New System.Drawing.Point(473, 95)
        Me.DTPpkp.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.DTPpkp.Name = "DTPpkp"
        Me.DTPpkp.Size = New System.Drawing.Size(128, 22)
        Me.DTPpkp.TabIndex = 5
        '
        'TBoxPKP
        '
        Me.TBoxPKP.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPKP.Location = New System.Drawing.Point(473, 68)
        Me.TBoxPKP.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxPKP.MaxLength = 50
        Me.TBoxPKP.Name = "TBoxPKP"
        Me.TBoxPKP.Size = New System.Drawing.Size(271, 22)
        Me.TBoxPKP.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(13, 68)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "NPWP"
        '
        'TBoxNpwp
        '
        Me.TBoxNpwp.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNpwp.Location = New System.Drawing.Point(142, 67)
        Me.TBoxNpwp.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxNpwp.MaxLength = 50
        Me.TBoxNpwp.Name = "TBoxNpwp"
        Me.TBoxNpwp.Size = New System.Drawing.Size(292, 22)
        Me.TBoxNpwp.TabIndex = 2
        '
        'DTPtgl
        '
        Me.DTPtgl.CustomFormat = "MM/dd/yyyy"
        Me.DTPtgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPtgl.Location = New System.Drawing.Point(142, 40)
        Me.DTPtgl.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.DTPtgl.Name = "DTPtgl"
        Me.DTPtgl.Size = New System.Drawing.Size(128, 22)
        Me.DTPtgl.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label8.Location = New System.Drawing.Point(13, 42)
        Me.Label8.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 16)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Start Efective"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label4.Location = New System.Drawing.Point(13, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "labelGloZone"
        Me.Label4.Size = New System.Drawing.Size(119, 16)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(13, 213)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Contact Person"
        '
        'TBoxPerson
        '
        Me.TBoxPerson.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPerson.Location = New System.Drawing.Point(142, 208)
        Me.TBoxPerson.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxPerson.MaxLength = 250
        Me.TBoxPerson.Name = "TBoxPerson"
        Me.TBoxPerson.Size = New System.Drawing.Size(292, 22)
        Me.TBoxPerson.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label9.Location = New System.Drawing.Point(626, 261)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 16)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "e-mail"
        '
        'TBoxEmail
        '
        Me.TBoxEmail.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxEmail.Location = New System.Drawing.Point(711, 260)
        Me.TBoxEmail.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxEmail.MaxLength = 50
        Me.TBoxEmail.Name = "TBoxEmail"
        Me.TBoxEmail.Size = New System.Drawing.Size(271, 22)
        Me.TBoxEmail.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label13.Location = New System.Drawing.Point(13, 287)
        Me.Label13.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 16)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Website"
        '
        'TBoxWeb
        '
        Me.TBoxWeb.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxWeb.Location = New System.Drawing.Point(142, 286)
        Me.TBoxWeb.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxWeb.MaxLength = 50
        Me.TBoxWeb.Name = "TBoxWeb"
        Me.TBoxWeb.Size = New System.Drawing.Size(292, 22)
        Me.TBoxWeb.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label11.Location = New System.Drawing.Point(13, 260)
        Me.Label11.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 16)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Fax"
        '
        'TBoxFax
        '
        Me.TBoxFax.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxFax.Location = New System.Drawing.Point(142, 259)
        Me.TBoxFax.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxFax.MaxLength = 50
        Me.TBoxFax.Name = "TBoxFax"
        Me.TBoxFax.Size = New System.Drawing.Size(292, 22)
        Me.TBoxFax.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label12.Location = New System.Drawing.Point(13, 235)
        Me.Label12.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 16)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Telephone"
        '
        'TBoxTlp
        '
        Me.TBoxTlp.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxTlp.Location = New System.Drawing.Point(142, 234)
        Me.TBoxTlp.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxTlp.MaxLength = 50
        Me.TBoxTlp.Name = "TBoxTlp"
        Me.TBoxTlp.Size = New System.Drawing.Size(292, 22)
        Me.TBoxTlp.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label7.Location = New System.Drawing.Point(521, 42)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "ruangingwise"
        '
        'TBoxPos
        '
        Me.TBoxPos.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPos.Location = New System.Drawing.Point(622, 39)
        Me.TBoxPos.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxPos.MaxLength = 50
        Me.TBoxPos.Name = "TBoxPos"
        Me.TBoxPos.Size = New System.Drawing.Size(361, 22)
        Me.TBoxPos.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label6.Location = New System.Drawing.Point(13, 123)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Address"
        '
        'TBoxalamat
        '
        Me.TBoxalamat.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxalamat.Location = New System.Drawing.Point(142, 177)
        Me.TBoxalamat.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxalamat.MaxLength = 250
        Me.TBoxalamat.Multiline = True
        Me.TBoxalamat.Name = "TBoxalamat"
        Me.TBoxalamat.Size = New System.Drawing.Size(292, 25)
        Me.TBoxalamat.TabIndex = 19
        '
        'TBoxKota
        '
        Me.TBoxKota.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxKota.Location = New System.Drawing.Point(142, 150)
        Me.TBoxKota.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxKota.MaxLength = 250
        Me.TBoxKota.Name = "TBoxKota"
        Me.TBoxKota.Size = New System.Drawing.Size(292, 22)
        Me.TBoxKota.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label3.Location = New System.Drawing.Point(13, 150)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "City"
        '
        'TBoxNama
        '
        Me.TBoxNama.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxNama.Location = New System.Drawing.Point(142, 13)
        Me.TBoxNama.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TBoxNama.MaxLength = 50
        Me.TBoxNama.Name = "TBoxNama"
        Me.TBoxNama.Size = New System.Drawing.Size(292, 22)
        Me.TBoxNama.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label10.Location = New System.Drawing.Point(13, 177)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Address 2"
        '
        '_FrmCompany_Toolbars_Dock_Area_Left
        '
        Me._FrmCompany_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmCompany_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmCompany_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmCompany_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCompany_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._FrmCompany_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me._FrmCompany_Toolbars_Dock_Area_Left.Name = "_FrmCompany_Toolbars_Dock_Area_Left"
        Me._FrmCompany_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 432)
        Me._FrmCompany_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmCompany_Toolbars_Dock_Area_Right
        '
        Me._FrmCompany_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmCompany_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmCompany_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmCompany_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCompany_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(786, 0)
        Me._FrmCompany_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me._FrmCompany_Toolbars_Dock_Area_Right.Name = "_FrmCompany_Toolbars_Dock_Area_Right"
        Me._FrmCompany_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 432)
        Me._FrmCompany_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        '_FrmCompany_Toolbars_Dock_Area_Top
        '
        Me._FrmCompany_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmCompany_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmCompany_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmCompany_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCompany_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmCompany_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me._FrmCompany_Toolbars_Dock_Area_Top.Name = "_FrmCompany_Toolbars_Dock_Area_Top"
        Me._FrmCompany_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(786, 0)
        Me._FrmCompany_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmCompany_Toolbars_Dock_Area_Bottom
        '
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 432)
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.Name = "_FrmCompany_Toolbars_Dock_Area_Bottom"
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(786, 0)
        Me._FrmCompany_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Beige
        Me.ClientSize = New System.Drawing.Size(786, 432)
        Me.Controls.Add(Me.FrmCompany_Fill_Panel)
        Me.Controls.Add(Me._FrmCompany_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmCompany_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmCompany_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmCompany_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "FrmCompany"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Company"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCompany_Fill_Panel.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmCompany_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmCompany_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmCompany_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmCompany_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmCompany_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBoxPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBoxEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TBoxWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TBoxFax As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBoxTlp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBoxPos As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBoxalamat As System.Windows.Forms.TextBox
    Friend WithEvents TBoxKota As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBoxNama As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTPpkp As System.Windows.Forms.DateTimePicker
    Friend WithEvents TBoxPKP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBoxNpwp As System.Windows.Forms.TextBox
    Friend WithEvents DTPtgl As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
