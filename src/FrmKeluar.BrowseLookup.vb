' Looks up records for this form from MySQL and returns the code the user picks. FBrw chooses a
' query and a grid layout from a key, fills a DataSet, renames some columns, and shows a modal
' browse dialog over the rows. Results travel through the shared fields declared below: FBrw
' clears them, opens the dialog, and afterwards reads SearchCode (and, in most cases,
' BrowseDipilih) to decide whether a pick happened. The item cases also copy the companion fields
' into the active row of GridKeluar, and the PO cases read that row's item code. Callers therefore
' need an active row in GridKeluar before using those keys.
Imports MySql.Data.MySqlClient
Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are class-level, so they keep their values across the modal dialog call. SearchCode is
    ''' read back as the picked code, and CBarang, CUOM, CUOMT, CKelompok and CMPPN are copied out
    ''' after an item or bukabln pick. Status, NolDokumen, SLKPB, SPO and SKontrak get per-case
    ''' digit strings before a dialog opens. BrowseDipilih gates acceptance of SearchCode in most
    ''' cases.
    ''' </summary>
    Dim SearchCode, CBarang, CUOM, CUOMT, CKelompok, CMPPN, WHSLama, WHSBaru, Status, NolDokumen, SLKPB, SPO, SKontrak, SDR, SBTB As String, BrowseDipilih As Boolean
#Region "Function"

    ''' <summary>
    ''' Opens the lookup dialog chosen by jenis (not case-sensitive) and returns the chosen code,
    ''' or nilai unchanged when nothing is picked or the key matches no case. A non-empty nilai is
    ''' used as a prefix to pre-select the first matching row.
    ''' </summary>
    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
TryAgain:
        ' Each call blanks all of these shared values. A non-empty SearchCode after ShowDialog can
        ' then only come from a write made while that dialog was open, not from an earlier lookup.
        ' BrowseDipilih is not part of this reset.
        SearchCode = ""
        CBarang = ""
        CUOM = ""
        CUOMT = ""
        CKelompok = ""
        CMPPN = ""
        WHSLama = ""
        WHSBaru = ""
        Status = ""
        NolDokumen = ""
        SLKPB = ""
        SPO = ""
        SKontrak = ""
        SDR = ""
        SBTB = ""
        Dim sqlstr As String = ""
        ' One DataSet serves whichever case runs. It is disposed at tutupbrw1, which control
        ' reaches after every case, including the one that ends without a GoTo.
        Dim ds As New DataSet
        ' Lower-casing the key is what lets every Case label be written in lower case only.
        Select Case LCase(jenis)
            Case "fakturkeluar"
                ' This case uses FrmBrowse1 instead of FrmBrowse and builds no query here;
                ' strtransaksi is the only input it gets. Unlike the other cases, only SearchCode
                ' is checked afterwards, not BrowseDipilih.
                Dim disp As New FrmBrowse1
                disp.strtransaksi = "fakturkeluar"
                ' ShowDialog blocks until the dialog closes, so SearchCode is examined only once
                ' the user is finished.
                disp.ShowDialog()
                If SearchCode <> "" Then nilai = SearchCode
                disp.Dispose()
                GoTo tutupbrw1
            Case "belanja"
                ' Fixed digit strings are stored before the dialog opens; FBrw itself never reads
                ' them back.
                Status = "0"
                NolDokumen = "1"
                Dim disp As New FrmBrowse
                ' The new connection object is replaced by the one DCO.F_con returns. If that
                ' connection is closed, the adapter opens it for Fill and closes it again.
                Dim con As New MySqlConnection
                con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Takes every row of belanja with its payment columns, newest invoice date first
                ' and, within one date, highest invoice number first. SvrDB_ is concatenated in as
                ' the schema name, not passed as a parameter.
                sqlstr = "SELECT no_faktur,tgl_faktur,tgl_terima,Durasi_hari,jatuh_tempo, umur," & _
                                "saldo_hari,Supplier,Total_belanja,Total_bayar,Selisih,status,tgl_bayar,Jenis_bayar,No_bg" & _
                                " FROM " & SvrDB_ & ".belanja ORDER BY tgl_faktur desc,no_faktur desc"
                Dim sda As New MySqlDataAdapter(sqlstr, con)
                Dim dta As New DataColumn
                ' Fill creates table "ds" with one column per selected field, named as the SELECT
                ' returns them. The returned row count is not used afterwards.
                Dim irow1 As Integer = sda.Fill(ds, "ds")
                Dim a, b As String
