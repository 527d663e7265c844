' Lists up to 500 SPK header records, newest first and joined to their supplier name, in a grid
' where the Close flag can be ticked, with each tick written straight back to spk_h. The Shown
' handler loads the data and styles the columns by position. CellChange acts only on Close edits
' and opens its own connection for each one. It finds the record through the active row's first
' cell, so NoSpk must stay the first column selected.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Public Class FrmSPKClose
    Dim WELTEVIK As New WELTEVIK
    Dim WELTEVIKTra As New WELTEVIKTra
    Dim WELTEVIKUser As New WELTEVIKUser

    ''' <summary>
    ''' Both handlers declare their own local connection, so this field is shadowed; StrSQL is the
    ''' one piece of state they share.
    ''' </summary>
    Dim CnLocal As New MySqlConnection
    Dim StrSQL As String
    Dim CMD As MySqlCommand

    Private Sub DtGrid_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DtGrid.CellChange
        ' Only runs when the cell value has actually changed.
        If e.Cell.DataChanged Then
            Dim vcol As String = e.Cell.Column.Key.ToLower
            ' Keys are lowercased first, so "Close" matches regardless of case; every other column
            ' is ignored.
            If vcol <> "close" Then Exit Sub
            Dim CnLocal As New MySqlConnection
            Dim CMD As New MySqlCommand
            CnLocal = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                CnLocal.Open()
                ' The grid column key doubles as the spk_h column name; only the Close column
                ' reaches this point, so it is the one written. A checkbox showing "True" is
                ' stored as 1; any other text is stored as 0.
                StrSQL = "Update spk_h SET " & e.Cell.Column.Key & "=" &
                           IIf(e.Cell.Text = "True", 1, 0) & "," &
                           "UpdBy=@UpdBy," &
                           "UpdDate=@UpdDate" &
                           " WHERE Nospk=@NoSpk"

                CMD = New MySqlCommand(StrSQL, CnLocal)
                CMD.Parameters.AddWithValue("@UpdBy", Ps_User)
                ' The stamp is this workstation's clock (Now), not the server's date.
                CMD.Parameters.AddWithValue("@UpdDate", Now)
                ' Cell 0 holds NoSpk, the first column of the load query, and identifies which
                ' spk_h row to update.
                CMD.Parameters.AddWithValue("@NoSpk", Me.DtGrid.ActiveRow.Cells(0).Text.Trim)
                CMD.ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show("Error : " & ex.Message)
            End Try
            ' Runs after the Try block even when the update failed, because the exception is
            ' caught above.
            CnLocal.Close() : CnLocal.Dispose()
        End If
    End Sub

    Private Sub FrmSPKClose_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Dim ds As New DataSet
            Dim CnLocal As New MySqlConnection
            CnLocal = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            ' The LEFT JOIN keeps SPK rows that have no matching supplier, leaving Nama empty for
            ' them.
            StrSQL = "SELECT NoSpk,Nama,Tanggal,QtyTerima as 'SPK (Kg)',Close FROM " & SvrDB_ & ".spk_h LEFT JOIN " & SvrDB_ & ".rawat_suplier ON spk_h.Idsup=rawat_suplier.Id ORDER BY Tanggal DESC limit 500"
            Dim da As New MySqlDataAdapter(StrSQL, CnLocal) : Dim HeaderCol As New DataColumn
            da.Fill(ds, "Alerts")

            ' Names with a Case entry are renamed for display and the others keep their query
            ' name. Close keeps its name, which CellChange relies on as both the trigger key and
            ' the spk_h column to write.
            For Each DCol As DataColumn In ds.Tables("Alerts").Columns
                Dim ChngHeader As String = DCol.ColumnName : Dim DgCol As String = DCol.ColumnName
                Select Case DgCol
                    Case "NoSpk" : ChngHeader = "No SPK"
                    Case "Supplier" : ChngHeader = "Nama"
                    Case "Terima" : ChngHeader = "SuS"
                    Case "QtyTerima" : ChngHeader = "SPK (Kg)"
                    Case "Close" : ChngHeader = "Close"
                    Case "Tanggal" : ChngHeader = "Tgl SPK"
                End Select : ds.Tables("Alerts").Columns(DCol.Ordinal).ColumnName = ChngHeader
            Next
            Me.DtGrid.DataSource = ds : Me.DtGrid.DataMember = "Alerts"

            Me.Name = "FrmSPKClose"

            ' Column 4 is Close, the fifth selected column, shown as a checkbox so ticking it
            ' raises CellChange.
            Me.DtGrid.DisplayLayout.Bands(0).Columns(4).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            Me.DtGrid.DisplayLayout.Bands(0).Columns(4).CellAppearance.BackColor = System.Drawing.Color.Honeydew

            Me.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 300
            Me.DtGrid.DisplayLayout.Bands(0).Columns(2).Format = "dd-MM-yy"
            Me.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 120
            Me.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 120

            ' The query returns five columns, so these mask blocks take effect only if more
            ' columns are selected.
            If Me.DtGrid.DisplayLayout.Bands(0).Columns.Count > 5 Then
                Me.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                Me.DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 120
                Me.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskInput = "{LOC}-nnn,nnn.nn"
            End If

            If Me.DtGrid.DisplayLayout.Bands(0).Columns.Count > 6 Then
                Me.DtGrid.DisplayLayout.Bands(0).Columns(6).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
                Me.DtGrid.DisplayLayout.Bands(0).Columns(6).Width = 120
                Me.DtGrid.DisplayLayout.Bands(0).Columns(6).MaskInput = "{LOC}-nnn,nnn.nn"
            End If

        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message)
        End Try
    End Sub

End Class
