' Shows a modal lookup grid for the purchase form and hands back the code the user picks. FBrw
' clears the shared FrmBrowse result fields and picks a branch from jenis. Each database branch
' fills a DataSet from MySQL through a MySqlDataAdapter, renames some columns, binds the table to
' the dialog's Infragistics grid, pre-activates the first row whose code starts with the current
' value, then shows the dialog modally. Once the dialog closes, the pick is read back from the
' shared FrmBrowse fields, so those fields must be reset before every dialog. FAlamat supplies the
' address expression for the queries, and DtLokasi maps the location combo's code to the value
' matched against purchase.Gudang.
Imports MySql.Data.MySqlClient
Partial Public Class FrmPH
    ''' <summary>
    ''' FAlamat is spliced as raw SQL into the select list and aliased Alamat, so it must stay a
    ''' valid column expression for the joined tables. DtLokasi is only read, by the nota branch,
    ''' which searches it by Kode_Relasi and takes column index 1 of the first match.
    ''' </summary>
    Dim FAlamat As String = "relasi.Alamat", DtLokasi As New DataTable

    ''' <summary>
    ''' Runs the lookup named by jenis (matched case-insensitively) and returns the chosen code. If
    ''' nothing is picked, or jenis matches no case, nilai comes back exactly as passed in,
    ''' untrimmed.
    ''' </summary>
    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        ' The dialogs report the user's pick through these FrmBrowse members, and FBrw reads them
        ' back after the dialog closes. Clearing them first keeps a pick from an earlier call from
        ' being returned as this call's result when the user closes without choosing.
        FrmBrowse.Kode = ""
        FrmBrowse.Nama = ""
        FrmBrowse.Kode2 = ""
        FrmBrowse.Nama2 = ""
        FrmBrowse.Kode3 = ""
        FrmBrowse.Nama3 = ""
        FrmBrowse.Kode4 = ""
        FrmBrowse.Nama4 = ""
        FrmBrowse.Bon = ""
        FrmBrowse.Tran = ""
        FrmBrowse.Kode5 = ""
        FrmBrowse.Nama5 = ""
        FrmBrowse.Kode6 = ""
        FrmBrowse.Nama6 = ""
        FrmBrowse.Kode7 = ""
        Dim str As String = ""
        Dim DS As New DataSet
        ' LCase makes the match case-insensitive, so "NOSUP" and "Nosup" both take the nosup
        ' branch.
        Select Case LCase(jenis)
            ' Opens FrmBrowse1 instead of FrmBrowse. Its answer is still read from FrmBrowse.Kode,
            ' and unlike the other branches it does not also require FrmBrowse.Pilih.
            Case "brnd"
                Dim dx As New FrmBrowse1
                dx.strtransaksi = "Buktikas"
                Dim hasil As DialogResult = dx.ShowDialog()
                ' The dialog is disposed before its result is read; the result survives because it
                ' lives in the FrmBrowse members, not on the disposed instance.
                dx.Dispose()
                If FrmBrowse.Kode <> "" Then
                    nilai = FrmBrowse.Kode
                End If

            ' Lists every purchase whose Sts_Hutang is 'No', oldest Tgl_Bukti first, with no
            ' filter by supplier or location.
            Case "nosup"
                ' Bon and Tran are set on FrmBrowse before the dialog instance is created, so the
                ' values are already in place when the dialog starts.
                FrmBrowse.Bon = "Purchase Hutang"
                FrmBrowse.Tran = "Hutang"
                Dim d As New FrmBrowse
                Dim conn As New MySqlConnection
                conn = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Resulting column order, relied on by the index-based layout below: 0
                ' Nomor_Bukti, 1 Tanggal (dd/mm/yyyy text), 2 Nama_Relasi, 3 Alamat, 4 Hutang, 5
                ' Keterangan, 6 Pembayaran, 7 Sisa. The left joins keep purchases that lack a
                ' matching relasi or na row, with NULLs in those columns; CONCAT returns NULL when
                ' either description is NULL.
                str = "Select purchase.No_Bukti as Nomor_Bukti, DATE_FORMAT(purchase.Tgl_Bukti, '%d/%m/%Y') as Tanggal, relasi.Nama_Relasi as Nama_Relasi, " & FAlamat & " as Alamat, purchase.Hutang, concat(Keterangan_NA1,' - ',Keterangan_NA4) as Keterangan, purchase.Bayar as Pembayaran, purchase.Sisa from purchase " &
                    "left join relasi on purchase.Distributor = relasi.Kode_Relasi " &
                    "left join na1 on purchase.Github = na1.Kode_NA1 " &
                    "left join na4 on purchase.Gudang = na4.Kode_NA4 " &
                    "left join na8 on purchase.Jabatan = na8.Kode_NA8 where purchase.Sts_Hutang = 'No' Order by purchase.Tgl_Bukti"

                Dim adp As New MySqlDataAdapter(str, conn)
                Dim dt As New DataColumn

                ' Fill creates the "Tabel" table in DS and names its columns after the query
                ' aliases.
                Dim jmlrec As Integer = adp.Fill(DS, "Tabel")
                Dim txtjdl As String
                Dim i As Short
                ' Renames grid headers by position. i starts at 0 and rises with each column, so
                ' it stays aligned with dc; for example Nomor_Bukti becomes "Nomor Bukti" and
                ' Nama_Relasi becomes "Nama Relasi". Pembayaran maps to itself, and all other
                ' names are kept.
                For Each dc As DataColumn In DS.Tables("Tabel").Columns
                    Select Case dc.ColumnName
                        Case "Nomor_Bukti"
                            txtjdl = "Nomor Bukti"
                        Case "Nama_Relasi"
                            txtjdl = "Nama Relasi"
                        Case "Pembayaran"
                            txtjdl = "Pembayaran"
                        Case Else
                            txtjdl = dc.ColumnName
                    End Select
                    DS.Tables("Tabel").Columns(i).ColumnName = txtjdl
                    i = i + 1
                Next
                d.DtGrid.Text = "Cari Nomor Bukti Kas/Bank"
                d.DtGrid.DataSource = DS
                d.DtGrid.DataMember = "Tabel"
                d.Name = "CariBgKeluar"
                ' Column 0 is the document number and column 1 the formatted date. These indexes
                ' assume the select list above keeps its order.
                d.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 170
                d.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 400
                Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                Dim rws As Infragistics.Win.UltraWinGrid.RowEnumerator
                ' A blank or all-space nilai skips pre-selection, so no row is activated up front.
                If nilai.Trim <> "" Then
                    rws = d.DtGrid.Rows.GetEnumerator
                    Do While rws.MoveNext = True
                        rw = rws.Current
                        ' Prefix match, ignoring case, against the first column's text. For nilai
                        ' " pb01 " the key is "pb01", and row "PB0107" matches because
                        ' Left("pb0107", 4) = "pb01". The loop stops at the first match, so the
                        ' grid's row order decides which row wins.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit Do
                        End If
                    Loop
                End If

                ' ShowDialog blocks until the user closes the browse window, so the FrmBrowse
                ' fields read next hold that window's outcome.
                d.ShowDialog()
                d.Dispose()
                ' And evaluates both sides. A code is accepted only when Kode is non-empty and
                ' Pilih is True; otherwise nilai is returned unchanged.
                If FrmBrowse.Kode <> "" And FrmBrowse.Pilih = True Then
                    nilai = FrmBrowse.Kode
                End If

            Case ""
                FrmBrowse.Bon = "Purchase Hutang"
                FrmBrowse.Tran = "Hutang"
                Dim d As New FrmBrowse
                Dim conn As New MySqlConnection
                conn = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                str = "" & FAlamat & ""

                Dim adp As New MySqlDataAdapter(str, conn)
                Dim dt As New DataColumn

                Dim jmlrec As Integer = adp.Fill(DS, "Tabel")
                Dim txtjdl As String
                Dim i As Short
                For Each dc As DataColumn In DS.Tables("Tabel").Columns
                    Select Case dc.ColumnName
                        Case "Nomor_Bukti"
                            txtjdl = "Nomor Bukti"
                        Case "Nama_Relasi"
                            txtjdl = "Nama Relasi"
                        Case "Pembayaran"
                            txtjdl = "Pembayaran"
                        Case Else
                            txtjdl = dc.ColumnName
                    End Select
                    DS.Tables("Tabel").Columns(i).ColumnName = txtjdl
                    i = i + 1
                Next
                d.DtGrid.Text = "Cari Nomor Bukti Kas/Bank"
                d.DtGrid.DataSource = DS
                d.DtGrid.DataMember = "Tabel"
                d.Name = "CariBgKeluar"
                d.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 170
                d.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 400
                Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                Dim rws As Infragistics.Win.UltraWinGrid.RowEnumerator
                If nilai.Trim <> "" Then
                    rws = d.DtGrid.Rows.GetEnumerator
                    Do While rws.MoveNext = True
                        rw = rws.Current
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit Do
                        End If
                    Loop
                End If

                d.ShowDialog()
                d.Dispose()
                If FrmBrowse.Kode <> "" And FrmBrowse.Pilih = True Then
                    nilai = FrmBrowse.Kode
                End If

            Case ""
                FrmBrowse.Bon = ""
                Dim d As New FrmBrowse
                Dim conn As New MySqlConnection
                conn = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                str = "" & FAlamat & ""

                Dim adp As New MySqlDataAdapter(str, conn)
                Dim dt As New DataColumn

                Dim jmlrec As Integer = adp.Fill(DS, "Tabel")
                Dim txtjdl As String
                Dim i As Short
                For Each dc As DataColumn In DS.Tables("Tabel").Columns
                    Select Case dc.ColumnName
                        Case "brnd"
                            txtjdl = ""
                        Case ""
                            txtjdl = ""
                        Case ""
                            txtjdl = ""
                        Case ""
                            txtjdl = ""
                        Case "Nomor_Bukti"
                            txtjdl = ""
                        Case "Nama_Relasi"
                            txtjdl = "Nama Relasi"
                        Case ""
                            txtjdl = ""
                        Case ""
                            txtjdl = ""
                        Case ""
                            txtjdl = ""
                        Case ""
                            txtjdl = ""
                        Case "Pembayaran"
                            txtjdl = "Pembayaran"
                        Case Else
                            txtjdl = dc.ColumnName
                    End Select
                    DS.Tables("Tabel").Columns(i).ColumnName = txtjdl
                    i = i + 1
                Next
                d.DtGrid.Text = ""
                d.DtGrid.DataSource = DS
                d.DtGrid.DataMember = "Tabel"
                d.Name = "CariBgKeluar"
                d.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                d.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColor = Color.DarkGreen
                d.DtGrid.DisplayLayout.Bands(0).Columns(1).Format = ""
                d.DtGrid.DisplayLayout.Bands(0).Columns(2).Format = ""
                d.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 170
                d.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                d.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 100
                d.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskInput = ""
                d.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                d.DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 100
                d.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskInput = ""
                d.DtGrid.DisplayLayout.Bands(0).Columns(6).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                d.DtGrid.DisplayLayout.Bands(0).Columns(6).Width = 100
                d.DtGrid.DisplayLayout.Bands(0).Columns(6).MaskInput = ""
                Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                Dim rws As Infragistics.Win.UltraWinGrid.RowEnumerator
                If nilai.Trim <> "" Then
                    rws = d.DtGrid.Rows.GetEnumerator
                    Do While rws.MoveNext = True
                        rw = rws.Current
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit Do
                        End If
                    Loop
                End If

                Dim hasil As DialogResult = d.ShowDialog()
                d.Dispose()
                If FrmBrowse.Kode <> "" And FrmBrowse.Pilih = True Then
                    nilai = FrmBrowse.Kode
                    CboProses.Text = FrmBrowse.Nama
                End If

            ' Lists the open purchases for one supplier and one location. The supplier is the
            ' first cell of GridPH's active row, so GridPH needs an active row here; the location
            ' comes from CBoLok1.
            Case "nota"
                Dim hasil As DialogResult
                Dim Watti1 As String = ""
                ' Looks up the location combo's code in DtLokasi, ordered by Nama_Relasi. Only the
                ' first row's column 1 is taken. If nothing matches, Watti1 stays empty and that
                ' empty value is what purchase.Gudang is compared with.
                Dim myhasil As DataRow() = DtLokasi.Select("Kode_Relasi='" & CBoLok1.Text.Trim & "'",
                                                           "Nama_Relasi")
                For Each dr As DataRow In myhasil
                    Watti1 = dr.Item(1)
                    Exit For
                Next

                FrmBrowse.Bon = "Hutang"
                FrmBrowse.Tran = "Hutang"
                Dim d As New FrmBrowse
                Dim conn As New MySqlConnection
                conn = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Same select list and joins as the nosup query, with column indexes unchanged,
                ' narrowed by the two parameters.
                str = "Select purchase.No_Bukti as Nomor_Bukti, DATE_FORMAT(purchase.Tgl_Bukti, '%d/%m/%Y') as Tanggal, relasi.Nama_Relasi as Nama_Relasi, " & FAlamat & " as Alamat, purchase.Hutang, concat(Keterangan_NA1,' - ',Keterangan_NA4) as Keterangan, purchase.Bayar as Pembayaran, purchase.Sisa from purchase " &
                    "left join relasi on purchase.Distributor = relasi.Kode_Relasi " &
                    "left join na1 on purchase.Github = na1.Kode_NA1 " &
                    "left join na4 on purchase.Gudang = na4.Kode_NA4 " &
                    "left join na8 on purchase.Jabatan = na8.Kode_NA8 where purchase.Sts_Hutang = 'No' and purchase.Distributor = @distributor and purchase.Gudang = @gudang"
                ' ORDER BY is appended after the WHERE clause because it must come last in the
                ' statement.
                str &= " Order by purchase.Tgl_Bukti"
                Dim adp As New MySqlDataAdapter(str, conn)
                ' Convert.ToString turns a DBNull or Nothing cell value into an empty string, so
                ' the parameter always gets a string.
                adp.SelectCommand.Parameters.AddWithValue("@distributor", Convert.ToString(GridPH.ActiveRow.Cells(0).Value))
                ' Passing both values as parameters keeps any text in them out of the SQL itself.
                adp.SelectCommand.Parameters.AddWithValue("@gudang", Watti1)
                Dim dt As New DataColumn

                Dim jmlrec As Integer = adp.Fill(DS, "Tabel")
                Dim txtjdl As String
                Dim i As Short
                For Each dc As DataColumn In DS.Tables("Tabel").Columns
                    Select Case dc.ColumnName
                        Case "Nomor_Bukti"
                            txtjdl = "Nomor Bukti"
                        Case "Nama_Relasi"
                            txtjdl = "Nama Relasi"
                        Case "Pembayaran"
                            txtjdl = "Pembayaran"
                        Case Else
                            txtjdl = dc.ColumnName
                    End Select
                    DS.Tables("Tabel").Columns(i).ColumnName = txtjdl
                    i = i + 1
                Next
                d.DtGrid.Text = "Cari Nomor Bukti Kas/Bank"
                d.DtGrid.DataSource = DS
                d.DtGrid.DataMember = "Tabel"
                d.Name = "CariBgKeluar"
                d.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 170
                ' Column 1 is the Tanggal text. The mask settings only change how it is displayed,
                ' and the wide column leaves room for the date.
                d.DtGrid.DisplayLayout.Bands(0).Columns(1).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                d.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 400
                d.DtGrid.DisplayLayout.Bands(0).Columns(1).MaskInput = ""
                ' Column 5 is Keterangan, so the description is loaded into the table but not
                ' shown in the grid.
                d.DtGrid.DisplayLayout.Bands(0).Columns(5).Hidden = True
                Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                Dim rws As Infragistics.Win.UltraWinGrid.RowEnumerator
                If nilai.Trim <> "" Then
                    rws = d.DtGrid.Rows.GetEnumerator
                    Do While rws.MoveNext = True
                        rw = rws.Current
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit Do
                        End If
                    Loop
                End If

                hasil = d.ShowDialog()
                d.Dispose()
                ' The nota result needs both a non-empty Kode and Pilih set to True, the same rule
                ' as nosup.
                If FrmBrowse.Kode <> "" And FrmBrowse.Pilih = True Then
                    nilai = FrmBrowse.Kode
                End If

            Case ""
                Dim d As New FrmBrowse
                Dim conn As New MySqlConnection
                conn = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                str = "" & FAlamat & ""
                str &= ""
                Dim adp As New MySqlDataAdapter(str, conn)
                Dim dt As New DataColumn

                adp.Fill(DS, "Tabel")
                Dim txtjdl As String
                Dim i As Short
                For Each dc As DataColumn In DS.Tables("Tabel").Columns
                    Select Case dc.ColumnName
                        Case "Nomor_Bukti"
                            txtjdl = "Nomor Bukti"
                        Case "Nama_Relasi"
                            txtjdl = "Nama Relasi"
                        Case "nota"
                            txtjdl = ""
                        Case ""
                            txtjdl = ""
                        Case ""
                            txtjdl = ""
                        Case "Pembayaran"
                            txtjdl = "Pembayaran"
                        Case Else
                            txtjdl = dc.ColumnName
                    End Select
                    DS.Tables("Tabel").Columns(i).ColumnName = txtjdl
                    i = i + 1
                Next
                d.DtGrid.Text = ""
                d.DtGrid.DataSource = DS
                d.DtGrid.DataMember = "Tabel"
                d.Name = "CariBgKeluar"
                d.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 170
                d.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 400
                d.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                d.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 100
                d.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskInput = ""
                d.DtGrid.DisplayLayout.Bands(0).Columns(5).Hidden = True
                If nilai.Trim <> "" Then
                    Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                    Dim rws As Infragistics.Win.UltraWinGrid.RowEnumerator = d.DtGrid.Rows.GetEnumerator
                    Do While rws.MoveNext = True
                        rw = rws.Current
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit Do
                        End If
                    Loop
                End If

                Dim hasil As DialogResult = d.ShowDialog()
                d.Dispose()

            ' For any jenis that matches no branch, no dialog is opened and nilai falls through
            ' untouched.
            Case Else
        End Select
        ' Returns the picked code when a branch accepted one. Otherwise it returns the caller's
        ' original nilai, spaces included, because the trimming above only applied to the copies
        ' used for matching.
        Return nilai
    End Function

End Class
