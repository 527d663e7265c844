Imports MySql.Data.MySqlClient

Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the MySQL connection through F_con when a grid row is deleted.
    ''' </summary>
    Dim CN As New WELTEVIK
    ''' <summary>
    ''' Supplies StokUpd, which is called after a row delete.
    ''' </summary>
    Dim Tral As New WELTEVIKTra
    ''' <summary>
    ''' Lookup rows searched by Nama_Brg to fill a row's Kode after its drop-down closes.
    ''' </summary>
    Dim RS As New DataTable
    ''' <summary>
    ''' Konn set to 0 blocks all row deletes, so the default of 1 allows them.
    ''' </summary>
    Dim Konn As Integer = 1, NamaTabel As String = "", KolomId As String = ""
    Dim Jnm As String

    ''' <summary>
    ''' Runs only for the Kode column and fills Kode from RS by matching the row's Nama text. Any
    ''' exception, whether from the lookup or from P_total, is swallowed.
    ''' </summary>
    Private Sub GridSM_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridSM.AfterCellListCloseUp
        If e.Cell.Column.Index = GridSM.DisplayLayout.Bands(0).Columns("Kode").Index Then
            Try
                ' A blank Nama resets both Kode and Satuan to 0.
                If GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Nama").Index).Text.Trim = "" Then
                    GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Kode").Index).Value = 0
                    GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Satuan").Index).Value = 0
                Else
                    If RS.Rows.Count > 0 Then
                        ' Quotes are doubled so a name such as O'Neil becomes the valid filter
                        ' 'O''Neil'. The matches are sorted by Nama_Brg, and only the first one is
                        ' used.
                        For Each R1 As DataRow In RS.Select("Nama_Brg = '" & GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Nama").Index).Text.Trim.Replace("'", "''") & "'", "Nama_Brg")
                            ' Reads RS at the grid's Kode column index, so RS must list its
                            ' columns in the grid's order.
                            GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Kode").Index).Value = R1(GridSM.DisplayLayout.Bands(0).Columns("Kode").Index)
                            Exit For
                        Next
                    End If
                End If
                ' Totals are recalculated after either branch.
                P_total("")
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub GridSM_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridSM.BeforeRowsDeleted
        e.DisplayPromptMsg = True
        ' Deleting is refused outright when Konn is 0 or Jnm is "Stok", before any confirmation is
        ' shown.
        If Konn = 0 Or Jnm = "Stok" Then
            e.Cancel = True : Exit Sub
        End If
        Dim BA As DialogResult = MessageBox.Show("Anda yakin ingin menghapus item " & GridSM.ActiveRow.Cells(1).Value & " ?", "Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If BA = Windows.Forms.DialogResult.No Then : e.Cancel = True : Exit Sub : End If

        ' Database and stock work runs only for rows whose Id1 is 0. Other rows are just removed
        ' from the grid.
        If GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Id1").Index).Value = 0 Then
            Dim Na, Qt, Id As Integer, Ckon As New MySqlConnection, Tstok As Boolean
            Na = Integer.Parse(TBoxNo.Text) : Id = Integer.Parse(TBoxSPK.Text)
            Qt = GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Id1").Index).Value
            Ckon = CN.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                Ckon.Open()
                Sql = "Delete from TR_" & Ps_ID & "_std where Id_" & Na & "_std = " & Qt & " //"
                If CBoJenis.Text.ToLower = "StokMasuk" Then
                    Sql = Sql & ";update tr_stok_masuk set Stock = (select (sum(Stock) - sum((select Jmlh from tr_" & NamaTabel & "_std where Id_" & KolomId & "_std = " & GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Kode").Index).Value & " //" & Ps_ID & "//" & Id & "//'" & GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Kode").Index).Text & "')) from tr_stok_masuk where Kode_Brg = '"
                End If
                ' Tstok is set before ExecuteNonQuery, so StokUpd still runs when the command
                ' throws.
                Tstok = True
                Cmd = New MySqlCommand(Sql, Ckon)
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show("Error: " + ex.Message)
            End Try
            ' The connection is closed after the Try, whether or not the command succeeded.
            Ckon.Close()
            If Tstok Then
                Tral.StokUpd(Ps_ID, GridSM.ActiveRow.Cells(2).Text, GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Ket").Index).Text, GridSM.ActiveRow.Cells(3).Text, GridSM.ActiveRow.Cells(5).Text, GridSM.ActiveRow.Cells(4).Value, GridSM.ActiveRow.Cells(GridSM.DisplayLayout.Bands(0).Columns("Harga").Index).Value)
            End If
            ' Tool 0 is enabled again once a row of this kind has been deleted.
            TBarMgr.Tools(0).SharedProps.Enabled = True
        End If
    End Sub
End Class
