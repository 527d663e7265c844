' Prepares the FrmSJ entry form and runs its toolbar. On load it applies the group's form rights
' and fills the two form codes. It then gives three lookup tables their columns, reads locations
' from the database, and checks the level-1 setup to decide whether Print is shown. After that it
' binds the lookup combos, including one used as the grid's KD_CAB drop-down. Toolbar clicks are
' routed by tool index to PClear, to Simpan with one of two arguments, to a print form, or to
' closing the form. PClear blanks the entry and the working fields that Load also zeroes.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports MySql.Data.MySqlClient

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    Private myReg As New WELTEVIK
    Private M_User As New WELTEVIKUser
    Private MTra As New WELTEVIKTra
    ''' <summary>
    ''' Set True on load and False by PClear.
    ''' </summary>
    Private isHoliday As Boolean
    Private MCon As MySqlConnection
    Private StrSQL As String
    Private MCom As MySqlCommand
    ''' <summary>
    ''' Address lookup with seven columns, gdg to zona, bound to CboAddr; PClear empties its rows.
    ''' </summary>
    Private DTKons As New System.Data.DataTable
    ''' <summary>
    ''' Location list filled from tlokasi, with kode from falocode and nama from faloname.
    ''' </summary>
    Private DTCons As New System.Data.DataTable
    Private StrCons As String
    ''' <summary>
    ''' The StrofArt strings and the dblQty/dblTotalSisa values below are cleared to "" and 0 by
    ''' both Load and PClear.
    ''' </summary>
    Private StrofArt2 As String
    Private StrofArts As String
    Private StrofArtc As String
    Private StrofArtz As String
    Private StrofArtm As String
    Private StrofArt7 As String
    Private StrofArtat As String
    Private CboLokasi As New Infragistics.Win.UltraWinGrid.UltraCombo
    Private StrofArt6 As String
    Private dblQty3 As Decimal
    Private dblQty4 As Decimal
    Private dblQty5 As Decimal
    Private dblTotalSisa As Decimal
    ''' <summary>
    ''' Set to 0 on load.
    ''' </summary>
    Private intmode As Integer
    ' The table prefix of the location list, the warehouse, and the quantities of the line last
    ' edited.
    Private DataPrev As String = ""
    Private WhsCode As String = ""
    Private Qtyx, Qtyin As Decimal
    Private sisax_qtynw As Boolean

    ' The toolbar's tools, in the order the designer adds them.
    Enum FToolBar
        Nw
        Sv
        Ed
        Pt
        Ex
    End Enum
    ''' <summary>
    ''' Names for True and False, used both for Enabled and for Visible flags.
    ''' </summary>
    Private Class FTBartools
        Public Const Enabled As Boolean = True
        Public Const Disabled As Boolean = False
    End Class
    ' The form's rights module, and the yes/no values of the admin flag and the setup.
    Private Class Cons
        Public Const menu_sj As String = "FrmSJ"
        Public Const constYes As Integer = 1
        Public Const constNo As Integer = 0
    End Class
    ' Hidden lookup: the prompts are named only; read by name from the program's resources, none
    ' shipped, so each reads as Nothing.
    Private Class Prompt
        Public Shared ReadOnly Property tipjurnal As String = My.Resources.ResourceManager.GetString("Prompt.tipjurnal")
        Public Shared ReadOnly Property tipcons As String = My.Resources.ResourceManager.GetString("Prompt.tipcons")
    End Class

    ''' <summary>
    ''' Re-applies the group's rights for this form each time it gains focus, then leaves NEW
    ''' enabled whatever Ps_ap11 holds.
    ''' </summary>
    Private Sub FrmSJ_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        M_User.F_frmrights(Ps_Group, Cons.menu_sj)
        TBarMgr.Tools("NEW").SharedProps.Enabled = FTBartools.Enabled
        If Ps_ap11 = Cons.constYes Then
            TBarMgr.Tools("NEW").SharedProps.Enabled = FTBartools.Enabled
        Else
            TBarMgr.Tools("NEW").SharedProps.Enabled = FTBartools.Enabled
        End If

    End Sub

    ''' <summary>
    ''' Runs once when the form loads; the columns must exist before the combos are bound, because
    ''' the width and hidden settings below index them by position.
    ''' </summary>
    Private Sub FrmSJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        M_User.F_frmrights(Ps_Group, Cons.menu_sj)
        TBarMgr.Tools("SAVE").SharedProps.Enabled = FTBartools.Enabled
        If Ps_ap11 = Cons.constYes Then
            TBarMgr.Tools("DELETE").SharedProps.Enabled = FTBartools.Enabled
        Else
            TBarMgr.Tools("DELETE").SharedProps.Enabled = FTBartools.Enabled
        End If
        TTips.SetToolTip(TBoxNo, Prompt.tipjurnal)
        isHoliday = FTBartools.Enabled
        StrCons = "SJ"
        TBoxCons.Text = MTra.F_formcode(StrCons)
        TBoxCons1.Text = MTra.F_formcode("SJK")
        Dim dcNama As New System.Data.DataColumn
        Dim dcKode As New System.Data.DataColumn
        Dim dcStok As New System.Data.DataColumn
        Dim dcKants As New System.Data.DataColumn
        Dim dcGdg As New System.Data.DataColumn
        Dim dcRak As New System.Data.DataColumn
        Dim dcShelf As New System.Data.DataColumn
        Dim dcBin As New System.Data.DataColumn
        Dim dcLot As New System.Data.DataColumn
        Dim dcExp As New System.Data.DataColumn
        Dim dcZona As New System.Data.DataColumn
        dcKode.ColumnName = "kode"
        dcNama.ColumnName = "nama"
        dcStok.ColumnName = "stok"
        dcKants.ColumnName = "kants"
        ' kants is the only typed column; the other new columns keep the default String type.
        dcKants.DataType = System.Type.GetType("System.Boolean")
        dcGdg.ColumnName = "gdg"
        dcRak.ColumnName = "rak"
        dcShelf.ColumnName = "shelf"
        dcBin.ColumnName = "bin"
        dcLot.ColumnName = "lot"
        dcExp.ColumnName = "exp"
        dcZona.ColumnName = "zona"
        dcKants.DefaultValue = 0
        ' Each DataColumn object is added to exactly one table, since a column cannot belong to
        ' two DataTables at once.
        DTCons.Columns.Add(dcNama)
        DTCons.Columns.Add(dcKode)
        DTAddr.Columns.Add(dcStok)
        DTAddr.Columns.Add(dcKants)
        DTKons.Columns.Add(dcGdg)
        DTKons.Columns.Add(dcRak)
        DTKons.Columns.Add(dcShelf)
        DTKons.Columns.Add(dcBin)
        DTKons.Columns.Add(dcLot)
        DTKons.Columns.Add(dcExp)
        DTKons.Columns.Add(dcZona)
        intmode = 0
        ' Opened inside the Try, so a failed connection is reported by the Catch instead of ending
        ' the load.
        MCon = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            MCon.Open()
            ' The table name is prefixed with DataPrev, and only locations with falokasi '0'
            ' are loaded.
            StrSQL = "Select * from " & DataPrev & "tlokasi where falokasi = '0'"
            MCom = New MySqlCommand(StrSQL, MCon)
            Dim MReader As MySqlDataReader = MCom.ExecuteReader
            While MReader.Read
                Dim rowt As System.Data.DataRow = DTCons.NewRow
                ' IIf evaluates both branches, and a NULL field is stored as "".
                rowt("kode") = IIf(IsDBNull(MReader("falocode")) = True, "", MReader("falocode"))
                rowt("nama") = IIf(IsDBNull(MReader("faloname")) = True, "", MReader("faloname"))
                DTCons.Rows.Add(rowt)
            End While
            MReader.Close()
            If WhsCode.Trim = "" Then
                ' Looked up only while WhsCode is blank, and it starts blank here.
                StrSQL = "select fstatsj from tsetup where falevel='1'"
                MCom = New MySqlCommand(StrSQL, MCon)
                MReader = MCom.ExecuteReader
                While MReader.Read
                    ' Only the first row counts: a NULL fstatsj reads as 0, and 0 < 1 exits,
                    ' leaving Print as it was; a value of 1 or more makes Print visible, then the
                    ' loop exits.
                    If CInt(IIf(IsDBNull(MReader("fstatsj")) = True, Cons.constNo, MReader("fstatsj"))) < Cons.constYes Then
                        Exit While
                    End If
                    TBarMgr.Tools("PRINT").SharedProps.Visible = FTBartools.Enabled
                    Exit While
                End While
                MReader.Close()
                ' If Print is still hidden, the connection is closed early and the setup prompt is
                ' shown; the load then goes on.
                If TBarMgr.Tools("PRINT").SharedProps.Visible = False Then
                    MCon.Close()
                    Dim tanya As DialogResult
                    tanya = MessageBox.Show(Prompt.tipcons)
                End If
            End If
        Catch ex As Exception
            Dim ErrMessage As DialogResult
            ' Any failure in the queries is shown as a message, and the load continues to the
            ' binding below.
            ErrMessage = MessageBox.Show("Error: " & ex.Message)
        End Try
        ' Runs on both the normal and the error path, because the Catch does not rethrow.
        MCon.Close()
        ' DTKons has columns gdg, rak, shelf, bin, lot, exp and zona, indexed 0 to 6. So gdg gets
        ' width 150, rak 550, shelf 120, bin 500 and lot 120, while exp and zona are hidden.
        CboAddr.DataSource = DTKons
        CboAddr.DisplayLayout.Bands(0).Columns(0).Width = 150
        CboAddr.DisplayLayout.Bands(0).Columns(1).Width = 550
        CboAddr.DisplayLayout.Bands(0).Columns(2).Width = 120
        CboAddr.DisplayLayout.Bands(0).Columns(3).Width = 500
        CboAddr.DisplayLayout.Bands(0).Columns(4).Width = 120
        CboAddr.DisplayLayout.Bands(0).Columns(5).Hidden = True
        CboAddr.DisplayLayout.Bands(0).Columns(6).Hidden = True
        ' CboLokasi is created in code rather than placed on the form; it becomes the grid's
        ' drop-down list just below.
        CboLokasi.DataSource = DTAddr
        CboLokasi.DisplayLayout.Bands(0).Columns(0).Width = 120
        ' Band 0 of GridSJ must already have a "KD_CAB" column, or this lookup fails.
        GridSJ.DisplayLayout.Bands(0).Columns("KD_CAB").Style = ColumnStyle.DropDown
        GridSJ.DisplayLayout.Bands(0).Columns("KD_CAB").ValueList = CboLokasi
        ErrProv.Clear()
        StrofArtm = ""
        StrofArt2 = ""
        StrofArt7 = ""
        StrofArts = ""
        StrofArtc = ""
        StrofArtz = ""
        StrofArtat = ""
        StrofArt6 = ""
        dblQty3 = 0
        dblQty4 = 0
        dblQty5 = 0
        dblTotalSisa = 0
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked tool's position: for example, index 3 is FToolBar.Pt and opens
    ''' printing, and index 4 closes the form.
    ''' </summary>
    Private Sub TBarMgr_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        Select Case e.Tool.Index
            Case FToolBar.Nw
                PClear()
            Case FToolBar.Sv
                ' Save and Delete differ only in the argument to Simpan: empty for Save, "True" for
                ' Delete.
                Simpan("")
            Case FToolBar.Ed
                Simpan("True")
            Case FToolBar.Pt
                ' The print form receives the current form code and the Ps_ap11 print flag before
                ' it is shown.
                Dim printform As New FrmSJPrint
                printform.MdiParent = CType(MdiParent, FrmMain)
                printform.strcons = TBoxCons.Text
                printform.intfprint = Ps_ap11
                ' This second assignment replaces the MdiParent set above, so ParentForm is the
                ' parent that takes effect.
                printform.MdiParent = Me.ParentForm
                printform.Show()
            Case FToolBar.Ex
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry: Save on, Delete off, header fields blank, date set to now,
    ''' grid rows and the address lookup emptied.
    ''' </summary>
    Public Sub PClear()
        TBarMgr.Tools("SAVE").SharedProps.Enabled = FTBartools.Enabled
        TBarMgr.Tools("DELETE").SharedProps.Enabled = FTBartools.Disabled
        ErrProv.Clear()
        isHoliday = FTBartools.Disabled
        ' Clearing DTKons rows also empties the CboAddr list it is bound to.
        DTSJ.Rows.Clear()
        DTKons.Rows.Clear()
        CboAddr.Enabled = FTBartools.Enabled
        CboAddr.Text = ""
        TBoxCO.Enabled = FTBartools.Enabled
        TBoxNo.Text = ""
        DtpTgl.Value = Now()
        TBoxKet.Text = ""
        TBoxCO.Text = ""
        TBoxPlat.Text = ""
        StrofArt2 = ""
        StrofArts = ""
        StrofArtc = ""
        StrofArtz = ""
        StrofArtm = ""
        StrofArt7 = ""
        StrofArtat = ""
        StrofArt6 = ""
        dblQty3 = 0
        dblQty4 = 0
        dblQty5 = 0
        ' These values also live on the form, and they are reset here too.
        Qtyx = 0
        Qtyin = 0
        sisax_qtynw = False
        dblTotalSisa = 0
        ' Row selectors are switched back on for the grid's top band.
        GridSJ.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.True
        ' Moves the caret to the number box; the Focus result is not used.
        Dim bol As Boolean = TBoxNo.Focus
    End Sub
End Class
