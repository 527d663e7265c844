' Loads the unit list from tb_satuan into an in-memory table, binds it as the drop-down list for
' the grid's third column, applies user rights on load and on every activation, and routes toolbar
' clicks to clearing, row deletion or closing. The shared SQLQuery and SQLCommand fields hold the
' query used during load. After binding, FTampilSet runs first, and FTampil1 runs only if boobaru
' is still False once FTampilSet returns.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    Dim SQLQuery As String
    Dim SQLCommand As MySqlCommand

    Private Sub FrmSJSet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxQtySJ.Focus()
    End Sub

    Private Sub FrmSJSet_ActivatedRights(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ClsUser.F_frmrights(Ps_Group, Me.Name)
    End Sub
    Private Sub FrmSJSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rights are applied on Load and again on every activation.
        ClsUser.F_frmrights(Ps_Group, Me.Name)
        Dim UnitNama, UnitSymbol As New DataColumn
        Dim UnitId As New DataColumn
        Dim DtSetup As New DataTable
        UnitNama.ColumnName = "UnitNama"
        UnitSymbol.ColumnName = "UnitSymbol"
        UnitId.ColumnName = "UnitId"
        Dim Unitaktif As New DataColumn
        Unitaktif.ColumnName = "Unitaktif"
        Unitaktif.DataType = Type.GetType("System.Boolean")
        Unitaktif.DefaultValue = True
        DtSetup.Columns.Add(UnitNama)
        DtSetup.Columns.Add(UnitSymbol)
        DtUnit.Columns.Add(UnitId)
        DtUnit.Columns.Add(Unitaktif)
        Conn = ClsFrmDCbM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Conn.Open()
            SQLQuery = "select * from tb_satuan order by UnitNama"
            SQLCommand = New MySqlCommand(SQLQuery, Conn)
            Dim RecRdr As MySqlDataReader = SQLCommand.ExecuteReader()
            While RecRdr.Read
                Dim DRow As DataRow = DtSetup.NewRow()
                ' Null database values become empty strings, so the unit list never holds DBNull.
                DRow.Item("UnitNama") = IIf(IsDBNull(RecRdr("UnitNama")), "", RecRdr("UnitNama"))
                DRow.Item("UnitSymbol") = IIf(IsDBNull(RecRdr("UnitSymbol")), "", RecRdr("UnitSymbol"))
                DtSetup.Rows.Add(DRow) 'Add the row to the table
            End While
            RecRdr.Close()
        Catch ex As Exception
            Dim Msg = MessageBox.Show("Error Get Data:" & ex.Message)
        End Try
        ' This sits outside the Try, so the connection is closed whether or not the read failed.
        Conn.Close()

        ' 1 <> 1 evaluates to False, so boobaru is reset before FTampilSet, which decides whether
        ' loading stops there.
        boobaru = 1 <> 1
        CboUnit.DataSource = DtSetup
        ' Column 1 is UnitSymbol, the second column added to DtSetup.
        CboUnit.DisplayLayout.Bands(0).Columns(1).Width = 200
        GridSJ.DisplayLayout.Bands(0).Columns(2).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        ' Together with the DropDownList style, cells in column 2 accept only values from
        ' CboUnit's list.
        GridSJ.DisplayLayout.Bands(0).Columns(2).ValueList = CboUnit
        ErrProv.Clear()
        Dim Cmd1 = FTampilSet(TBoxProduk.Text)
        If boobaru Then Exit Sub
        Dim Cmd = FTampil1(CStr(Inttrno))

    End Sub
    Private Sub FrmSJSet_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Tool index 0 clears the form, 1 deletes the active grid row, and 2 closes the form.
        Select Case e.Tool.Index
            Case 0 'Add
                PClear()
            Case 1 'Delete
                GridSJ.ActiveRow.Delete()
            Case 2 'Close
                Me.Close()
        End Select
    End Sub
    Public Sub PClear()
        ' Disables tool 1, which ToolClick treats as Delete, and hides the grid's row selectors.
        TBarMgr.Tools(1).SharedProps.Enabled = False
        ErrProv.Clear()
        GridSJ.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
    End Sub

End Class
