' Shows a modal lookup grid for the delivery form and returns the code the user picked. FBrw
' chooses by jenis among three lookups: products of the branch named in TBoxStdQSJ (optionally
' narrowed by part), the same product list under the service keys, or the unit rows for the
' product typed in TBoxProduk. Each branch follows the same order of steps: fill a DataSet through
' a MySqlDataAdapter, rename its columns to display headers, bind it to the FrmBrowse grid,
' preselect the first row whose code starts with the typed text, show the dialog, and finally read
' the picked code from vxKode. The vx fields are class-level state that every call clears before
' any branch runs.
Imports MySql.Data.MySqlClient
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinStatusBar


Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    ' What the lookup dialogs hand back, and the part (bagian) filter of the product list.
    Dim vxKode, vxNama, vxSat, vxHrgAvg, vxStdQty, vxStdKet, vxStdNeto, vxSet, vxKode2, vxNama2, vxSat2, vxKode3, vxNama3, vxJnsSJ, vxScan As String
    ''' <summary>
    ''' Header that the product lookup gives its Kel column, so the product group shows as
    ''' "Kelompok".
    ''' </summary>
    Dim vbProK As String = "Kelompok"
    Friend WithEvents cbusebagian As New System.Windows.Forms.CheckBox
    Friend WithEvents TBoxBagian As New System.Windows.Forms.TextBox

    ''' <summary>
    ''' Shows a browse grid chosen by jenis (compared case-insensitively) and returns the picked
    ''' code. nilai is the typed text used to preselect a row. It is returned unchanged when
    ''' nothing is picked or when jenis matches no lookup.
    ''' </summary>
    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        Dim isSQL As String = ""
        Dim dstTemp As New DataSet
        Dim IsField2 As String
        Dim row As UltraGridRow
        Dim IsField As String = ""
        Dim i As Short

        'FIELD STD PRODUK
        vxKode = ""
        ' Every lookup field is blanked on each call, so the vxKode check after the dialog can
        ' only pass when vxKode was filled during this call; a code left over from an earlier pick
        ' cannot leak into the result.
        vxNama = ""
        vxSat = ""
        vxHrgAvg = ""
        vxStdQty = ""
        vxStdKet = ""
        vxStdNeto = ""
        vxSet = ""
        vxKode2 = ""
        vxNama2 = ""
        vxSat2 = ""
        vxKode3 = ""
        vxNama3 = ""
        vxJnsSJ = ""
        vxScan = ""
        'END FIELD

        If LCase(jenis) = "sjset_row_barang_first" Or LCase(jenis) = "sjset_row_barang_next" Then

            ' These three fields are given fixed values before the product dialog is shown; the
            ' service branch clears them instead.
            vxKode3 = "pertanian"
            vxNama3 = "Pertanian"
            vxJnsSJ = "Salesman"
            Dim scr As New FrmBrowse
            Dim connsql As New MySqlConnection
            connsql = ClsFrmDCbM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Dim sqlarr As String

            ' Only rows that have a header entry for the named branch, belong to a product group
            ' of that branch, and are not flagged repr = 'Y' are listed. Because they are sorted
            ' by code, the prefix search below picks the lowest matching code.
            sqlarr = "Select d.ProKode kode,d.ProNama nama,c.GBarang Kel from mst_produk_header a" _
                                   & " Inner Join mst_cabang b on a.CBKode=b.CBKode and b.CBNama = @cabang" _
                                   & " Inner Join Mst_Produk_Group c On c.KdCabang=b.CBKode" _
                                   & " Inner Join mst_produk d On d.ID=a.IDBrg and d.ProGroupID=c.Kd_Group" _
                                   & " Where a.IDBrg Is Not Null" _
                                   & " And coalesce(d.repr,'') <> 'Y'" _
                                 & (IIf(cbusebagian.Checked = False, "", " and d.probag=@bagian")) _
                              & " order by kode"

            Dim msc As New MySqlDataAdapter(sqlarr, connsql)
            msc.SelectCommand.Parameters.AddWithValue("@cabang", CStr(TBoxStdQSJ.Value))
            msc.SelectCommand.Parameters.AddWithValue("@bagian", TBoxBagian.Text)
            Dim dtc As New DataColumn
            ' Fill opens the connection itself if it is closed and returns it to that state
            ' afterwards, so no explicit Open or Close is needed here.
            Dim jmlh As Integer = msc.Fill(dstTemp)
            ' Columns are renamed by position, with i counting from 0. For example, kode, nama and
            ' Kel become Kode, Deskripsi and Kelompok, and any other column is labelled Satuan.
            For Each dtc In dstTemp.Tables(0).Columns
                IsField = dtc.ColumnName
                IsField2 = dtc.ColumnName
                Select Case IsField2
                    Case "kode"
                        IsField = "Kode"
                    Case "nama"
                        IsField = "Deskripsi"
                    Case "Kel" 'Kelompok Produk
                        IsField = vbProK
                    Case Else
                        IsField = "Satuan"
                End Select
                dstTemp.Tables(0).Columns(i).ColumnName = IsField
                i = i + 1
            Next dtc
            'Tambah Field Kelompok Produk
            scr.DtGrid.Text = "Global.Infragistics.Win.UltraWinGrid.UltraCombo, Version=13.2.20132.2091, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb"
            scr.DtGrid.DataSource = dstTemp
            scr.DtGrid.DataMember = "Table"
            scr.Name = "Tes"
            scr.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 200 'Master Produk (Kolom Kode)
            scr.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 400 'Master Produk (Kolom Deskripsi)
            scr.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 200 'Master Produk (Kolom Kelompok)
            ' Only a fourth column, if one exists, gets a width, so a result with just the three
            ' queried columns is never indexed past its end.
            If scr.DtGrid.DisplayLayout.Bands(0).Columns.Count > 3 Then scr.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 100 'Master Produk (Kolom Satuan)

            ' Prefix match, ignoring case and outer spaces. With nilai " AB ", the trimmed text
            ' "ab" is compared with the first 2 characters of each code, so "AB01" matches and is
            ' activated, and the search stops at the first hit. Blank text skips the search.
            If Trim(nilai) <> "" Then
                Dim IsiGrid = scr.DtGrid.Rows.GetEnumerator
                Do While IsiGrid.MoveNext
                    row = IsiGrid.Current
                    If Trim(nilai.ToLower) = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                        row.Activated = True
                        Exit Do
                    End If
                Loop
            End If
            ' ShowDialog blocks until the browse form closes, so vxKode is read only after the
            ' user has finished. Dispose then frees the form.
            Dim diagresult As DialogResult = scr.ShowDialog
            scr.Dispose()
            ' An empty vxKode, for example after the dialog was cancelled, leaves nilai as typed.
            If vxKode <> "" Then
                nilai = vxKode
            End If

        ElseIf LCase(jenis) = "sjset_row_jasa_first" Or LCase(jenis) = "sjset_row_jasa_next" Then
            ' The service keys run the same product query as the product branch, but with these
            ' three fields blank rather than preset.
            vxKode3 = ""
            vxNama3 = ""
            vxJnsSJ = ""
            Dim scr As New FrmBrowse
            Dim connsql As New MySqlConnection
            connsql = ClsFrmDCbM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Dim sqlarr As String

            sqlarr = "Select d.ProKode kode,d.ProNama nama,c.GBarang Kel from mst_produk_header a" _
                                   & " Inner Join mst_cabang b on a.CBKode=b.CBKode and b.CBNama = @cabang" _
                                   & " Inner Join Mst_Produk_Group c On c.KdCabang=b.CBKode" _
                                   & " Inner Join mst_produk d On d.ID=a.IDBrg and d.ProGroupID=c.Kd_Group" _
                                   & " Where a.IDBrg Is Not Null" _
                                   & " And coalesce(d.repr,'') <> 'Y'" _
                                 & (IIf(cbusebagian.Checked = False, "", " and d.probag=@bagian")) _
                              & " order by kode"

            Dim msc As New MySqlDataAdapter(sqlarr, connsql)
            msc.SelectCommand.Parameters.AddWithValue("@cabang", CStr(TBoxStdQSJ.Value))
            msc.SelectCommand.Parameters.AddWithValue("@bagian", TBoxBagian.Text)
            Dim dtc As New DataColumn
            Dim jmlh As Integer = msc.Fill(dstTemp)
            ' This mapping has no Kel case, so the product group column falls to Case Else and is
            ' headed Satuan here. For example, kode, nama and Kel become Kode, Deskripsi and
            ' Satuan.
            For Each dtc In dstTemp.Tables(0).Columns
                IsField = dtc.ColumnName
                IsField2 = dtc.ColumnName
                Select Case IsField2
                    Case "kode"
                        IsField = "Kode"
                    Case "nama"
                        IsField = "Deskripsi"
                    Case Else
                        IsField = "Satuan"
                End Select
                dstTemp.Tables(0).Columns(i).ColumnName = IsField
                i = i + 1
            Next dtc
            scr.DtGrid.Text = "Global.Infragistics.Win.UltraWinGrid.UltraCombo, Version=13.2.20132.2091, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb"
            scr.DtGrid.DataSource = dstTemp
            scr.DtGrid.DataMember = "Table"
            scr.Name = "Tes"
            ' Only the first two columns get widths here; the third keeps the grid's default
            ' width.
            scr.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 100
            scr.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 200
            If Trim(nilai) <> "" Then
                Dim rowx As UltraGridRow
                Dim IsiGrid = scr.DtGrid.Rows.GetEnumerator
                Do While IsiGrid.MoveNext
                    rowx = IsiGrid.Current
                    If Trim(nilai.ToLower) = Microsoft.VisualBasic.Left(rowx.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                        rowx.Activated = True
                        Exit Do
                    End If
                Loop
            End If
            scr.ShowDialog()
            scr.Dispose()
            If vxKode <> "" Then
                nilai = vxKode
            End If

        ElseIf LCase(jenis) = "sjset_satuan" Then
            ' Same fixed values as the product branch, set before the unit dialog opens.
            vxKode3 = "pertanian"
            vxNama3 = "Pertanian"
            vxJnsSJ = "Salesman"
            Dim scr As New FrmBrowse
            Dim connsql As New MySqlConnection
            connsql = ClsFrmDCbM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Select Case LCase(jenis)
                Case "sjset_satuan"
                    ' Unit rows are picked by the product code currently typed in TBoxProduk and
                    ' by the branch in TBoxStdQSJ, so an empty TBoxProduk lists only rows whose
                    ' ProKode is empty.
                    isSQL = "select * from mst_sat_beli where ProKode=@produk And Cabang=@cabang"
                Case "sjset_row_jasa_first", "sjset_row_jasa_next"
                    isSQL = "select * from mst_sat_beli where ProKode=@produk And Cabang=@cabang"
            End Select
            Dim msc As New MySqlDataAdapter(isSQL, connsql)
            msc.SelectCommand.Parameters.AddWithValue("@produk", TBoxProduk.Text)
            msc.SelectCommand.Parameters.AddWithValue("@cabang", CStr(TBoxStdQSJ.Value))
            Dim dtc As New DataColumn
            Dim jmlh As Integer = msc.Fill(dstTemp)
            ' ProKode is headed Kode and Satuan keeps its name; every other column that select *
            ' returns is labelled Faktor.
            For Each dtc In dstTemp.Tables(0).Columns
                IsField = dtc.ColumnName
                IsField2 = dtc.ColumnName
                Select Case IsField2
                    Case "ProKode"
                        IsField = "Kode"
                    Case "Satuan"
                        IsField = "Satuan"
                    Case Else
                        IsField = "Faktor"
                End Select
                dstTemp.Tables(0).Columns(i).ColumnName = IsField
                i = i + 1
            Next dtc
            scr.DtGrid.Text = "Global.Infragistics.Win.UltraWinGrid.UltraCombo, Version=13.2.20132.2091, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb"
            scr.DtGrid.DataSource = dstTemp
            scr.DtGrid.DataMember = "Table"
            scr.Name = "Tes"
            scr.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 200
            ' Widths are set for the first and third columns only; the second keeps its default
            ' width.
            scr.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 200
            If Trim(nilai) <> "" Then
                Dim rowx As UltraGridRow
                Dim IsiGrid = scr.DtGrid.Rows.GetEnumerator
                Do While IsiGrid.MoveNext
                    rowx = IsiGrid.Current
                    ' Same case-insensitive prefix search as the product lookup, here on the first
                    ' column, which select * returns first from mst_sat_beli.
                    If Trim(nilai.ToLower) = Microsoft.VisualBasic.Left(rowx.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                        rowx.Activated = True
                        Exit Do
                    End If
                Loop
            End If
            scr.ShowDialog()
            scr.Dispose()
            If vxKode <> "" Then
                nilai = vxKode
            End If
        End If
        ' Either the code picked in whichever dialog ran, or the caller's nilai untouched when no
        ' branch matched jenis or nothing was picked.
        Return nilai
    End Function
End Class
