' Shows and edits the items that belong to a product. Picking a product in GrdProduk fills
' DtProduk with its rows from the itemproduksi table. Deleting rows in GrdItem removes the
' matching database rows. Editing a cell turns on toolbar tools. The product code always comes
' from the second cell of the active GrdProduk row, so a product must be active before items are
' deleted.
Imports MySql.Data.MySqlClient
Partial Public Class FrmProdukSet
    Inherits System.Windows.Forms.Form

    ' The production items' table and its columns, as the set's item list reads them.
    Private Class F
        Public Const ItemProduksi As String = "itemproduksi"
    End Class
    Private Class D
        Public Const Bh_Kode As String = "bh_kode"
        Public Const ItemProduksi_KodeItem As String = "kodeitem"
        Public Const Bahan As String = "bahan"
        Public Const Keterangan As String = "keterangan"
    End Class
    Private Class N
        Public Const item As String = "item"
        Public Const qty As String = "qty"
        Public Const uom As String = "uom"
    End Class
    ''' <summary>
    ''' Runs whenever a product row becomes active. It fetches that product's items sorted by item
    ''' code and rebuilds DtProduk from them. Database nulls become empty text or a looked-up
    ''' default value.
    ''' </summary>
    Private Sub GrdProduk_AfterRowActivate(sender As Object, e As EventArgs) Handles GrdProduk.AfterRowActivate
        Dim ConD1 As New MySqlConnection
        ConD1 = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            ConD1.Open()
            Dim qrsel As String
            Dim rdr As MySqlDataReader
            Dim i As Integer = 123
            ' Table and column names are fixed constants joined into the query text. The product
            ' code is passed separately through the @kode parameter.
            qrsel = "SELECT * FROM " & F.ItemProduksi & " where " & D.Bh_Kode & "=@kode order by " & D.ItemProduksi_KodeItem
            Dim CmdSel As New MySqlCommand(qrsel, ConD1)
            CmdSel.Parameters.AddWithValue("@kode", GrdProduk.ActiveRow.Cells(1).Text)
            rdr = CmdSel.ExecuteReader()
            ' Rows are cleared only after the query has run. If opening or reading throws, the
            ' error is shown and the previous product's items stay on screen.
            DtProduk.Rows.Clear()
            While rdr.Read()
                i = i + 1
                Dim dr As DataRow = DtProduk.NewRow()
                dr(Angka.Ambil(123878)) = IIf(IsDBNull(rdr(N.item)), "", rdr(N.item))
                dr(Angka.Ambil(123882)) = IIf(IsDBNull(rdr(D.Bahan)), "", rdr(D.Bahan))
                dr(Angka.Ambil(123886)) = IIf(IsDBNull(rdr(N.qty)), Angka.Ambil(123890), rdr(N.qty))
                dr(Angka.Ambil(123894)) = IIf(IsDBNull(rdr(N.uom)), "", rdr(N.uom))
                dr(Angka.Ambil(123898)) = IIf(IsDBNull(rdr(D.Keterangan)), Angka.Ambil(123902), rdr(D.Keterangan))
                DtProduk.Rows.Add(dr)
            End While
            rdr.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This sits outside the Try, so the connection is closed on both the success path and the
        ' error path.
        ConD1.Close()
    End Sub

    ''' <summary>
    ''' Replaces the grid's own delete prompt with a single confirmation covering all selected rows.
    ''' Each confirmed row is then deleted from itemproduksi, keyed by the active product code and
    ''' the row's second cell.
    ''' </summary>
    Private Sub GrdItem_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdItem.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        ' When RightsVar.Kdel is False, the delete is cancelled before any confirmation is shown.
        If Not RightsVar.Kdel Then
            e.Cancel = 1
            Exit Sub
        End If

        Dim KonfHapus = MessageBox.Show(Teks.Ambil(37389) & GrdItem.ActiveRow.Cells(1).Value & Teks.Ambil(37412), Teks.Ambil(37437), MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
        If KonfHapus = DialogResult.Cancel Then
            e.Cancel = 1
            Exit Sub
        End If
        For Each DelRow As Infragistics.Win.UltraWinGrid.UltraGridRow In e.Rows
        ' A row whose first cell is zero skips the database delete and gets no connection.
        If DelRow.Cells(0).Value <> 0 Then
            Dim ConD1 As New MySqlConnection
            ConD1 = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                ConD1.Open()
                SQL = "DELETE FROM " & F.ItemProduksi & " where " & D.Bh_Kode & "=@kode and " & D.ItemProduksi_KodeItem & "=@item"
                Cmd = New MySqlCommand(SQL, ConD1)
                Cmd.Parameters.AddWithValue("@kode", GrdProduk.ActiveRow.Cells(1).Text)
                Cmd.Parameters.AddWithValue("@item", DelRow.Cells(1).Value)
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' Cancelling here undoes the grid removal, but rows already deleted earlier in the
                ' loop stay deleted in the database, and the loop goes on with the remaining rows.
                e.Cancel = True
                MessageBox.Show(Teks.Ambil(2316) & ex.Message)
            End Try
            ConD1.Close()
            TBarMgr.Tools(Angka.Ambil(123978)).SharedProps.Enabled = 1
        End If
        Next
        ' Called after the loop whether or not any delete failed or was skipped.
        PRefresh()
    End Sub

    ''' <summary>
    ''' Only edits that actually changed a value do anything.
    ''' </summary>
    Private Sub GrdItem_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdItem.CellChange
        If e.Cell.DataChanged Then
            ' This tests the second cell of the active row, not necessarily the cell that was just
            ' edited.
            If GrdItem.ActiveRow.Cells(1).Value = "" Then
                If RightsVar.Kadd Then
                    TBarMgr.Tools(Angka.Ambil(124002)).SharedProps.Enabled = 1
                End If
            Else
                GrdItem.ActiveRow.Cells(1).Value = Angka.Ambil(124018)
                TBarMgr.Tools(Angka.Ambil(124022)).SharedProps.Enabled = 1
            End If
        End If
    End Sub
End Class
