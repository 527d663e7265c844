''' <summary>
''' Shown loads every row of tbl_coa into DtGrid, renames some database columns to display captions,
''' and styles columns by their position. When a cell in the "Lock C.O.A" column changes, CellChange
''' writes that checkbox state and Ps_ID to the row whose id_coa matches the active row. Both
''' handlers get connections from Lkpg.F_con with the same server settings, and the write path only
''' works because Shown has already set that caption.
''' </summary>
Public Class FrmCOClose
    Dim Lkpg As New WELTEVIK
    Dim Ltra As New WELTEVIKTra
    Dim Luser As New WELTEVIKUser
    Dim MyConn As New MySql.Data.MySqlClient.MySqlConnection
    Dim strQry As String
    Dim cmd As MySql.Data.MySqlClient.MySqlCommand

    Private Sub FrmCOClose_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub DtGrid_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles DtGrid.CellChange
        If e.Cell.DataChanged Then
            ' Only the "Lock C.O.A" column (tbl_coa.close, renamed in Shown), in any letter case,
            ' writes back to the database; edits in other columns stay in the grid.
            Select Case e.Cell.Column.Key.ToLower
                Case "lock c.o.a"
                    Dim Dc As New MySql.Data.MySqlClient.MySqlConnection
                    Dim Dl As New MySql.Data.MySqlClient.MySqlCommand
                    ' Each edit opens its own connection, which is then closed and disposed; any
                    ' error from Open or the update is caught silently, so the grid keeps the new
                    ' value.
                    Dc = Lkpg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    Try
                        Dc.Open()
                        ' close becomes 1 only when the cell text is exactly "True"; "False" or
                        ' empty text writes 0.
                        strQry = "UPDATE tbl_coa SET " & _
                                 "close = " & IIf(e.Cell.Text = "True", 1, 0) & ", " & _
                                 "last_ed = @last_ed " & _
                                 "WHERE id_coa = @id_coa "
                        Dl = New MySql.Data.MySqlClient.MySqlCommand(strQry, Dc)
                        Dl.Parameters.AddWithValue("@last_ed", Ps_ID)
                        ' The key comes from the active row, which is taken to be the row holding
                        ' the edited cell; it is trimmed before binding.
                        Dl.Parameters.AddWithValue("@id_coa", DtGrid.ActiveRow.Cells("id_coa").Text.Trim)
                        Dl.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    Dc.Close()
                    Dc.Dispose()
            End Select
        End If
    End Sub

    Private Sub FrmCOClose_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Dim ds As New DataSet
            Dim dc As New MySql.Data.MySqlClient.MySqlConnection
            dc = Lkpg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            strQry = "SELECT * FROM tbl_coa "
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(strQry, dc)
            Dim ca As New DataColumn

            ' Fill opens and closes the unopened connection by itself.
            da.Fill(ds, "tbl_coa")
            Dim i As Short
            ' i tracks each column's position for the rename; columns missing from the list keep
            ' their database names.
            For Each c As DataColumn In ds.Tables("tbl_coa").Columns
                Dim sD As String = c.ColumnName
                Select Case c.ColumnName
                    Case "fin"
                        sD = "Final"
                    Case "min_st"
                        sD = "Min.Stock"
                    Case "type_heavy"
                        sD = "Type"
                    Case "rec"
                        sD = "R/C"
                    Case "nm_coa"
                        sD = "Nama C.O.A"
                    Case "type_coa"
                        sD = "Class C.O.A"
                    Case "close"
                        sD = "Lock C.O.A"
                End Select
                ds.Tables("tbl_coa").Columns(i).ColumnName = sD
                i += 1
            Next

            DtGrid.DataSource = ds
            DtGrid.DataMember = "tbl_coa"
            Me.Name = "tbl_coa"
            ' Styling is by index, so it depends on tbl_coa's column order; for example, "n2"
            ' shows 1234.5 in column 10 as 1,234.50.
            DtGrid.DisplayLayout.Bands(0).Columns(0).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            DtGrid.DisplayLayout.Bands(0).Columns(1).CellAppearance.BackColor = Color.Honeydew
            DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 200
            DtGrid.DisplayLayout.Bands(0).Columns(10).Format = "n2"
            DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 70
            DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 160
            DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 70
        Catch ex As Exception
            MessageBox.Show("report error ( " & ex.Message)
        End Try

    End Sub
End Class