FilluserRelated1:
                ' x starts at 0 and rises by one per pass, so Columns(x) is always the column dta
                ' the loop is visiting, and renaming Columns(x) renames dta. Names not listed keep
                ' their database spelling: "no_faktur" stays as it is, while "No_bg" becomes
                ' "No_BG".
                Dim x As Short
                For Each dta In ds.Tables("ds").Columns
                    a = dta.ColumnName
                    b = dta.ColumnName
                    Select Case b
                        Case "subtotal"
                            a = "Subtotal"
                        Case "Stock"
                            a = "Stock_Bahan"
                        Case "No_bg"
                            a = "No_BG"
                    End Select
                    ds.Tables("ds").Columns(x).ColumnName = a
                    x = x + 1
                Next
                disp.DtGrid.Text = "Forms ""Belanja Detail"""
                ' Binding to the DataSet with DataMember "ds" makes band 0 show the renamed table,
                ' so the Columns keys used next must match the renamed headings.
                disp.DtGrid.DataSource = ds
                disp.DtGrid.DataMember = "ds"
                disp.Name = "Belanja"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("No_faktur").Width = "203"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("No_Faktur").Width = "203"
                ' Pre-selection compares the trimmed nilai, ignoring case, with the same number of
                ' leading characters of each row's invoice number. For example, " fk2 " becomes
                ' "fk2" (length 3), and a row "FK2024-01" yields "fk2" and is activated. The loop
                ' stops at the first hit, so with newest-first order the most recent match wins;
                ' with no hit, no row is activated.
                If nilai.Trim <> "" Then
                    Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each dr In disp.DtGrid.Rows
                        If nilai.Trim.ToLower = LCase(Microsoft.VisualBasic.Left(dr.Cells("No_faktur").Text.ToLower, nilai.Trim.Length)) Then
                            dr.Activated = True
                            Exit For
                        End If
                    Next
                End If
                disp.ShowDialog()
                ' nilai changes only when the dialog left a non-empty SearchCode and BrowseDipilih
                ' is True. Otherwise the caller gets back exactly what it passed in.
                If SearchCode <> "" And BrowseDipilih = True Then nilai = SearchCode
                disp.Dispose()
                ds.Dispose()
            ' Same query, renaming, layout and pre-selection as belanja; this body ends with an
            ' explicit jump to tutupbrw1.
            Case "belanjaall"
                Status = "0"
                NolDokumen = "1"
                Dim disp As New FrmBrowse
                Dim con As New MySqlConnection
                con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                sqlstr = "SELECT no_faktur,tgl_faktur,tgl_terima,Durasi_hari,jatuh_tempo, umur," & _
                                "saldo_hari,Supplier,Total_belanja,Total_bayar,Selisih,status,tgl_bayar,Jenis_bayar,No_bg" & _
                                " FROM " & SvrDB_ & ".belanja ORDER BY tgl_faktur desc,no_faktur desc"
                Dim sda As New MySqlDataAdapter(sqlstr, con)
                Dim dta As New DataColumn
                Dim irow1 As Integer = sda.Fill(ds, "ds")
                Dim a, b As String
