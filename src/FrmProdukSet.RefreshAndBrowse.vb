' Loads set headers and set details from MySQL into the form's DtSet and DtSetDet tables, and
' opens a modal browse grid so the user can pick a record. PRefresh clears both tables, then reads
' the header table and the detail table in turn over one connection, both ordered by ItemSetNum.
' FBrw blanks the shared lookup fields, fills a DataSet from either the set table or the product
' table, relabels some columns and preselects the first row matching a typed prefix before showing
' FrmBrowse. Once the dialog closes, a non-empty ItemNo replaces the value passed in.
Imports MySql.Data.MySqlClient


Partial Public Class FrmProdukSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both methods build a fresh connection through its F_con with the same server settings.
    ''' </summary>
    Private Koneksi As New WELTEVIK
    ' The set tables' names (<name><SessionSetujuan>), and what a browse leaves behind.
    Const DBITEMSET As String = "itemset"
    Const DBITEMSETDET As String = "itemsetdet"
    Const DB_Produk_Data As String = "produk_data"
    Const SessionSetujuan As String = ""
    ''' <summary>
    ''' FBrw blanks every one of these at entry, then reads only ItemNo afterwards to decide its
    ''' result.
    ''' </summary>
    Dim ItemNo, ItemName, Satuan, Kelompok, KategoriItem, KdKelompok, Keterangan, StatusItem As String
    Dim ItemKodeCari, ItemNamaCari, Kd_IKN, KodeOB, ItemNama, NIK, NAMA As String

    Sub PRefresh()
        Dim CONDB As New MySqlConnection
        CONDB = Koneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' Both tables are emptied before the connection opens, so if a query throws, the error
        ' is shown and the tables stay empty or partly filled.
        DtSetDet.Rows.Clear()
        DtSet.Rows.Clear()
        Try
            CONDB.Open()

            Dim CMD As MySqlCommand
            Dim str As String
            Dim rd As MySqlDataReader
            ' Seed for the running number written to column 0 of each DtSet row. It rises by 3 per
            ' header row, so the first row gets 123665 and the second 123668.
            Dim i As Integer = 123662

            str = "SELECT * FROM " & DBITEMSET & SessionSetujuan & " order by ItemSetNum"
            CMD = New MySqlCommand(str, CONDB)
            rd = CMD.ExecuteReader
            ' Each header row becomes a DtSet row, and a NULL field is stored as "".
            Do While rd.Read()
                i = i + 3

                Dim drw As DataRow = DtSet.NewRow
                drw.Item(0) = i
                drw.Item(1) = IIf(IsDBNull(rd("Quantity")), "", rd("Quantity"))
                drw.Item(2) = IIf(IsDBNull(rd("RefItemNum")), "", rd("RefItemNum"))
                drw.Item(3) = IIf(IsDBNull(rd("ItemSetNum")), "", rd("ItemSetNum"))

                DtSet.Rows.Add(drw)

            Loop
            ' The reader must be closed before the second ExecuteReader on the same connection,
            ' because a MySqlConnection allows only one open reader at a time.
            rd.Close()

            str = "SELECT * FROM " & DBITEMSETDET & SessionSetujuan & " order by ItemSetNum"
            CMD = New MySqlCommand(str, CONDB)
            rd = CMD.ExecuteReader
            Do While rd.Read()
                i = i + 4

                Dim drw As DataRow = DtSetDet.NewRow
                drw.Item(0) = IIf(IsDBNull(rd("Stock")), "", rd("Stock"))
                drw.Item(1) = IIf(IsDBNull(rd("RefItemNum")), "", rd("RefItemNum"))
                ' Unlike the other columns, a NULL Item_Description is stored as 0 rather than "".
                drw.Item(2) = IIf(IsDBNull(rd("Item_Description")), 0, rd("Item_Description"))
                drw.Item(3) = IIf(IsDBNull(rd("ItemSetNum")), "", rd("ItemSetNum"))
                drw.Item(4) = IIf(IsDBNull(rd("Quantity")), "", rd("Quantity"))

                DtSetDet.Rows.Add(drw)

            Loop
            rd.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs whether or not the queries succeeded, and closing an already closed connection
        ' does nothing.
        CONDB.Close()
    End Sub

    ''' <summary>
    ''' jenis picks the source table and is compared case-insensitively. Any other value returns
    ''' nilai as is.
    ''' </summary>
    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        ItemNo = "" : ItemName = "" : Satuan = "" : Kelompok = "" : KategoriItem = "" : KdKelompok = "" : Keterangan = "" : StatusItem = "" : ItemKodeCari = "" : ItemNamaCari = "" : Kd_IKN = "" : KodeOB = "" : ItemNama = "" : NIK = "" : NAMA = ""
        Dim Sqlnyambrowse As String = ""
        Dim cekadadata As Integer
        Dim dataprodukxy As New DataSet

        ' Because of LCase, a value such as "ItemBarangXY" selects the same branch as
        ' "itembarangxy".
        Select Case LCase(jenis)
            Case "itembarangxy"
                ItemKodeCari = "ItemNo" : ItemNamaCari = "ItemName"
                Dim objfrm As New FrmBrowse
                Dim CONDB As New MySqlConnection
                CONDB = Koneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' No ORDER BY is used here, so rows arrive in whatever order the server returns
                ' them.
                Sqlnyambrowse = "SELECT * FROM " & DBITEMSET & SessionSetujuan & ""

                Dim cmdbrowse As New MySqlDataAdapter(Sqlnyambrowse, CONDB)
                Dim col As New DataColumn
                Dim cx As Short
                ' Fill opens the still-closed connection itself, loads the rows into table tmp,
                ' and closes the connection again.
                cekadadata = cmdbrowse.Fill(dataprodukxy, "tmp")
                ' cx starts at 0 and advances once per column, so it always matches the current
                ' column's index. Only Quantity, RefItemNum and ItemSetNum get new captions, and
                ' every other column keeps its name.
                For Each col In dataprodukxy.Tables("tmp").Columns
                    Dim s As String = col.ColumnName
                    Dim x As String = col.ColumnName
                    Select Case x
                        Case "Quantity"
                            s = "Qty"
                        Case "RefItemNum"
                            s = "Ref."
                        Case "ItemSetNum"
                            s = "No. Set"
                    End Select
                    dataprodukxy.Tables("tmp").Columns(cx).ColumnName = s
                    cx += 1
                Next


                objfrm.DtGrid.Text = "Browse Gudang "
                objfrm.DtGrid.DataSource = dataprodukxy
                objfrm.DtGrid.DataMember = "tmp"
                objfrm.Name = "Browse"
                ' These widths address the second and fourth columns by position, so the result
                ' depends on the table's column order, not on column names.
                objfrm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 250
                objfrm.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 60
                If nilai.Trim <> "" Then
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each row In objfrm.DtGrid.Rows
                        ' This is a case-insensitive prefix match on the second column. For
                        ' example, nilai " ab " is trimmed to "ab" and matches a cell "ABC-1",
                        ' because Left("abc-1", 2) is "ab". Only the first matching row is
                        ' activated.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(1).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = 1
                            Exit For
                        End If
                    Next
                End If
                ' ShowDialog blocks until the browse form closes, and the form is disposed right
                ' after.
                Dim statls As DialogResult = objfrm.ShowDialog
                objfrm.Dispose()
                ' ItemNo was blanked at entry and this method never assigns it again, so nilai
                ' changes only if ItemNo holds a value when the dialog returns. Otherwise the
                ' input comes back unchanged.
                If ItemNo <> "" Then
                    nilai = ItemNo
                End If
                GoTo akhir
            Case "itembarang"
                ItemKodeCari = "ItemNo" : ItemNamaCari = "ItemName"
                Dim objfrm As New FrmBrowse
                Dim CONDB As New MySqlConnection
                CONDB = Koneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' This follows the same flow as the branch above but reads the product table
                ' ordered by ItemNo. The caption changes apply only where that table has the
                ' matching column names.
                Sqlnyambrowse = "SELECT * FROM " & DB_Produk_Data & SessionSetujuan & " order by ItemNo"

                Dim cmdbrowse As New MySqlDataAdapter(Sqlnyambrowse, CONDB)
                Dim col As New DataColumn
                Dim cx As Short
                cekadadata = cmdbrowse.Fill(dataprodukxy, "tmp")
                For Each col In dataprodukxy.Tables("tmp").Columns
                    Dim s As String = col.ColumnName
                    Dim x As String = col.ColumnName
                    Select Case x
                        Case "Quantity"
                            s = "Qty"
                        Case "RefItemNum"
                            s = "Ref."
                        Case "ItemSetNum"
                            s = "No. Set"
                    End Select
                    dataprodukxy.Tables("tmp").Columns(cx).ColumnName = s
                    cx += 1
                Next


                objfrm.DtGrid.Text = "Browse Gudang "
                objfrm.DtGrid.DataSource = dataprodukxy
                objfrm.DtGrid.DataMember = "tmp"
                objfrm.Name = "Browse"
                objfrm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 250
                objfrm.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 60
                If nilai.Trim <> "" Then
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each row In objfrm.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(1).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = 1
                            Exit For
                        End If
                    Next
                End If
                Dim statls As DialogResult = objfrm.ShowDialog
                objfrm.Dispose()
                If ItemNo <> "" Then
                    nilai = ItemNo
                End If
        End Select
' Both branches end here, and any unmatched jenis falls straight through to return nilai.
akhir:
        Return nilai
    End Function


End Class
