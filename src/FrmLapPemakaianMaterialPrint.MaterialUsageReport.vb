' Builds a material usage report. PPakai turns the form's filters (date range, the machine picked
' in CBoLok, optional category and type text) into a MySQL query. It copies the grouped rows into
' the first table of a DSLapProduksi dataset and binds that dataset to one of two Crystal Reports,
' chosen by RBtn1 or RBtn2. Both options share the same select, joins and filters; the RBtn2
' option with a machine selected adds a second pass under a rewritten machine code. The dataset is
' filled first, then the report section shows it in CRptV.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmLapPemakaianMaterialPrint
    Inherits System.Windows.Forms.Form

    Sub PPakai()
        Dim MyConG As New MySqlConnection
        Dim TJudul As String
        Dim SSQL As String

        Dim sMesinCode As String = ""
        Dim sMesinAlt As String = ""
        ' The wait cursor stays on for the query and the report binding and is restored at the
        ' end, after the Catch has absorbed any query error.
        Me.Cursor = Cursors.WaitCursor
        SSQL = ""

        MyConG = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        sMesinCode = ""
        ' The code is read from column K of the active combo row only when the combo has text and
        ' a row is active. Otherwise it stays empty, the LIKE pattern becomes '%%', and every row
        ' whose owner-plus-machine text is not NULL matches.
        If CBoLok.Text.Trim <> "" AndAlso CBoLok.ActiveRow IsNot Nothing Then
            sMesinCode = CBoLok.ActiveRow.Cells("K").Text.Trim
        End If

        Dim DS As New DSLapProduksi
        Dim MyRead As MySqlDataReader
        Dim MyRow As DataRow

        Try
            MyConG.Open()
            If Me.RBtn1.Checked = True Then
                SSQL = "Select 0 as urut, "
                SSQL &= "if( IFNULL(D.SatuanSt, '') = '', A.SatuanSt, D.SatuanSt ) as SatuanSt, "
                SSQL &= "ifnull(Sum(A.Jumlah), 0) as SUM_Jumlah, "

                SSQL &= "B.MaterialName, D.BanyakStItem, D.BanyakSatuanSt, "
                ' The output column named MaterialCategoryCode is really KategoriCoa21, and
                ' grouping also uses KategoriCoa21, while the @Kategori filter tests the table's
                ' own MaterialCategoryCode column. Each report row is one KategoriCoa21 and type
                ' pair, with Jumlah summed over it.
                SSQL &= "D.KategoriCoa21 as MaterialCategoryCode, D.MaterialTypeCode "
                SSQL &= "from productdetail A inner join product B On A.Notes = B.ProductNumber "
                SSQL &= "inner join productmaterial C on A.ProductNotes = C.ProductNumber "
                SSQL &= "inner join mastermaterial D ON C.Materialcode = D.Materialcode "

                ' Both bounds are inclusive and compare only the yyyy-MM-dd text of ProductDate,
                ' so time of day is ignored; the picker values go in as formatted literals, not
                ' parameters.
                SSQL &= "where  (date_format(B.ProductDate, '%Y-%m-%d') >= '" & Dtp1.Value.ToString("yyyy-MM-dd") & "') and (date_format(B.ProductDate, '%Y-%m-%d') <= '" & Dtp2.Value.ToString("yyyy-MM-dd") & "') "
                SSQL &= "and ( Concat(B.ProductOwner, B.ProductMesin) like Concat('%', @Mesin, '%')) "
                ' Each filter is appended only when its combo text is non-empty; an empty combo
                ' places no restriction on that column.
                If Me.CBoxKategori.Text <> "" Then
                    SSQL &= " AND (D.MaterialCategoryCode = @Kategori) "
                End If
                If Me.CBoxTipe.Text <> "" Then
                    SSQL &= " AND (D.MaterialTypeCode = @Tipe) "
                End If
                SSQL &= "Group By D.KategoriCoa21, D.MaterialTypeCode    "


            End If
            If Me.RBtn2.Checked = True Then
                ' Without a machine code, the RBtn2 query is the same as the RBtn1 query; only the
                ' report layout chosen later differs.
                If sMesinCode.Trim = "" Then
                    SSQL = "Select 0 as urut, "
                    SSQL &= "if( IFNULL(D.SatuanSt, '') = '', A.SatuanSt, D.SatuanSt ) as SatuanSt, "
                    SSQL &= "ifnull(Sum(A.Jumlah), 0) as SUM_Jumlah, "

                    SSQL &= "B.MaterialName, D.BanyakStItem, D.BanyakSatuanSt, "
                    SSQL &= "D.KategoriCoa21 as MaterialCategoryCode, D.MaterialTypeCode "
                    SSQL &= "from productdetail A inner join product B On A.Notes = B.ProductNumber "
                    SSQL &= "inner join productmaterial C on A.ProductNotes = C.ProductNumber "
                    SSQL &= "inner join mastermaterial D ON C.Materialcode = D.Materialcode "

                    SSQL &= "where  (date_format(B.ProductDate, '%Y-%m-%d') >= '" & Dtp1.Value.ToString("yyyy-MM-dd") & "') and (date_format(B.ProductDate, '%Y-%m-%d') <= '" & Dtp2.Value.ToString("yyyy-MM-dd") & "') "
                    SSQL &= "and ( Concat(B.ProductOwner, B.ProductMesin) like Concat('%', @Mesin, '%')) "
                    If Me.CBoxKategori.Text <> "" Then
                        SSQL &= " AND (D.MaterialCategoryCode = @Kategori) "
                    End If
                    If Me.CBoxTipe.Text <> "" Then
                        SSQL &= " AND (D.MaterialTypeCode = @Tipe) "
                    End If
                    SSQL &= "Group By D.KategoriCoa21, D.MaterialTypeCode    "
                Else

                    SSQL = "Select 0 as urut, "
                    SSQL &= "if( IFNULL(D.SatuanSt, '') = '', A.SatuanSt, D.SatuanSt ) as SatuanSt, "
                    SSQL &= "ifnull(Sum(A.Jumlah), 0) as SUM_Jumlah, "

                    SSQL &= "B.MaterialName, D.BanyakStItem, D.BanyakSatuanSt, "
                    SSQL &= "D.KategoriCoa21 as MaterialCategoryCode, D.MaterialTypeCode "
                    SSQL &= "from productdetail A inner join product B On A.Notes = B.ProductNumber "
                    SSQL &= "inner join productmaterial C on A.ProductNotes = C.ProductNumber "
                    SSQL &= "inner join mastermaterial D ON C.Materialcode = D.Materialcode "

                    SSQL &= "where  (date_format(B.ProductDate, '%Y-%m-%d') >= '" & Dtp1.Value.ToString("yyyy-MM-dd") & "') and (date_format(B.ProductDate, '%Y-%m-%d') <= '" & Dtp2.Value.ToString("yyyy-MM-dd") & "') "
                    ' Keeps the first two characters, inserts a literal 0, adds characters 3 and
                    ' 4, then everything from character 7, so characters 5 and 6 are dropped. For
                    ' 'AB12XY345' this gives 'AB' & '0' & '12' & '345' = 'AB012345', and 'AB12XY'
                    ' gives 'AB012'. Codes shorter than six characters make the Mid length
                    ' negative, which raises an exception that the Catch reports.
                    sMesinAlt = Mid(sMesinCode, 1, 2) & "0" & Mid(sMesinCode, 3, 2) & Mid(sMesinCode, 7, sMesinCode.Length - 6)
                    SSQL &= "and ( Concat(B.ProductOwner, B.ProductMesin) like Concat('%', @MesinAlt, '%')) "
                    If Me.CBoxKategori.Text <> "" Then
                        SSQL &= " AND (D.MaterialCategoryCode = @Kategori) "
                    End If
                    If Me.CBoxTipe.Text <> "" Then
                        SSQL &= " AND (D.MaterialTypeCode = @Tipe) "
                    End If
                    SSQL &= "Group By D.KategoriCoa21, D.MaterialTypeCode    "
                    ' Union All keeps duplicates, so a row whose owner-plus-machine text contains
                    ' both the alternate and the original code is summed in both halves and
                    ' appears twice.
                    SSQL &= "Union All "

                    SSQL &= "Select 0 as urut, "
                    SSQL &= "if( IFNULL(D.SatuanSt, '') = '', A.SatuanSt, D.SatuanSt ) as SatuanSt, "
                    SSQL &= "ifnull(Sum(A.Jumlah), 0) as SUM_Jumlah, "

                    SSQL &= "B.MaterialName, D.BanyakStItem, D.BanyakSatuanSt, "
                    SSQL &= "D.KategoriCoa21 as MaterialCategoryCode, D.MaterialTypeCode "
                    SSQL &= "from productdetail A inner join product B On A.Notes = B.ProductNumber "
                    SSQL &= "inner join productmaterial C on A.ProductNotes = C.ProductNumber "
                    SSQL &= "inner join mastermaterial D ON C.Materialcode = D.Materialcode "

                    SSQL &= "where  (date_format(B.ProductDate, '%Y-%m-%d') >= '" & Dtp1.Value.ToString("yyyy-MM-dd") & "') and (date_format(B.ProductDate, '%Y-%m-%d') <= '" & Dtp2.Value.ToString("yyyy-MM-dd") & "') "
                    SSQL &= "and ( Concat(B.ProductOwner, B.ProductMesin) like Concat('%', @Mesin, '%')) "
                    If Me.CBoxKategori.Text <> "" Then
                        SSQL &= " AND (D.MaterialCategoryCode = @Kategori) "
                    End If
                    If Me.CBoxTipe.Text <> "" Then
                        SSQL &= " AND (D.MaterialTypeCode = @Tipe) "
                    End If
                    SSQL &= "Group By D.KategoriCoa21, D.MaterialTypeCode    "

                    ' Without parentheses, this Order By sorts the whole union. Both halves carry
                    ' urut 0, so rows interleave by category and type instead of staying grouped
                    ' by half.
                    SSQL &= "Order By urut asc, MaterialCategoryCode, MaterialTypeCode "

                End If
            End If


            ' All four parameters are bound whatever text was built. @MesinAlt is an empty string
            ' unless the union branch ran, and @Kategori and @Tipe only take effect where their
            ' filters were appended.
            Dim MyCommand As MySqlCommand = New MySqlCommand(SSQL, MyConG)
            MyCommand.Parameters.AddWithValue("@Mesin", sMesinCode.Trim)
            MyCommand.Parameters.AddWithValue("@MesinAlt", sMesinAlt)
            MyCommand.Parameters.AddWithValue("@Kategori", Me.CBoxKategori.Text)
            MyCommand.Parameters.AddWithValue("@Tipe", Me.CBoxTipe.Text)
            MyRead = MyCommand.ExecuteReader
            ' Guarantees the table is empty before rows are appended, so only this query's results
            ' reach the report.
            DS.Tables(0).Clear()
            Do While MyRead.Read
                MyRow = DS.Tables(0).NewRow
                ' The SQL column SatuanSt is stored in the dataset column SatuanStCode, and NULL
                ' text values become empty strings.
                MyRow.Item("SatuanStCode") = IIf(IsDBNull(MyRead.Item("SatuanSt")) = True, "", MyRead.Item("SatuanSt"))
                ' No DBNull check is needed here because the query wraps the sum in ifnull(...,
                ' 0).
                MyRow.Item("Jumlah") = MyRead.Item("SUM_Jumlah")
                MyRow.Item("MaterialName") = IIf(IsDBNull(MyRead.Item("MaterialName")) = True, "", MyRead.Item("MaterialName"))
                MyRow.Item("BanyakStItem") = IIf(IsDBNull(MyRead.Item("BanyakStItem")) = True, "", MyRead.Item("BanyakStItem"))
                MyRow.Item("BanyakSatuanSt") = IIf(IsDBNull(MyRead.Item("BanyakSatuanSt")) = True, "", MyRead.Item("BanyakSatuanSt"))
                MyRow.Item("MaterialCategoryCode") = IIf(IsDBNull(MyRead.Item("MaterialCategoryCode")) = True, "", MyRead.Item("MaterialCategoryCode"))
                MyRow.Item("MaterialTypeCode") = IIf(IsDBNull(MyRead.Item("MaterialTypeCode")) = True, "", MyRead.Item("MaterialTypeCode"))

                DS.Tables(0).Rows.Add(MyRow)
            Loop
            MyRead.Close()
        Catch ex As Exception
            Dim MsgKesalahan As String
            MsgKesalahan = ex.Message
            MessageBox.Show("error baca data para material: " & MsgKesalahan)
        End Try


        ' Runs after both the success path and the handled-error path.
        MyConG.Close()

        ' Binds the first report layout.
        If Me.RBtn1.Checked = True Then
            Dim R As CrystalDecisions.CrystalReports.Engine.ReportDocument = New RptFrmLapPemakaianMaterialPrint1

            Dim DR = DateTime.Now

            Dim YY As String = DR.Year
            ' Month and day are left-padded to two digits: month 7 gives Right("007", 2) = "07".
            ' Hours, minutes and seconds below are not padded, so 9:05:03 prints as "9:5:3".
            Dim MM As String = Microsoft.VisualBasic.Right("00" & DR.Month, 2)
            Dim DD As String = Microsoft.VisualBasic.Right("00" & DR.Day, 2)

            Dim isJudul = "LAPORAN PEMAKAIAN MATERIAL TANGGAL: " & YY & "" & MM & "" & DD & "  Jam: " & DR.TimeOfDay.Hours & ":" & DR.TimeOfDay.Minutes & ":" & DR.TimeOfDay.Seconds
            TJudul = "Tanggal : " & Dtp1.Value.ToString("yyyy-MM-dd") & " s/d " & " Tgl. : " & Dtp2.Value.ToString("yyyy-MM-dd")

            ' The report definition must declare the parameters Judul, SubJudul, NamaPT and
            ' AlamatPT; the data comes from the dataset filled above.
            R.SetDataSource(DS)
            R.SetParameterValue("Judul", isJudul)
            R.SetParameterValue("SubJudul", TJudul)
            R.SetParameterValue("NamaPT", ClsTra.F_formcode("NamaPT"))
            R.SetParameterValue("AlamatPT", ClsTra.F_formcode("AlamatPT"))

            CRptV.Visible = True
            SetReportSource(CRptV, R)

            ' A Ps_ap11 value of 1 enables printing and exporting in the viewer; any other value
            ' hides both buttons.
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If


        End If

        ' Repeats the RBtn1 steps with the second report layout, so changes to titles, parameters
        ' or button rules must be made in both blocks.
        If Me.RBtn2.Checked = True Then
            Dim R As CrystalDecisions.CrystalReports.Engine.ReportDocument = New RptFrmLapPemakaianMaterialPrint2

            Dim DR = DateTime.Now

            Dim YY As String = DR.Year
            Dim MM As String = Microsoft.VisualBasic.Right("00" & DR.Month, 2)
            Dim DD As String = Microsoft.VisualBasic.Right("00" & DR.Day, 2)

            Dim isJudul = "LAPORAN PEMAKAIAN MATERIAL TANGGAL: " & YY & "" & MM & "" & DD & "  Jam: " & DR.TimeOfDay.Hours & ":" & DR.TimeOfDay.Minutes & ":" & DR.TimeOfDay.Seconds
            TJudul = "Tanggal : " & Dtp1.Value.ToString("yyyy-MM-dd") & " s/d " & " Tgl. : " & Dtp2.Value.ToString("yyyy-MM-dd")

            R.SetDataSource(DS)
            R.SetParameterValue("Judul", isJudul)
            R.SetParameterValue("SubJudul", TJudul)
            R.SetParameterValue("NamaPT", ClsTra.F_formcode("NamaPT"))
            R.SetParameterValue("AlamatPT", ClsTra.F_formcode("AlamatPT"))

            CRptV.Visible = True
            SetReportSource(CRptV, R)

            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If


        End If

        ' Reached on both the success path and the handled-error path of the query.
        Me.Cursor = Cursors.Default
    End Sub


End Class