FilluserRelated2:
                Dim x As Short
                For Each dta In ds.Tables("ds").Columns
                    a = dta.ColumnName
                    b = dta.ColumnName
                    Select Case b
                        Case "subtotal"
                            a = "Subtotal"
                        Case "Stock"
                            a = "Stock_Bahan"
                        Case "No_bg"
                            a = "No_BG"
                    End Select
                    ds.Tables("ds").Columns(x).ColumnName = a
                    x = x + 1
                Next
                disp.DtGrid.Text = "Forms ""Belanja Detail"""
                disp.DtGrid.DataSource = ds
                disp.DtGrid.DataMember = "ds"
                disp.Name = "Belanja"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("No_faktur").Width = "203"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("No_Faktur").Width = "203"
                If nilai.Trim <> "" Then
                    Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each dr In disp.DtGrid.Rows
                        If nilai.Trim.ToLower = LCase(Microsoft.VisualBasic.Left(dr.Cells("No_faktur").Text.ToLower, nilai.Trim.Length)) Then
                            dr.Activated = True
                            Exit For
                        End If
                    Next
                End If
                disp.ShowDialog()
                If SearchCode <> "" And BrowseDipilih = True Then nilai = SearchCode
                disp.Dispose()
                GoTo tutupbrw1
            Case "barang"
                Status = "0"
                NolDokumen = "1"
                ' Besides Status and NolDokumen, the item lookups also set SLKPB, SPO and SKontrak
                ' to their own digit strings.
                SLKPB = "2"
                SPO = "3"
                SKontrak = "4"
                Dim disp As New FrmBrowse
                Dim con As New MySqlConnection
                con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Item lines from every document except the one whose number is in TBoxNo1, so the
                ' document being edited is left out of its own lookup. The number goes in through
                ' @nomor rather than into the SQL text.
                sqlstr = "SELECT no_faktur,tgl_faktur,tgl_terima,Supplier,KodeBarang,NamaBarang,Stock,subtotal," & _
                                "nopo2,statustransaksi,kodesupplier,No_bg FROM " & SvrDB_ & _
                                ".belanja WHERE no_faktur<>@nomor ORDER BY tgl_faktur desc,no_faktur desc"
                Dim sda As New MySqlDataAdapter(sqlstr, con)
                ' The parameter must be on the SelectCommand before Fill, because Fill is when the
                ' query actually runs.
                sda.SelectCommand.Parameters.AddWithValue("@nomor", TBoxNo1.Text.Trim)
                Dim dta As New DataColumn
                Dim irow1 As Integer = sda.Fill(ds, "ds")
                Dim a, b As String
FilluserRelated3:
                ' On top of the belanja renames, this map turns nopo2, statustransaksi and
                ' kodesupplier into No_po, Status_transaksi and Kode_supplier. Stock becomes
                ' Stock_Bahan.
                Dim x As Short
                For Each dta In ds.Tables("ds").Columns
                    a = dta.ColumnName
                    b = dta.ColumnName
                    Select Case b
                        Case "subtotal"
                            a = "Subtotal"
                        Case "Stock"
                            a = "Stock_Bahan"
                        Case "nopo2"
                            a = "No_po"
                        Case "statustransaksi"
                            a = "Status_transaksi"
                        Case "kodesupplier"
                            a = "Kode_supplier"
                        Case "No_bg"
                            a = "No_BG"
                    End Select
                    ds.Tables("ds").Columns(x).ColumnName = a
                    x = x + 1
                Next
                disp.DtGrid.Text = "Forms ""Barang Keluar"""
                disp.DtGrid.DataSource = ds
                disp.DtGrid.DataMember = "ds"
                disp.Name = "Belanja"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("No_faktur").Width = "145"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Supplier").Width = "250"
                ' Both date columns display literals and prompt characters and take input as
                ' dd/mm/yyyy; the widths enlarge the invoice, supplier and date columns.
                disp.DtGrid.DisplayLayout.Bands(0).Columns("tgl_faktur").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsAndPromptChars
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Tgl_Faktur").Width = "130"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("tgl_faktur").MaskInput = "dd/mm/yyyy"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("tgl_terima").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsAndPromptChars
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Tgl_Terima").Width = "130"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("tgl_terima").MaskInput = "dd/mm/yyyy"
                If nilai.Trim <> "" Then
                    Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each dr In disp.DtGrid.Rows
                        If nilai.Trim.ToLower = LCase(Microsoft.VisualBasic.Left(dr.Cells("No_faktur").Text.ToLower, nilai.Trim.Length)) Then
                            dr.Activated = True
                            Exit For
                        End If
                    Next
                End If
                disp.ShowDialog()
                ' On a confirmed pick, the code and its companion fields are written into
                ' GridKeluar's active row. That grid must have an active row with these column
                ' keys, otherwise ActiveRow is Nothing and these assignments throw.
                If SearchCode <> "" And BrowseDipilih = True Then
                    nilai = SearchCode
                    GridKeluar.ActiveRow.Cells("Kodebarang").Value = SearchCode
                    GridKeluar.ActiveRow.Cells("NamaBarang").Value = CBarang
                    GridKeluar.ActiveRow.Cells("Kodesatuan").Value = CUOM
                    GridKeluar.ActiveRow.Cells("Namasatuan").Value = CUOMT
                    GridKeluar.ActiveRow.Cells("Kodekelompok").Value = CKelompok
                    GridKeluar.ActiveRow.Cells("Kodembpp").Value = CMPPN
                    ' Pcs is derived only when both Stock_Bahan and satuan_std in that row are
                    ' positive, which also keeps the divisor off zero. For example, Stock_Bahan
                    ' 120 and Satuan_std 12 give Pcs 10; with Satuan_std 0, Pcs keeps its previous
                    ' value.
                    If GridKeluar.ActiveRow.Cells("Stock_Bahan").Value > 0 And GridKeluar.ActiveRow.Cells("satuan_std").Value > 0 Then
                        GridKeluar.ActiveRow.Cells("Pcs").Value = GridKeluar.ActiveRow.Cells("Stock_Bahan").Value / GridKeluar.ActiveRow.Cells("Satuan_std").Value
                    End If
                End If
                disp.Dispose()
                GoTo tutupbrw1
            ' Mirrors barang, except that the query keeps only rows whose number equals TBoxNo1
            ' (the lines of the current document) and the grid caption differs.
            Case "barangall"
                Status = "0"
                NolDokumen = "1"
                SLKPB = "2"
                SPO = "3"
                SKontrak = "4"
                Dim disp As New FrmBrowse
                Dim con As New MySqlConnection
                con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                sqlstr = "SELECT no_faktur,tgl_faktur,tgl_terima,Supplier,KodeBarang,NamaBarang,Stock,subtotal," & _
                                "nopo2,statustransaksi,kodesupplier,No_bg FROM " & SvrDB_ & _
                                ".belanja WHERE no_faktur=@nomor ORDER BY tgl_faktur desc,no_faktur desc"
                Dim sda As New MySqlDataAdapter(sqlstr, con)
                sda.SelectCommand.Parameters.AddWithValue("@nomor", TBoxNo1.Text.Trim)
                Dim dta As New DataColumn
                ' The row count from Fill is not captured in this case.
                sda.Fill(ds, "ds")
                Dim a, b As String
