' Sets up and resets the FrmKeluar form. On load it applies user rights to the toolbar, fills the
' two form-code boxes, and builds three lookup tables from mp_eksternal over one MySQL connection.
' It then binds those tables to the combos and to the grid's nm_id drop-down. Activation and focus
' events re-apply focus and toolbar state, toolbar clicks are dispatched by tool position, and
' PClear returns every input, grid row and StRKe string to its blank state. The fields hold the
' lookup tables, the connection and command reused by each query, and the StatusOnForm flag that
' Load and PClear both reset to False.
Imports Infragistics.Win.UltraWinToolbars
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim with As New gives each of the four DataTables its own instance; CboPilihKe is created in
    ''' code rather than placed on the form, and serves as the grid's value list.
    ''' </summary>
    Dim DtPilihbox, DtPilihke, DtPilihe, DtPilihe1 As New DataTable, CboPilihKe As New UltraCombo
    ''' <summary>
    ''' con, command and Str are reused by every query in Load; db_name is appended directly after
    ''' the table name in each of those queries.
    ''' </summary>
    Dim StatusOnForm As Boolean, CentralizedControl As String, con As MySqlConnection, Str As String, command As MySqlCommand, db_name As String = ""
    Dim UserLevel As String = "", StRKe1, StRKe2, StrKe3, StRKe4, StRKe5, StRKe6 As String

