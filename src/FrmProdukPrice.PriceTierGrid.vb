' Shows and maintains the price tiers of the product selected in GridProduk. Activating a product
' row reloads DtHarga from that product's HargaProduk rows, ordered by IdHarga. Deleting rows in
' GrdHarga removes the matching database rows after a rights check and a confirmation. Editing a
' cell enables the save button, depending on whether the row is new or already stored. The delete
' handler takes the product code from GridProduk's active row, so it acts on whichever product is
' currently shown.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmProdukPrice
    Inherits System.Windows.Forms.Form

    Dim fungsikonek As New WELTEVIK
    ''' <summary>
    ''' Shared by the delete handler; the row-activate handler declares its own local Query, which
    ''' hides this field.
    ''' </summary>
    Dim Query As String
    Dim CmdQuery As MySqlCommand


    Private Sub GridProduk_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridProduk.AfterRowActivate
        Try
            ' Clearing first means a failed read leaves the tier grid empty instead of showing the
            ' previous product's tiers.
            DtHarga.Rows.Clear()
            Dim Cn2 As New MySqlConnection
            Cn2 = fungsikonek.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                Cn2.Open()
                Dim Query As String
                Dim ReadHargaprod As MySqlDataReader
                ' Column 0 gets the stored tier id (IdHarga); i counts the rows read.
                Dim i As Integer = 47370
                Query = "Select * from " & SvrDB_ & ".HargaProduk where Kd_Produk=@KdProduk Order By IdHarga ASC"
                Dim CmdHarga As New MySqlCommand(Query, Cn2)
                ' If GridProduk has no active row, this throws, and the outer Catch silently ends
                ' the handler.
                CmdHarga.Parameters.AddWithValue("@KdProduk", GridProduk.ActiveRow.Cells("Kode").Text)
                ReadHargaprod = CmdHarga.ExecuteReader()
                While ReadHargaprod.Read
                    Dim myrow As DataRow
                    myrow = DtHarga.NewRow
                    i = i + 1
                    myrow(0) = ReadHargaprod("IdHarga")
                    ' A NULL column becomes 0; this also applies to the text columns Uraian and
                    ' Satuan.
                    myrow(1) = IIf(IsDBNull(ReadHargaprod("Qty")), 0, ReadHargaprod("Qty"))
                    myrow(2) = IIf(IsDBNull(ReadHargaprod("Uraian")), 0, ReadHargaprod("Uraian"))
                    myrow(3) = IIf(IsDBNull(ReadHargaprod("Satuan")), 0, ReadHargaprod("Satuan"))
                    myrow(4) = IIf(IsDBNull(ReadHargaprod("Harga")), 0, ReadHargaprod("Harga"))
                    DtHarga.Rows.Add(myrow)
                End While
            Catch ex As Exception
                MessageBox.Show("Data Harga Gagal di ambil " + ex.Message)
            End Try
            Cn2.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GrdHarga_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdHarga.BeforeRowsDeleted
        ' Turns off the grid's built-in prompt because a custom confirmation is shown instead.
        e.DisplayPromptMsg = False
        If RightsVar.Kdel = False Then
            e.Cancel = True
        Else
            ' The prompt names only the active row's id, even when several rows are being deleted.
            Dim Answer As DialogResult = MessageBox.Show("Hapus Data Dengan Kode " & GrdHarga.ActiveRow.Cells(0).Value & " ?", "Konfirmasi Delete Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If vbYes = Answer Then
                For Each DelRow As Infragistics.Win.UltraWinGrid.UltraGridRow In e.Rows
                ' A row with no id has never been stored, so it is removed from the grid without
                ' touching the database.
                If IsDBNull(DelRow.Cells(0).Value) Then
                    e.Cancel = False
                Else
                    Dim Kdkprod As Integer
                    Dim Cn78 As New MySqlConnection
                    Kdkprod = DelRow.Cells(0).Value
                    Cn78 = fungsikonek.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    Try
                        Cn78.Open()
                        Query = "Delete from " & SvrDB_ & ".HargaProduk where Kd_Produk=@KdProduk And IdHarga=@IdHarga"
                        CmdQuery = New MySqlCommand(Query, Cn78)
                        CmdQuery.Parameters.AddWithValue("@KdProduk", GridProduk.ActiveRow.Cells("Kode").Text)
                        CmdQuery.Parameters.AddWithValue("@IdHarga", Kdkprod)
                        Dim Jdauthor As Integer = CmdQuery.ExecuteNonQuery()
                    Catch ex As Exception
                        MessageBox.Show("Data Gagal di hapus " + ex.Message)
                        ' Cancelling keeps every selected row in the grid.
                        e.Cancel = True
                    End Try
                    Cn78.Close()
                End If
                Next
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub GrdHarga_CellChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdHarga.CellChange
        If e.Cell.DataChanged Then
            ' A non-null id marks a stored tier, so the user needs edit rights to save.
            If Not IsDBNull(GrdHarga.ActiveRow.Cells(0).Value) Then
                If RightsVar.Kedit Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If RightsVar.Kadd Then
                    ' Writing 0 marks the row as new; later edits then take the edit-rights branch
                    ' because 0 is not DBNull.
                    GrdHarga.ActiveRow.Cells(0).Value = 0
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub


End Class