FilluserRelated4:
                Dim x As Short
                For Each dta In ds.Tables("ds").Columns
                    a = dta.ColumnName
                    b = dta.ColumnName
                    Select Case b
                        Case "subtotal"
                            a = "Subtotal"
                        Case "Stock"
                            a = "Stock_Bahan"
                        Case "nopo2"
                            a = "No_po"
                        Case "statustransaksi"
                            a = "Status_transaksi"
                        Case "kodesupplier"
                            a = "Kode_supplier"
                        Case "No_bg"
                            a = "No_BG"
                    End Select
                    ds.Tables("ds").Columns(x).ColumnName = a
                    x = x + 1
                Next
                disp.DtGrid.Text = "Forms ""Barang Keluar Detail"""
                disp.DtGrid.DataSource = ds
                disp.DtGrid.DataMember = "ds"
                disp.Name = "Belanja"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("No_faktur").Width = "145"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Supplier").Width = "250"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("tgl_faktur").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsAndPromptChars
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Tgl_Faktur").Width = "130"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("tgl_faktur").MaskInput = "dd/mm/yyyy"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("tgl_terima").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsAndPromptChars
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Tgl_Terima").Width = "130"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("tgl_terima").MaskInput = "dd/mm/yyyy"
                If nilai.Trim <> "" Then
                    Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each dr In disp.DtGrid.Rows
                        If nilai.Trim.ToLower = LCase(Microsoft.VisualBasic.Left(dr.Cells("No_faktur").Text.ToLower, nilai.Trim.Length)) Then
                            dr.Activated = True
                            Exit For
                        End If
                    Next
                End If
                disp.ShowDialog()
                If SearchCode <> "" And BrowseDipilih = True Then
                    nilai = SearchCode
                    GridKeluar.ActiveRow.Cells("Kodebarang").Value = SearchCode
                    GridKeluar.ActiveRow.Cells("NamaBarang").Value = CBarang
                    GridKeluar.ActiveRow.Cells("Kodesatuan").Value = CUOM
                    GridKeluar.ActiveRow.Cells("Namasatuan").Value = CUOMT
                    GridKeluar.ActiveRow.Cells("Kodekelompok").Value = CKelompok
                    GridKeluar.ActiveRow.Cells("Kodembpp").Value = CMPPN
                    If GridKeluar.ActiveRow.Cells("Stock_Bahan").Value > 0 And GridKeluar.ActiveRow.Cells("satuan_std").Value > 0 Then
                        GridKeluar.ActiveRow.Cells("Pcs").Value = GridKeluar.ActiveRow.Cells("Stock_Bahan").Value / GridKeluar.ActiveRow.Cells("Satuan_std").Value
                    End If
                End If
                disp.Dispose()
                GoTo tutupbrw1
            Case "bukabln"
                ' Only Status is set here; NolDokumen and the other strings stay blank from the
                ' reset at the top.
                Status = "2"
                Dim disp As New FrmBrowse
                Dim con As New MySqlConnection
                con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Reads bukabln sorted descending by GudangBuka and, within each value, largest
                ' Stock first.
                sqlstr = "SELECT KodeBarang,NamaBarang,Stock,Satuan,kel,Status,GudangBuka,bln_Stok" & _
                                " FROM " & SvrDB_ & ".bukabln ORDER BY GudangBuka desc,Stock desc"
                Dim sda As New MySqlDataAdapter(sqlstr, con)
                Dim dta As New DataColumn
                Dim irow1 As Integer = sda.Fill(ds, "ds")
                Dim a, b As String