#Region "Load Form Statement "
    ''' <summary>
    ''' Runs each time the form becomes active, so the cursor returns to TBoxNo after switching back
    ''' from another window.
    ''' </summary>
    Private Sub FrmKeluar_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        TBoxNo.Focus()
    End Sub

    ''' <summary>
    ''' Repeats the rights and toolbar logic from Load, so the save and new tools are set again
    ''' whenever the form regains focus.
    ''' </summary>
    Private Sub FrmKeluar_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        duser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools.Item("save").SharedProps.Enabled = True
        If Ps_ap11 = 1 Then
            TBarMgr.Tools.Item("new").SharedProps.Enabled = False
        Else
            TBarMgr.Tools.Item("new").SharedProps.Enabled = True
        End If
    End Sub

    Private Sub FrmKeluar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The save tool is forced on after F_frmrights runs, whatever rights that call set.
        duser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools.Item("save").SharedProps.Enabled = True
        ' When Ps_ap11 is 1, Clear stays disabled until PClear runs.
        If Ps_ap11 = 1 Then TBarMgr.Tools.Item("new").SharedProps.Enabled = False Else TBarMgr.Tools.Item("new").SharedProps.Enabled = True

        TTips.SetToolTip(TBoxNo, "Shift+Enter untuk mencari data saat Search")
        StatusOnForm = False
        ' This key is passed to F_formcode for TBoxCons, while TBoxCons1 uses the fixed key "Tr".
        CentralizedControl = "Out"
        TBoxCons.Text = DMTrans.F_formcode(CentralizedControl)
        TBoxCons1.Text = DMTrans.F_formcode("Tr")

        Dim DataColumn1 As New DataColumn
        Dim DataColumn2 As New DataColumn
        Dim DataColumn3 As New DataColumn
        Dim DataColumn4 As New DataColumn
        Dim DataColumn5 As New DataColumn
        Dim DataColumn6 As New DataColumn
        Dim DataColumn7 As New DataColumn
        Dim DataColumn8 As New DataColumn
        ' Rows are later written by position, not by name. In DtPilihbox the first column (Pilih)
        ' receives e_id and the second (NoUrut) receives Ke; DtPilihe and DtPilihe1 likewise take
        ' e_id into Pilih and Ke into e_id.
        DataColumn2.ColumnName = "NoUrut"
        DataColumn1.ColumnName = "Pilih"
        DataColumn3.ColumnName = "ke_id"
        DataColumn4.ColumnName = "ke"
        DataColumn4.DataType = System.Type.GetType("System.String")
        DataColumn6.ColumnName = "e_id"
        DataColumn5.ColumnName = "Pilih"
        DataColumn8.ColumnName = "e_id"
        DataColumn7.ColumnName = "Pilih"
        DataColumn4.DefaultValue = 0
        DtPilihbox.Columns.Add(DataColumn1)
        DtPilihbox.Columns.Add(DataColumn2)
        ' DtPilihke gets its two columns here but no rows in this method, so CboPilihKe starts out
        ' bound to an empty table.
        DtPilihke.Columns.Add(DataColumn3)
        DtPilihke.Columns.Add(DataColumn4)
        DtPilihe.Columns.Add(DataColumn5)
        DtPilihe.Columns.Add(DataColumn6)
        DtPilihe1.Columns.Add(DataColumn7)
        DtPilihe1.Columns.Add(DataColumn8)


        con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            con.Open()
            Str = "SELECT e_id, Ke  FROM mp_eksternal" & db_name & ""
            command = New MySqlCommand(Str, con)
            Dim Reader As MySqlDataReader = command.ExecuteReader
            Do While Reader.Read
                Dim CRow As DataRow = DtPilihbox.NewRow
                ' DBNull is replaced by an empty string, so no lookup row holds DBNull.
                CRow(0) = IIf(IsDBNull(Reader("e_id")) = True, "", Reader("e_id"))
                CRow(1) = IIf(IsDBNull(Reader("Ke")) = True, "", Reader("Ke"))
                DtPilihbox.Rows.Add(CRow)
            Loop
            ' The readers share one connection, and each must be closed before the next
            ' ExecuteReader because a MySqlConnection allows only one open reader at a time.
            Reader.Close()

            Str = "SELECT e_id, Ke  FROM mp_eksternal" & db_name & ""
            command = New MySqlCommand(Str, con)
            Reader = command.ExecuteReader
            Do While Reader.Read
                Dim CRow As DataRow = DtPilihe.NewRow
                CRow(0) = IIf(IsDBNull(Reader("e_id")) = True, "", Reader("e_id"))
                CRow(1) = IIf(IsDBNull(Reader("Ke")) = True, "", Reader("Ke"))
                DtPilihe.Rows.Add(CRow)
            Loop
            Reader.Close()

            Str = "SELECT e_id, Ke  FROM mp_eksternal" & db_name & ""
            command = New MySqlCommand(Str, con)
            Reader = command.ExecuteReader
            Do While Reader.Read
                Dim CRow As DataRow = DtPilihe1.NewRow
                CRow(0) = IIf(IsDBNull(Reader("e_id")) = True, "", Reader("e_id"))
                CRow(1) = IIf(IsDBNull(Reader("Ke")) = True, "", Reader("Ke"))
                DtPilihe1.Rows.Add(CRow)
            Loop
            Reader.Close()

            ' Only the first row is checked: an nm_id below 4 (NULL counts as 0) keeps the save tool
            ' visible, and any other value hides it. With no rows it stays visible.
            If UserLevel.Trim = "" Then
                ' NOT(flag) keeps only rows whose flag is false or zero; rows with a NULL flag are
                ' excluded as well. DISTINCT applies across all three columns together.
                Str = "SELECT DISTINCT e_id,no_reff,nm_id  FROM tr_m_fisik WHERE NOT(flag)"
                command = New MySqlCommand(Str, con)
                Reader = command.ExecuteReader
                Do While Reader.Read
                    If CInt(IIf(IsDBNull(Reader("nm_id")) = True, 0, Reader("nm_id"))) < 4 Then
                        Exit Do
                    End If
                    TBarMgr.Tools.Item("save").SharedProps.Visible = False
                    Exit Do
                Loop
                Reader.Close()

                ' Closing here releases the connection before the modal message appears; Load then
                ' continues and still binds the combos.
                If TBarMgr.Tools.Item("save").SharedProps.Visible = False Then
                    con.Close()
                    MessageBox.Show("Terjadi kesalahan pada User Jenis, Hubungi Administrator !")
                End If

            End If
        Catch ex As Exception
            ' A failure is only reported: Load carries on and binds whatever rows were read before
            ' the error.
            Dim pesan As DialogResult = MessageBox.Show("Terjadi kesalahan pada sistem, Pesan : " + ex.Message)
        End Try
        con.Close()
        CboKe.DataSource = DtPilihe
        ' Width 0 hides the first column, which holds e_id, so only the second column shows in the
        ' drop-down.
        CboKe.DisplayLayout.Bands(0).Columns(0).Width = 0
        CboKe.DisplayLayout.Bands(0).Columns(1).Width = 200

        CboPilihKe.DataSource = DtPilihke
        CboPilihKe.DisplayLayout.Bands(0).Columns(1).Width = 200

        ' The DropDownList style limits nm_id cells to the entries of CboPilihKe, whose rows come
        ' from DtPilihke.
        GridKeluar.DisplayLayout.Bands(0).Columns("nm_id").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        GridKeluar.DisplayLayout.Bands(0).Columns("nm_id").ValueList = CboPilihKe

        ErrProv.Clear()

        ' Only StRKe1 to StRKe4 are reset here; PClear also resets StRKe5 and StRKe6.
        StRKe1 = ""
        StRKe2 = ""
        StrKe3 = ""
        StRKe4 = ""

    End Sub
