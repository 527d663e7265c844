' Lets the user fill a grid of set items by looking up each code through a context menu, and reads
' product-group data from MySQL. Clicking an empty grid adds a first row and opens its code cell.
' Opening the menu runs a browse for the active column, copies the result into the row and refuses
' a code already used by another row. The save tool is enabled only if the user has the right
' rights. FTampilProduk and FNoUrut share the connection and query fields declared before them.
Imports MySql.Data.MySqlClient
Partial Public Class FrmProdukSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the MySQL connection used by FTampilProduk.
    ''' </summary>
    Private _
       tProd As New WELTEVIK
    ' What the BRW_PART / BRW_DC browse leaves behind.
    Dim vbBrwNama, vbBrwKet As String

    Private Sub GrdItem_MouseClick(sender As Object, e As MouseEventArgs) Handles GrdItem.MouseClick
        If GrdItem.Rows.Count = 0 Then
            ' The first row gets placeholder values (code 0, Urutan 1, status 0), then its
            ' Kode_Item_Set cell is activated and F4 is sent so the user can start entering a code
            ' at once.
            Dim dr As DataRow = DtProduk.NewRow()
            dr("Kode_Item_Set") = 0
            dr("Urutan") = 1
            dr("Id_Jenis") = 0
            DtProduk.Rows.Add(dr)
            GrdItem.Refresh()
            GrdItem.Rows(0).Activate()
            Dim o As Boolean = GrdItem.ActiveRow.Cells("Kode_Item_Set").Activate()
            SendKeys.Send("{F4}")
        End If
    End Sub

    Private Sub CMnProduk_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CMnProduk.Opening
        Try
            ' Only columns 0 and 1 run a browse. Any other column skips the lookup but still goes
            ' through the duplicate and rights checks below.
            Dim iKol As Integer = GrdItem.ActiveCell.Column.Index
            Select Case iKol
                Case 0
                    GrdItem.ActiveCell.Value = FBrw("BRW_PART", GrdItem.ActiveCell.Text)
                    GrdItem.ActiveRow.Cells("Item").Value = vbBrwNama
                    GrdItem.ActiveRow.Cells("Id_Jenis").Value = 0
                    GrdItem.ActiveRow.Cells("keterangan").Value = vbBrwKet
                Case 1
                    GrdItem.ActiveCell.Value = FBrw("BRW_DC", GrdItem.ActiveCell.Text)
                    GrdItem.ActiveRow.Cells("Item").Value = vbBrwNama
                    GrdItem.ActiveRow.Cells("Id_Jenis").Value = 1
                    GrdItem.ActiveRow.Cells("keterangan").Value = vbBrwKet
            End Select

            If GrdItem.ActiveRow.DataChanged Then
                Dim sKode As String
                Dim iUrut As Integer
                Dim bAda As Boolean = False
                sKode = GrdItem.ActiveRow.Cells("Kode_Item_Set").Text
                iUrut = GrdItem.ActiveRow.Cells("Urutan").Value
                For i As Integer = 0 To GrdItem.Rows.Count - 1
                    ' A row counts as a duplicate when it has the same trimmed code under a
                    ' different Urutan, so the active row never matches itself. For example, if
                    ' Urutan 1 holds code A and the row at Urutan 2 picks A, the check stops at
                    ' row 0.
                    If GrdItem.Rows(i).Cells("Urutan").Value <> iUrut And sKode = GrdItem.Rows(i).Cells("Kode_Item_Set").Text.Trim() Then
                        bAda = True
                        Exit For
                    End If
                Next

                ' On a duplicate, the looked-up values are cleared and the handler stops before
                ' touching the Tambah/Update tool.
                If bAda Then
                    GrdItem.ActiveCell.Value = ""
                    GrdItem.ActiveRow.Cells("Item").Value = ""
                    GrdItem.ActiveRow.Cells("Id_Jenis").Value = 0
                    GrdItem.ActiveRow.Cells("keterangan").Value = ""
                    Dim result1 As DialogResult = MessageBox.Show("Data Sudah Ada..!!")
                    Exit Sub
                End If

                ' Rows with status 1 (from BRW_DC) need RightsVar.Kedit to enable saving. Any other
                ' row needs RightsVar.Kadd and is reset to status 0.
                If GrdItem.ActiveRow.Cells("Id_Jenis").Value = 1 Then
                    If RightsVar.Kedit Then
                        TBarMgr.Tools("Tambah/Update").SharedProps.Enabled = True
                    End If
                ElseIf RightsVar.Kadd Then
                    GrdItem.ActiveRow.Cells("Id_Jenis").Value = 0
                    TBarMgr.Tools("Tambah/Update").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
            Dim result2 As DialogResult = MessageBox.Show("Gagal Call Data Produk..!!" & ex.Message.ToString())
        End Try
    End Sub

#Region "TAMPIL DCMAKE" '====================================================
    ''' <summary>
    ''' These fields are overwritten on every FTampilProduk call.
    ''' </summary>
    Dim CnItem As MySqlConnection
    Dim StrItem As String
    Dim StrItemD As String
    Dim CmItem As MySqlCommand

    Public Function FTampilProduk(stritem As String, strjns As String) As String
        Dim DreItem As MySqlDataReader
        Me.Cursor = Cursors.WaitCursor

        CnItem = tProd.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        StrItemD = ""


        ' Both kinds run the same query. If strjns is neither "PART" nor "DC", StrItem keeps
        ' whatever text it held before.
        If strjns = "PART" Then
            StrItem = "SELECT a.kode as id,a.kode_group as grup,a.produk as nm_produk,c.kode as kode_item, " & _
                "CONCAT(c.kode,' - ', c.nama) as produk  FROM produk_group a INNER JOIN produk_group_item b ON a.kode_group = b.kode_group  " & _
                  "INNER JOIN pa_cabang c ON b.kode_cabang = c.kode   WHERE a.kode_group = @kode_group and " & _
                  "a.lokasi = @lokasi"

        End If

        If strjns = "DC" Then
            StrItem = "SELECT a.kode as id,a.kode_group as grup,a.produk as nm_produk,c.kode as kode_item, " & _
                "CONCAT(c.kode,' - ', c.nama) as produk  FROM produk_group a INNER JOIN produk_group_item b ON a.kode_group = b.kode_group  " & _
                  "INNER JOIN pa_cabang c ON b.kode_cabang = c.kode   WHERE a.kode_group = @kode_group and " & _
                  "a.lokasi = @lokasi"

        End If


        Dim HasilItemD As String

        HasilItemD = ""
        Try

            CnItem.Open()
            CmItem = New MySqlCommand(StrItem, CnItem)
            ' The group code comes from the caller, and the location comes from the current
            ' KodeCabang.
            CmItem.Parameters.AddWithValue("@kode_group", stritem)
            CmItem.Parameters.AddWithValue("@lokasi", KodeCabang)
            DreItem = CmItem.ExecuteReader()

            ' Each row read overwrites both values, so only the last row is kept. With no rows,
            ' the function returns "" and StrItemD stays "".
            While DreItem.Read
                HasilItemD = IIf(IsDBNull(DreItem("grup")) = True, "", DreItem("grup"))
                StrItemD = IIf(IsDBNull(DreItem("nm_produk")) = True, "", DreItem("nm_produk"))

            End While
            DreItem.Close()


        Catch ex As Exception

            Dim result5 As DialogResult = MessageBox.Show("Gagal Call Data Classification..!!" & ex.Message.ToString())
        End Try

        ' This sits outside the Try, so the connection is closed and the cursor restored even when
        ' the query fails.
        CnItem.Close()
        Me.Cursor = Cursors.Default
        Return HasilItemD
    End Function

    Public Function FNoUrut() As Integer
        Dim I As Integer
        I = 0
        ' The check uses the grid's row count, but the value is read from DtProduk. An empty grid
        ' gives 1.
        If GrdItem.Rows.Count > 0 Then
            ' Rows are sorted by Urutan descending, so the first one holds the highest number. For
            ' example, Urutan values 1, 3 and 2 give 3, and the function returns 4.
            Dim dr As DataRow() = DtProduk.[Select]("", "Urutan desc")
            For i2 As Integer = 0 To dr.Length - 1
                I = CType(dr(i2)("Urutan"), Integer)
                Exit For
            Next
        End If
        I = I + 1
        Return I
    End Function
#End Region
End Class