FilluserRelated5:
                ' Renames kel, Satuan, GudangBuka and bln_Stok. KodeBarang keeps its name, and the
                ' pre-selection below relies on that key.
                Dim x As Short
                For Each dta In ds.Tables("ds").Columns
                    a = dta.ColumnName
                    b = dta.ColumnName
                    Select Case b
                        Case "kel"
                            a = "Kelompok"
                        Case "Satuan"
                            a = "Nama_Satuan"
                        Case "GudangBuka"
                            a = "Gudang_Buka"
                        Case "bln_Stok"
                            a = "Bulan_Stok"
                    End Select
                    ds.Tables("ds").Columns(x).ColumnName = a
                    x = x + 1
                Next
                disp.DtGrid.Text = "Forms ""Belanja Detail"""
                disp.DtGrid.DataSource = ds
                disp.DtGrid.DataMember = "ds"
                disp.Name = "Belanja"
                ' This map has no Stock entry, so the column keeps its own name and is styled bold
                ' and dark green under that key.
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Stock").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Stock").CellAppearance.ForeColor = Color.DarkGreen
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Stock").Width = "85"
                Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow
                If nilai.Trim <> "" Then
                    For Each dr In disp.DtGrid.Rows
                        ' This lookup matches the prefix of the item code instead of an invoice
                        ' number; the rule is otherwise the same.
                        If nilai.Trim.ToLower = LCase(Microsoft.VisualBasic.Left(dr.Cells("KodeBarang").Text.ToLower, nilai.Trim.Length)) Then
                            dr.Activated = True
                            Exit For
                        End If
                    Next
                End If
                disp.ShowDialog()
                ' A confirmed pick puts CBarang into TBoxPO; nothing is written to GridKeluar in
                ' this case.
                If SearchCode <> "" And BrowseDipilih = True Then
                    nilai = SearchCode
                    TBoxPO.Text = CBarang
                End If
                disp.Dispose()
                GoTo tutupbrw1
            ' Both keys share one body and branch on jenis only where the query and layout differ;
            ' Status "5" and NolDokumen "0" apply to both.
            Case "po", "pobarang"
                Status = "5"
                NolDokumen = "0"
                SLKPB = "2"
                SPO = "3"
                Dim disp As New FrmBrowse
                Dim con As New MySqlConnection
                con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Dim a As String
                Select Case LCase(jenis)
                    Case "po"
                        ' po lists only orders with statustransaksi 0 for the item, newest order
                        ' date first, and GROUP BY nopo leaves one row per order number. The left
                        ' join keeps orders whose supplier id has no match; their supplier name is
                        ' null.
                        sqlstr = "SELECT tbpo.nopo as po,tbpo.TglPO,tbpo.kodesupplier,tbsupplier.namasupplier,tbpo.totalpo,tbpo.statuspo,tbpo.statustransaksi" & _
                                        " FROM " & SvrDB_ & ".tbpo left join tbsupplier on tbpo.kodesupplier=tbsupplier.supplierid" & _
                                        " WHERE tbpo.kodebarang=@kode"
                        sqlstr = sqlstr & " AND tbpo.statustransaksi=0 GROUP BY tbpo.nopo ORDER BY tbpo.TglPO desc,tbpo.nopo desc"
                    Case "pobarang"
                        ' pobarang drops the statustransaksi filter, so orders of every status
                        ' appear, sorted by supplier name and then by order number descending.
                        sqlstr = "SELECT tbpo.nopo as po,tbpo.TglPO,tbpo.kodesupplier,tbsupplier.namasupplier,tbpo.totalpo,tbpo.statuspo,tbpo.statustransaksi" & _
                                        " FROM " & SvrDB_ & ".tbpo left join tbsupplier on tbpo.kodesupplier=tbsupplier.supplierid" & _
                                        " WHERE tbpo.kodebarang=@kode"
                        sqlstr = sqlstr & " GROUP BY tbpo.nopo ORDER BY tbsupplier.namasupplier,tbpo.nopo desc"
                End Select
                Dim sda As New MySqlDataAdapter(sqlstr, con)
                ' The item code comes from GridKeluar's active row, so that row must exist before
                ' either PO key is used.
                sda.SelectCommand.Parameters.AddWithValue("@kode", GridKeluar.ActiveRow.Cells("Kodebarang").Value)
                Dim dta As New DataColumn
                Dim irow1 As Integer = sda.Fill(ds, "ds")
                Dim b As String