#End Region


#Region "On Toolbar click"
    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Dispatch is by the tool's index in TBarMgr, not its key, so reordering the tools changes
        ' which action each button runs.
        Select Case e.Tool.Index
            Case 0 ' clear form
                PClear()
            Case 1 ' select data from form
                subSimpan("")
            Case 2 ' show the search form
                subSimpan("Search")
            Case 3 ' preview report
                Dim FKeluar As New FrmKeluarPrint
                FKeluar.MdiParent = CType(Me.MdiParent, FrmMain)
                ' The print form receives the form code shown in TBoxCons and the current Ps_ap11
                ' value.
                FKeluar.strcons = TBoxCons.Text
                FKeluar.intfprint = Ps_ap11
                ' This assignment replaces the one above, leaving the print form's MDI parent as
                ' this form's ParentForm.
                FKeluar.MdiParent = Me.ParentForm
                FKeluar.Show()
            Case 4 'exit the form
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Unlike Load, this enables Clear regardless of Ps_ap11.
    ''' </summary>
    Public Sub PClear()
        TBarMgr.Tools.Item("save").SharedProps.Enabled = True
        TBarMgr.Tools.Item("new").SharedProps.Enabled = True
        ErrProv.Clear()
        StatusOnForm = False
        ' Emptying DTKeluar removes every row held in that table before the inputs are reset.
        DTKeluar.Rows.Clear()
        CBoJenis.Enabled = True
        CboKe.Enabled = True
        CBoKe1.Enabled = True
        TBoxNo1.Enabled = True

        ' These controls are shown and enabled again, so a new entry starts with every input
        ' available.
        Label3.Visible = True
        TBoxCons1.Visible = True
        TBoxNo1.Visible = True

        TBoxNo.Text = ""
        DtpTgl.Value = Now
        ' The two combos get placeholder text rather than a selection, while CboKe is simply
        ' emptied.
        CBoJenis.Text = "Pilih Jenis "
        CBoKe1.Text = "Pilih Konsig"
        CboKe.Text = ""
        TBoxNo1.Text = ""

        TBoxPO.Text = ""
        TBoxKet.Text = ""
        StRKe2 = ""
        StRKe5 = ""
        StRKe6 = ""
        StRKe4 = ""
        StRKe1 = ""
        StrKe3 = ""

        ' Returns the grid to its entry layout: Op and Qty hidden, row selectors on, and ke_id
        ' read-only.
        GridKeluar.DisplayLayout.Bands(0).Columns("Op").Hidden = True
        GridKeluar.DisplayLayout.Bands(0).Columns("Qty").Hidden = True
        GridKeluar.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        GridKeluar.DisplayLayout.Bands(0).Columns("ke_id").CellActivation = Activation.NoEdit
        TBoxNo.Focus()
    End Sub

#End Region


End Class
