' Shows modal lookup dialogs for the SPK form and returns the code the user picks. FBrw clears the
' shared strBrw values and then picks a branch by lookup key. Most branches fill a DataSet from
' MySQL with a query filtered on STREDITOR, rename its columns for display, bind it to the
' FrmBrowse grid, and activate the first row whose code starts with the current value. After
' ShowDialog the pick is read from Nilai_Balik1 into strBrw before the form is disposed. The
' eddprod branch can also copy other shared strBrw values into this form's product, name, quantity
' and date controls.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSPK

    ''' <summary>
    ''' Opens the lookup named by jenis and returns the chosen code, or nilai itself when nothing
    ''' is picked.
    ''' </summary>
    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        ' The choice is read from strBrw after each dialog, so these are cleared first; a dialog
        ' closed without a choice then leaves strBrw empty and nilai comes back unchanged instead
        ' of an earlier pick.
        strBrw = ""
        strBrw_produk = ""
        strBrw_keterangan = ""
        strbrw_stok = ""
        strBrw_gdg = ""
        strBrwsubcode = ""
        strBrw_satuan = ""
        strBrw_kategori = ""
        strBrw1_ket = ""
        strBrw1_bhs = ""
        strBrw1_kol3 = ""
        strBrw1_kol4 = ""
        strBrw1_kol5 = ""
        strBrw1_kol6 = ""
        strBrw1_kol7 = ""
        Dim str As String = ""
        ' Each call gets a new DataSet, so every branch's Fill creates the one "Browse" table that
        ' the grid binds to.
        Dim ds As New DataSet
        ' LCase makes the key case-insensitive, so "EdSart" and "EDSART" open the same dialog; an
        ' unknown key returns nilai unchanged.
        Select Case LCase(jenis)
            ' This branch runs no query and never assigns strBrw itself, so its result is whatever
            ' value FrmBrowse1 leaves in strBrw during the dialog.
            Case "edsart"
                Dim frm As New FrmBrowse1
                With frm
                    .strtransaksi = "EdSart"
                    .ShowDialog()
                    .Dispose()
                    If strBrw <> "" Then nilai = strBrw
                End With
            Case "eddoyk"
                strBrw1_ket = string_doyok
                strBrw1_bhs = "en"
                Dim frm As New FrmBrowse
                Dim CN As New MySqlConnection
                Dim da As MySqlDataAdapter, sc As DataColumn
                CN = clWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Only rows whose language code equals STREDITOR are listed. Sorting by code means
                ' that the prefix search below activates the lowest matching code.
                str = "SELECT Doyok,Subject FROM Salespesan WHERE BahasaCd=@bhs Order By doyok"
                da = New MySqlDataAdapter(str, CN)
                da.SelectCommand.Parameters.AddWithValue("@bhs", STREDITOR)
                sc = New DataColumn
                da.Fill(ds, "Browse")
                Dim kolom As Short, nmkolom As String, tenaga As String
                ' Columns are renamed in place by position. kolom starts at 0 and moves in step
                ' with the For Each, so Doyok becomes "Kode", Subject becomes "Keterangan", and
                ' any unlisted name stays as it is.
                For Each sc In ds.Tables("Browse").Columns
                    nmkolom = sc.ColumnName
                    tenaga = sc.ColumnName
                    Select Case tenaga
                        Case "Doyok" : nmkolom = "Kode"
                        Case "Flag" : nmkolom = "F"
                        Case "Subject" : nmkolom = "Keterangan"
                    End Select
                    ds.Tables("Browse").Columns(kolom).ColumnName = nmkolom
                    kolom = kolom + 1
                Next
                With frm
                    frm.DtGrid.Text = ""
                    frm.DtGrid.DataSource = ds
                    frm.DtGrid.DataMember = "Browse"
                    frm.Name = "Browse"
                    ' Index 0 is the renamed Kode column and index 1 is Keterangan, matching the
                    ' order of the SELECT list.
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 50
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 360
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    ' The match is a case-insensitive prefix test on column 0. For example, nilai
                    ' " ab " is trimmed to "ab" and matches a row coded "AB12", because
                    ' Left("ab12", 2) = "ab". Only the first match is activated.
                    If Trim(nilai) <> "" Then
                        For Each row In frm.DtGrid.Rows
                            If Trim(nilai).ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, Trim(nilai).Length) Then
                                row.Activated = True
                                Exit For
                            End If
                        Next
                    End If

                    frm.ShowDialog()
                    ' Nilai_Balik1 is read before Dispose. An empty return keeps the caller's
                    ' nilai.
                    strBrw = frm.Nilai_Balik1
                    frm.Dispose()
                    If strBrw <> "" Then
                        nilai = strBrw
                    End If
                End With


            Case "eddprod"
                strBrw1_ket = string_dprod
                strBrw1_bhs = "id"
                strBrw1_kol3 = "st"
                strBrw1_kol4 = "gd"
                strBrw1_kol5 = "tg"
                ' strBrw1_paksa is set True here, and the block that fills the form's controls
                ' after the dialog runs only when it is False at that point.
                strBrw1_paksa = True
                Dim frm As New FrmBrowse
                Dim CN As New MySqlConnection
                Dim da As MySqlDataAdapter, sc As DataColumn
                CN = clWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' The three SELECTs must return the same nine columns. The master-table rows fill
                ' the product-only columns with '', 0 and Null. MasterIdProduk has no language
                ' filter, so all of its rows are included. UNION drops duplicate rows, and the
                ' trailing ORDER BY sorts the whole combined result by the first SELECT's Produk
                ' column.
                str = "SELECT KodeProd,Produk,BImg,SubCd,Flag,Stok,TglKirim,Gudang,BahasaCd"
                str = str & " FROM Produk WHERE BahasaCd=@bhs"
                str &= " UNION SELECT ProdCd,SubjectProd,'','','',0,Null,'',BahasaCd FROM MasterIdProduk"
                str = str & " UNION SELECT ProdCd,SubjectProd,'','','',0,Null,'',BahasaCd FROM MasterEnProduk WHERE BahasaCd=@bhs Order By Produk"
                da = New MySqlDataAdapter(str, CN)
                da.SelectCommand.Parameters.AddWithValue("@bhs", STREDITOR)
                sc = New DataColumn
                da.Fill(ds, "Browse")
                Dim kolom As Short, nmkolom As String, tenaga As String
                ' This loop renames by position in the same way as the Doyok lookup, so the
                ' indexes set on the grid below refer to the SELECT order.
                For Each sc In ds.Tables("Browse").Columns
                    nmkolom = sc.ColumnName
                    tenaga = sc.ColumnName
                    Select Case tenaga
                        Case "KodeProd" : nmkolom = "ProdCd"
                        Case "Produk" : nmkolom = "SubjectProd"
                        Case "BImg" : nmkolom = "Image"
                        Case "SubCd" : nmkolom = "Sub"
                        Case "Flag" : nmkolom = "F"
                        Case "Stok" : nmkolom = "Jumlah"
                        Case "TglKirim" : nmkolom = "Tgl Kirim"
                    End Select
                    ds.Tables("Browse").Columns(kolom).ColumnName = nmkolom
                    kolom = kolom + 1
                Next
                With frm
                    frm.DtGrid.Text = "Produk"
                    frm.DtGrid.DataSource = ds
                    frm.DtGrid.DataMember = "Browse"
                    frm.Name = "Browse"
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColor = Color.DarkGreen
                    ' After renaming, the indexes are 0 ProdCd, 2 Image, 3 Sub, 4 F, 5 Jumlah, 6
                    ' Tgl Kirim, 7 Gudang and 8 BahasaCd. BahasaCd is hidden because every row
                    ' from the filtered selects shares the same value.
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(0).Format = "9999"
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 130
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 440
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 200
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(6).MaskInput = "{LOC}-nnnn-nnnn-nnnn"
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(7).Format = "9999"
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(8).Hidden = True
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    If Trim(nilai) <> "" Then
                        For Each row In frm.DtGrid.Rows
                            If Trim(nilai).ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, Trim(nilai).Length) Then
                                row.Activated = True
                                Exit For
                            End If
                        Next
                    End If
                    frm.ShowDialog()
                    strBrw = frm.Nilai_Balik1
                    frm.Dispose()
                    If strBrw <> "" Then
                        nilai = strBrw
                        ' This block runs only when strBrw1_paksa is False after the dialog. It
                        ' copies the other shared values, product, description, stock and date,
                        ' into this form.
                        If strBrw1_paksa = False Then
                            Me.TBoxProduct.Text = strBrw_produk
                            Me.TBoxNama.Text = strBrw_keterangan

                            ' IsNumeric skips non-numeric stock. For example, an empty strbrw_stok
                            ' leaves both quantity boxes unchanged.
                            If IsNumeric(strbrw_stok) Then
                                Me.TBoxJlh.Value = strbrw_stok
                                Me.TboxJlhCO.Value = strbrw_stok
                            End If
                            ' The date control takes the value of strBrw_gdg. If that assignment
                            ' throws, the exception is caught and the previous date stays.
                            Try
                                Me.DtpKirim.Value = strBrw_gdg
                            Catch ex As Exception

                            End Try

                            ' needsubcd keeps the sub code of the chosen product for later use by
                            ' the form.
                            needsubcd = strBrwsubcode
                        End If
                    End If
                End With
            Case "kdprod"

                Dim frm As New FrmBrowse
                Dim CN As New MySqlConnection
                Dim da As MySqlDataAdapter, sc As DataColumn
                CN = clWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' In MySQL, a DISTINCT union overrides any ALL union to its left. The final plain
                ' UNION therefore still removes duplicates across all three selects, as in
                ' eddprod.
                str = "SELECT DISTINCT KodeProd,Produk,BImg,SubCd,Flag,Stok,TglKirim,Gudang,BahasaCd"
                str = str & " FROM Produk WHERE BahasaCd=@bhs"
                str &= " UNION ALL SELECT ProdCd,SubjectProd,'','','',0,Null,'',BahasaCd FROM MasterIdProduk"
                str = str & " UNION SELECT ProdCd,SubjectProd,'','','',0,Null,'',BahasaCd FROM MasterEnProduk WHERE BahasaCd=@bhs Order By Produk"
                da = New MySqlDataAdapter(str, CN)
                da.SelectCommand.Parameters.AddWithValue("@bhs", STREDITOR)
                sc = New DataColumn
                da.Fill(ds, "Browse")
                Dim kolom As Short, nmkolom As String, tenaga As String
                For Each sc In ds.Tables("Browse").Columns
                    nmkolom = sc.ColumnName
                    tenaga = sc.ColumnName
                    Select Case tenaga
                        Case "KodeProd" : nmkolom = "ProdCd"
                        Case "Produk" : nmkolom = "SubjectProd"
                        Case "BImg" : nmkolom = "Image"
                        Case "SubCd" : nmkolom = "Sub"
                        Case "Flag" : nmkolom = "F"
                        Case "Stok" : nmkolom = "Jumlah"
                        Case "TglKirim" : nmkolom = "Tgl Kirim"
                    End Select
                    ds.Tables("Browse").Columns(kolom).ColumnName = nmkolom
                    kolom = kolom + 1
                Next
                With frm
                    frm.DtGrid.Text = "Produk"
                    frm.DtGrid.DataSource = ds
                    frm.DtGrid.DataMember = "Browse"
                    frm.Name = "Browse"
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColor = Color.DarkGreen
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(0).Format = "9999"
                    ' The indexes follow the same SELECT order. Column 2, Image, is widened to
                    ' 360, and column 3, Sub, gets width 140 and the "9999" format.
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 360
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(6).MaskInput = "{LOC}-nnnn-nnnn-nnnn"
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(7).Format = "9999"
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 140
                    frm.DtGrid.DisplayLayout.Bands(0).Columns(3).Format = "9999"
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    If Trim(nilai) <> "" Then
                        For Each row In frm.DtGrid.Rows
                            If Trim(nilai).ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, Trim(nilai).Length) Then
                                row.Activated = True
                                Exit For
                            End If
                        Next
                    End If
                    frm.ShowDialog()
                    strBrw = frm.Nilai_Balik1
                    frm.Dispose()
                    If strBrw <> "" Then
                        nilai = strBrw
                    End If
                End With
            Case "eddbhn_ulang"
                strBrw1_ket = "kr"
                strBrw1_bhs = string_doyok
                strBrw1_kol3 = string_dprod
                strBrw1_kol4 = "id"

                Dim frm As New FrmBrowse, CN As New MySqlConnection
                CN = clWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' This lists employees in the editor language whose IdKaryawan appears in
                ' listkaryawan with ST='A' and the same Subcd as the active material row, sorted
                ' by name.
                str = "Select IdKaryawan, Nama, Subject, Barcode, Subcd from karyawan where BahasaCd=@bhs and IdKaryawan in (select IdKaryawan from listkaryawan where ST='A' and Subcd=@subcd)"
                str &= " Order By Nama"

                Dim da As New MySqlDataAdapter(str, CN)
                da.SelectCommand.Parameters.AddWithValue("@bhs", STREDITOR)
                ' Cell 13 of GrdBahanUlang's active row supplies the sub code, so that grid needs
                ' an active row before this lookup is opened.
                da.SelectCommand.Parameters.AddWithValue("@subcd", Convert.ToString(GrdBahanUlang.ActiveRow.Cells(13).Value))
                Dim dt As New DataColumn
                da.Fill(ds, "Browse")

                Dim kolom As Short, nmkolom As String, tenaga As String

                ' After this loop the columns are 0 "Id ", 1 "Nama ", 2 Keterangan, 3 Kode (from
                ' Barcode) and 4 Subcd. "Id " and "Nama " have trailing spaces in their names.
                For Each dt In ds.Tables("Browse").Columns
                    nmkolom = dt.ColumnName
                    tenaga = dt.ColumnName
                    Select Case tenaga
                        Case "Barcode" : nmkolom = "Kode"
                        Case "IdKaryawan" : nmkolom = "Id "
                        Case "Nama" : nmkolom = "Nama "
                        Case "Subject" : nmkolom = "Keterangan"
                    End Select
                    ds.Tables("Browse").Columns(kolom).ColumnName = nmkolom
                    kolom = kolom + 1
                Next

                With frm
                    .DtGrid.Text = "Karyawan Perajin yang Mengerjakan"
                    .DtGrid.DataSource = ds
                    .DtGrid.DataMember = "Browse"
                    .Name = "Browse"
                    .DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 55
                    .DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 40
                    .DtGrid.DisplayLayout.Bands(0).Columns(3).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                    .DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 200
                    ' Kode gets a six-digit mask and a narrow 40-pixel column. Subcd is hidden
                    ' because the filter gives every row the same value.
                    .DtGrid.DisplayLayout.Bands(0).Columns(3).MaskInput = "nnnnnn"
                    .DtGrid.DisplayLayout.Bands(0).Columns(4).Hidden = True

                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow

                    If Trim(nilai) <> "" Then
                        For Each row In .DtGrid.Rows
                            ' Unlike the other lookups, the prefix search here tests column 3, the
                            ' Kode column, instead of column 0.
                            If Trim(nilai).ToLower = Microsoft.VisualBasic.Left(row.Cells(3).Text.ToLower, Trim(nilai).Length) Then
                                row.Activated = True
                                Exit For
                            End If
                        Next
                    End If

                    .ShowDialog()
                    strBrw = frm.Nilai_Balik1
                    frm.Dispose()
                    ' In this branch strBrw1_paksa is not set beforehand, so whether a pick is
                    ' accepted depends on its value after the dialog. When it is True, the
                    ' original nilai is returned even if a row was chosen.
                    If strBrw <> "" And strBrw1_paksa = False Then
                        nilai = strBrw
                    End If

                End With

        End Select
        ' Unknown keys, cancelled dialogs and empty picks all fall through to here with nilai
        ' unchanged.
        Return nilai
    End Function

End Class