FilluserRelated6:
                ' The alias po becomes No_PO, the key the layout and pre-selection below depend
                ' on. a is declared before the inner Select and reused by this loop.
                Dim x As Short
                For Each dta In ds.Tables("ds").Columns
                    a = dta.ColumnName
                    b = dta.ColumnName
                    Select Case b
                        Case "po"
                            a = "No_PO"
                        Case "statuspo"
                            a = "Status_PO"
                        Case "kodesupplier"
                            a = "Kode_Supplier"
                        Case "No_bg"
                            a = "No_BG"
                    End Select
                    ds.Tables("ds").Columns(x).ColumnName = a
                    x = x + 1
                Next
                disp.DtGrid.Text = "Forms ""PO"""
                disp.DtGrid.DataSource = ds
                disp.DtGrid.DataMember = "ds"
                disp.Name = "Belanja"
                ' Widths differ by key: po widens the order date, and pobarang widens the supplier
                ' name it sorts on.
                Select Case LCase(jenis)
                    Case "po"
                        disp.DtGrid.DisplayLayout.Bands(0).Columns("No_PO").Width = "180"
                        disp.DtGrid.DisplayLayout.Bands(0).Columns("TglPO").Width = "110"
                    Case "pobarang"
                        disp.DtGrid.DisplayLayout.Bands(0).Columns("No_PO").Width = "180"
                        disp.DtGrid.DisplayLayout.Bands(0).Columns("namasupplier").Width = "290"
                End Select
                ' totalpo gets a twelve-digit input mask. statustransaksi is hidden in both
                ' variants, although only po filters it to 0.
                disp.DtGrid.DisplayLayout.Bands(0).Columns("totalpo").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsAndPromptChars
                disp.DtGrid.DisplayLayout.Bands(0).Columns("totalpo").Width = "130"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("totalPO").MaskInput = "############"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("statustransaksi").Hidden = True
                If nilai.Trim <> "" Then
                    Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each dr In disp.DtGrid.Rows
                        ' The prefix match runs against the renamed No_PO column, using the same
                        ' rule as the invoice lookups.
                        If nilai.Trim.ToLower = LCase(Microsoft.VisualBasic.Left(dr.Cells("No_PO").Text.ToLower, nilai.Trim.Length)) Then
                            dr.Activated = True
                            Exit For
                        End If
                    Next
                End If
                disp.ShowDialog()
                If SearchCode <> "" And BrowseDipilih = True Then nilai = SearchCode
                disp.Dispose()
                GoTo tutupbrw1
            Case "total"
                ' Lists open order headers for every item, not only the active row's item. The
                ' inner join drops orders whose supplier id has no supplier row, unlike the left
                ' join in the PO cases.
                Dim disp As New FrmBrowse
                Dim con As New MySqlConnection
                con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Most columns are aliased in the SQL itself, so few entries of the rename map
                ' below find anything to change in this result.
                sqlstr = "SELECT Nopo as Nomor_purchase_order,TglPO as tanggal_purchase_order, " & _
                              "kodeSupplier,tbsupplier.namasupplier as Nama_Supplier,PPN,DISC,CASH,KREDIT," & _
                              "ADMINBANK as ADMIN,statuspo,PELUNASAN,KWEXPORT,KWLOKAL,DANAMITRA,DISCTAMBAHAN,totalpo as TotalRupiah, " & _
                              "bayar1 as Der_Pertama,dp1,bayar2 as DP_ke_2,totaldp1 as TotalDP_Pertama, " & _
                              "totaldp2 as Total, " & _
                              "bayar3 as sisahutang,bayar3n as strsisahutang,dpakhir as DP_Akhir,click1,toleransi " & _
                              "FROM " & SvrDB_ & ".tbpo " & _
                              "inner join tbsupplier on tbpo.kodesupplier=tbsupplier.supplierid " & _
                              "WHERE statustransaksi=0 Group By tbpo.nopo "
                ' Orders are listed by order number descending, not by date.
                sqlstr = sqlstr & "ORDER BY tbpo.Nopo desc "
                Dim sda As New MySqlDataAdapter(sqlstr, con)
                Dim dta As New DataColumn
                Dim irow1 As Integer = sda.Fill(ds, "ds")
