<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUser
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar(Global.WELTEVIK.My.Resources.mnutoolmenu)
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbaru)
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbarsave)
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbardel)
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbarp)
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbarclose)
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbaru)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbarsave)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbardel)
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbarp)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool(Global.WELTEVIK.My.Resources.mbarclose)
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Tabel", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("usrid")
        Dim AppearanceC1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("usrname")
        Dim AppearanceC2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("indate")
        Dim AppearanceC3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("passw")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("lvl")
        Dim AppearanceC4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Password")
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
        Me.TBarMgr = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmToko_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmToko_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmToko_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._FrmToko_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FrmUser_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.Gbox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NUDShutdown = New System.Windows.Forms.NumericUpDown()
        Me.TBoxPass = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnUNew = New System.Windows.Forms.Button()
        Me.TBoxUserid = New System.Windows.Forms.TextBox()
        Me.TBoxName = New System.Windows.Forms.TextBox()
        Me.LblUusernm = New System.Windows.Forms.Label()
        Me.LblUuserid = New System.Windows.Forms.Label()
        Me.GridUser = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DSUser = New System.Data.DataSet()
        Me.DTUser = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.Ofd = New System.Windows.Forms.OpenFileDialog()
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmUser_Fill_Panel.ClientArea.SuspendLayout()
        Me.FrmUser_Fill_Panel.SuspendLayout()
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbox1.SuspendLayout()
        CType(Me.NUDShutdown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarMgr
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.TBarMgr.Appearance = Appearance1
        Me.TBarMgr.DesignerFlags = 1
        Me.TBarMgr.DockWithinContainer = Me
        Me.TBarMgr.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarMgr.ImageSizeLarge = New System.Drawing.Size(30, 30)
        Me.TBarMgr.LockToolbars = True
        Me.TBarMgr.MdiMergeable = False
        Me.TBarMgr.ShowFullMenusDelay = 500
        Me.TBarMgr.ShowQuickCustomizeButton = False
        Me.TBarMgr.ShowShortcutsInToolTips = True
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = Global.WELTEVIK.My.Resources.mnutoolmenu
        Me.TBarMgr.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = Global.WELTEVIK.My.Resources.gbrnew
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedPropsInternal.Caption = Global.WELTEVIK.My.Resources.mbaru
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F2
        Appearance3.Image = Global.WELTEVIK.My.Resources.gbrsave
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedPropsInternal.Caption = Global.WELTEVIK.My.Resources.mbarsave
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F3
        Appearance4.Image = Global.WELTEVIK.My.Resources.gbrdelete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedPropsInternal.Caption = Global.WELTEVIK.My.Resources.mbardel
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        Appearance5.Image = Global.WELTEVIK.My.Resources.gbrPrint
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool9.SharedPropsInternal.Caption = Global.WELTEVIK.My.Resources.mbarp
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.ShiftF6
        Appearance6.Image = Global.WELTEVIK.My.Resources.gbrexit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool10.SharedPropsInternal.Caption = Global.WELTEVIK.My.Resources.mbarclose
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.ShiftF9
        Me.TBarMgr.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Me.TBarMgr.UseLargeImagesOnToolbar = True
        '
        '_FrmToko_Toolbars_Dock_Area_Top
        '
        Me._FrmToko_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmToko_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmToko_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmToko_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmToko_Toolbars_Dock_Area_Top.Name = "_FrmToko_Toolbars_Dock_Area_Top"
        Me._FrmToko_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(492, 43)
        Me._FrmToko_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarMgr
        '
        '_FrmToko_Toolbars_Dock_Area_Bottom
        '
        Me._FrmToko_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmToko_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmToko_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 341)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Name = "_FrmToko_Toolbars_Dock_Area_Bottom"
        Me._FrmToko_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(492, 0)
        Me._FrmToko_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarMgr
        '
        '_FrmToko_Toolbars_Dock_Area_Left
        '
        Me._FrmToko_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmToko_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmToko_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 43)
        Me._FrmToko_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmToko_Toolbars_Dock_Area_Left.Name = "_FrmToko_Toolbars_Dock_Area_Left"
        Me._FrmToko_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 298)
        Me._FrmToko_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarMgr
        '
        '_FrmToko_Toolbars_Dock_Area_Right
        '
        Me._FrmToko_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmToko_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Silver
        Me._FrmToko_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmToko_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmToko_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(492, 43)
        Me._FrmToko_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(0)
        Me._FrmToko_Toolbars_Dock_Area_Right.Name = "_FrmToko_Toolbars_Dock_Area_Right"
        Me._FrmToko_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 298)
        Me._FrmToko_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarMgr
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'FrmUser_Fill_Panel
        '
        '
        'FrmUser_Fill_Panel.ClientArea
        '
        Me.FrmUser_Fill_Panel.ClientArea.Controls.Add(Me.Gbox1)
        Me.FrmUser_Fill_Panel.ClientArea.Controls.Add(Me.GridUser)
        Me.FrmUser_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmUser_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmUser_Fill_Panel.Location = New System.Drawing.Point(0, 43)
        Me.FrmUser_Fill_Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.FrmUser_Fill_Panel.Name = "FrmUser_Fill_Panel"
        Me.FrmUser_Fill_Panel.Size = New System.Drawing.Size(492, 298)
        Me.FrmUser_Fill_Panel.TabIndex = 4
        '
        'Gbox1
        '
        Me.Gbox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.AliceBlue
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalRight
        Me.Gbox1.Appearance = Appearance7
        Me.Gbox1.Controls.Add(Me.Label2)
        Me.Gbox1.Controls.Add(Me.NUDShutdown)
        Me.Gbox1.Controls.Add(Me.TBoxPass)
        Me.Gbox1.Controls.Add(Me.Label1)
        Me.Gbox1.Controls.Add(Me.BtnUNew)
        Me.Gbox1.Controls.Add(Me.TBoxUserid)
        Me.Gbox1.Controls.Add(Me.TBoxName)
        Me.Gbox1.Controls.Add(Me.LblUusernm)
        Me.Gbox1.Controls.Add(Me.LblUuserid)
        Appearance8.FontData.SizeInPoints = 9.0!
        Me.Gbox1.HeaderAppearance = Appearance8
        Me.Gbox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Gbox1.Location = New System.Drawing.Point(2, 3)
        Me.Gbox1.Margin = New System.Windows.Forms.Padding(0)
        Me.Gbox1.Name = "Gbox1"
        Me.Gbox1.Size = New System.Drawing.Size(490, 154)
        Me.Gbox1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label2.Location = New System.Drawing.Point(14, 145)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "time for auto logout (minutes) {1-10}"
        Me.Label2.Visible = False
        '
        'NUDShutdown
        '
        Me.NUDShutdown.BackColor = System.Drawing.Color.Honeydew
        Me.NUDShutdown.Location = New System.Drawing.Point(288, 142)
        Me.NUDShutdown.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDShutdown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDShutdown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDShutdown.Name = "NUDShutdown"
        Me.NUDShutdown.Size = New System.Drawing.Size(44, 20)
        Me.NUDShutdown.TabIndex = 57
        Me.NUDShutdown.Visible = False
        '
        'TBoxPass
        '
        Me.TBoxPass.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxPass.Location = New System.Drawing.Point(288, 18)
        Me.TBoxPass.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxPass.MaxLength = 19
        Me.TBoxPass.Name = "TBoxPass"
        Me.TBoxPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(88)
        Me.TBoxPass.Size = New System.Drawing.Size(140, 20)
        Me.TBoxPass.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label1.Location = New System.Drawing.Point(232, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Password"
        '
        'BtnUNew
        '
        Me.BtnUNew.Enabled = False
        Me.BtnUNew.ForeColor = System.Drawing.Color.Blue
        Me.BtnUNew.Location = New System.Drawing.Point(192, 92)
        Me.BtnUNew.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnUNew.Name = "BtnUNew"
        Me.BtnUNew.Size = New System.Drawing.Size(80, 20)
        Me.BtnUNew.TabIndex = 54
        Me.BtnUNew.Text = "&New User"
        Me.BtnUNew.UseVisualStyleBackColor = True
        '
        'TBoxUserid
        '
        Me.TBoxUserid.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxUserid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TBoxUserid.Location = New System.Drawing.Point(88, 18)
        Me.TBoxUserid.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxUserid.MaxLength = 25
        Me.TBoxUserid.Name = "TBoxUserid"
        Me.TBoxUserid.Size = New System.Drawing.Size(140, 20)
        Me.TBoxUserid.TabIndex = 1
        '
        'TBoxName
        '
        Me.TBoxName.BackColor = System.Drawing.Color.Honeydew
        Me.TBoxName.Location = New System.Drawing.Point(88, 55)
        Me.TBoxName.Margin = New System.Windows.Forms.Padding(2)
        Me.TBoxName.MaxLength = 60
        Me.TBoxName.Name = "TBoxName"
        Me.TBoxName.Size = New System.Drawing.Size(344, 20)
        Me.TBoxName.TabIndex = 2
        '
        'LblUusernm
        '
        Me.LblUusernm.AutoSize = True
        Me.LblUusernm.BackColor = System.Drawing.Color.Transparent
        Me.LblUusernm.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUusernm.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblUusernm.Location = New System.Drawing.Point(14, 51)
        Me.LblUusernm.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblUusernm.Name = "LblUusernm"
        Me.LblUusernm.Size = New System.Drawing.Size(70, 13)
        Me.LblUusernm.TabIndex = 53
        Me.LblUusernm.Text = "user name"
        '
        'LblUuserid
        '
        Me.LblUuserid.AutoSize = True
        Me.LblUuserid.BackColor = System.Drawing.Color.Transparent
        Me.LblUuserid.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUuserid.ForeColor = System.Drawing.Color.SlateBlue
        Me.LblUuserid.Location = New System.Drawing.Point(14, 14)
        Me.LblUuserid.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblUuserid.Name = "LblUuserid"
        Me.LblUuserid.Size = New System.Drawing.Size(42, 13)
        Me.LblUuserid.TabIndex = 50
        Me.LblUuserid.Text = "UserId"
        '
        'GridUser
        '
        Me.GridUser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridUser.DataMember = "Tabel"
        Me.GridUser.DataSource = Me.DSUser
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridUser.DisplayLayout.Appearance = Appearance9
        UltraGridBand1.ColHeaderLines = 2
        AppearanceC1.TextHAlignAsString = "Left"
        UltraGridColumn1.Header.Appearance = AppearanceC1
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridColumn1.Width = 100
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AppearanceC2.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = AppearanceC2
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        AppearanceC3.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = AppearanceC3
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.Width = 120
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn4.Hidden = True
        AppearanceC4.TextHAlignAsString = "Left"
        UltraGridColumn5.Header.Appearance = AppearanceC4
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn5.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.ComboBoxList
        UltraGridColumn5.Width = 32
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn6.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6})
        UltraGridBand1.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.Default
        Me.GridUser.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridUser.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridUser.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        Appearance10.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.GridUser.DisplayLayout.GroupByBox.Appearance = Appearance10
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridUser.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance11
        Me.GridUser.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance12.BackColor2 = System.Drawing.SystemColors.Control
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalEtched
        Appearance12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridUser.DisplayLayout.GroupByBox.PromptAppearance = Appearance12
        Me.GridUser.DisplayLayout.MaxColScrollRegions = 1
        Me.GridUser.DisplayLayout.MaxRowScrollRegions = 1
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.ForeColor = System.Drawing.Color.Indigo
        Me.GridUser.DisplayLayout.Override.ActiveCellAppearance = Appearance13
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(211, Byte), Integer))
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.ForeColor = System.Drawing.Color.Indigo
        Me.GridUser.DisplayLayout.Override.ActiveRowAppearance = Appearance14
        Me.GridUser.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.GridUser.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Me.GridUser.DisplayLayout.Override.CardAreaAppearance = Appearance15
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance16.BorderColor = System.Drawing.Color.Black
        Appearance16.TextTrimming = Infragistics.Win.TextTrimming.None
        Me.GridUser.DisplayLayout.Override.CellAppearance = Appearance16
        Me.GridUser.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridUser.DisplayLayout.Override.CellPadding = 2
        Appearance17.FontData.BoldAsString = "True"
        Me.GridUser.DisplayLayout.Override.EditCellAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.GridUser.DisplayLayout.Override.GroupByRowAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.Color.RoyalBlue
        Appearance19.BackColor2 = System.Drawing.Color.CornflowerBlue
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.PaleGoldenrod
        Appearance19.TextHAlignAsString = "Left"
        Me.GridUser.DisplayLayout.Override.HeaderAppearance = Appearance19
        Me.GridUser.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridUser.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance20.BorderColor = System.Drawing.Color.Transparent
        Me.GridUser.DisplayLayout.Override.RowAppearance = Appearance20
        Me.GridUser.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Appearance21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridUser.DisplayLayout.Override.TemplateAddRowAppearance = Appearance21
        Me.GridUser.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridUser.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridUser.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridUser.Location = New System.Drawing.Point(4, 162)
        Me.GridUser.Margin = New System.Windows.Forms.Padding(2)
        Me.GridUser.Name = "GridUser"
        Me.GridUser.Size = New System.Drawing.Size(484, 130)
        Me.GridUser.TabIndex = 60
        '
        'DSUser
        '
        Me.DSUser.DataSetName = "DSUser"
        Me.DSUser.Tables.AddRange(New System.Data.DataTable() {Me.DTUser})
        '
        'DTUser
        '
        Me.DTUser.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn7, Me.DataColumn4, Me.DataColumn5})
        Me.DTUser.TableName = "Tabel"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "User ID"
        Me.DataColumn1.ColumnName = "usrid"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "UserId"
        Me.DataColumn2.ColumnName = "usrname"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "user name"
        Me.DataColumn3.ColumnName = "indate"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "passw"
        Me.DataColumn7.DataType = GetType(String)
        Me.DataColumn7.DefaultValue = ""
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "LVL"
        Me.DataColumn4.ColumnName = "lvl"
        Me.DataColumn4.DataType = GetType(Short)
        Me.DataColumn4.DefaultValue = CType(0, Short)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Password"
        '
        'Ofd
        '
        Me.Ofd.Filter = "TXT|*.txt"
        Me.Ofd.Title = "Open Text"
        '
        'FrmUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(5.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 341)
        Me.Controls.Add(Me.FrmUser_Fill_Panel)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._FrmToko_Toolbars_Dock_Area_Top)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmUser"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Tabel"
        CType(Me.TBarMgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmUser_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.FrmUser_Fill_Panel.ResumeLayout(False)
        CType(Me.Gbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbox1.ResumeLayout(False)
        Me.Gbox1.PerformLayout()
        CType(Me.NUDShutdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmUser_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TBoxPass As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnUNew As System.Windows.Forms.Button
    Friend WithEvents TBoxUserid As System.Windows.Forms.TextBox
    Friend WithEvents TBoxName As System.Windows.Forms.TextBox
    Friend WithEvents LblUusernm As System.Windows.Forms.Label
    Friend WithEvents LblUuserid As System.Windows.Forms.Label
    Friend WithEvents GridUser As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DSUser As System.Data.DataSet
    Friend WithEvents DTUser As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents _FrmToko_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmToko_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmToko_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmToko_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NUDShutdown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ofd As System.Windows.Forms.OpenFileDialog
End Class