FilluserRelated7:
                Dim x As Short
                For Each dta In ds.Tables("ds").Columns
                    ' In this case a and b are declared inside the loop, so they are fresh on each
                    ' pass.
                    Dim a As String = dta.ColumnName
                    Dim b As String = dta.ColumnName
                    Select Case b
                        Case "subtotal"
                            a = "Subtotal"
                        Case "Stock"
                            a = "Stock_Bahan"
                        Case "po"
                            a = "No_PO"
                        Case "statuspo"
                            a = "Status_PO"
                        Case "kodesupplier"
                            a = "Kode_Supplier"
                        Case "No_bg"
                            a = "No_BG"
                    End Select
                    ds.Tables("ds").Columns(x).ColumnName = a
                    x = x + 1
                Next
                disp.DtGrid.Text = "Forms ""PO"""
                disp.DtGrid.DataSource = ds
                disp.DtGrid.DataMember = "ds"
                disp.Name = "Belanja"
                ' The layout keys are the SQL aliases such as Nomor_purchase_order and
                ' TotalRupiah; click1 is hidden from view.
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Nomor_purchase_order").Width = "180"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("Nama_Supplier").Width = "290"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("TotalRupiah").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsAndPromptChars
                disp.DtGrid.DisplayLayout.Bands(0).Columns("TotalRupiah").Width = "130"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("TotalRupiah").MaskInput = "############"
                disp.DtGrid.DisplayLayout.Bands(0).Columns("click1").Hidden = True
                If nilai.Trim <> "" Then
                    Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each dr In disp.DtGrid.Rows
                        ' Pre-selection matches against the order-number alias, with the same
                        ' prefix rule as above.
                        If nilai.Trim.ToLower = LCase(Microsoft.VisualBasic.Left(dr.Cells("Nomor_purchase_order").Text.ToLower, nilai.Trim.Length)) Then
                            dr.Activated = True
                            Exit For
                        End If
                    Next
                End If
                ' No selection is read back after this dialog, so the function returns nilai as
                ' it was passed in.
                disp.ShowDialog()
                disp.Dispose()
                GoTo tutupbrw1
        End Select
' Common exit: every case ends here, whether by GoTo or by leaving the Select.
tutupbrw1:
        ds.Dispose()
        ' Assigning to the function name sets the return value: the picked code, or the original
        ' nilai if no pick was confirmed.
        FBrw = nilai
    End Function

#End Region
End Class
