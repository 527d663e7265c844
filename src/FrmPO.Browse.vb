' Opens a modal pick-list for FrmPO and returns the picked code through FBrw. For the query-driven
' keys the path is the same: fill a new DataSet from MySQL with a LIKE filter on vstr3, rename the
' columns to display captions, bind them to a FrmBrowse grid, pre-activate the row matching the
' incoming value, then show the dialog. After the dialog closes, a non-empty vNoTrans becomes the
' result. The browse fields are shared form state, so FBrw clears them before each lookup.
Imports MySql.Data.MySqlClient

Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Security.Cryptography
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source of the MySQL connections that each query case gets through F_con.
    ''' </summary>
    Private clsWELTEVIK As New WELTEVIK
    ' What the browse dialogs leave behind, and the tables they list.
    Dim vNoTrans, vEntry, vShipto, vFinal, vKet, vKey, vKategori, vtitel, vField, vKode, vstr1, vstr2, vstr3, vsql, vstr4, vstr5 As String
    ''' <summary>
    ''' Table names spliced directly into the SQL text. Only the search text is passed as a
    ''' parameter.
    ''' </summary>
    Dim c_po, c_master_rack, c_customer, c_master_kota As String

    ''' <summary>
    ''' Returns nilai unchanged unless the chosen case picks up a non-empty vNoTrans after its
    ''' dialog closes.
    ''' </summary>
    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        Dim ColCount As Int16
        Dim strsql As String = ""
        ' Clearing first keeps a pick from an earlier call from being returned again. vstr3 is not
        ' reset, so the search filter keeps whatever value it held before the call.
        vNoTrans = ""
        vEntry = ""
        vShipto = ""
        vFinal = ""
        vKet = ""
        vKey = ""
        vKategori = ""
        vtitel = ""
        vField = ""
        vKode = ""
        vstr1 = ""
        vstr2 = ""
        vsql = ""
        vstr4 = ""
        vstr5 = ""
        ' A new DataSet on each call, so the "temp" table holds only this query's rows and
        ' columns.
        Dim dt_sinkron1 As New DataSet
        ' Keys match case-insensitively, and an unknown key returns nilai as passed.
        Select Case LCase(jenis)
            Case "no"
                ' This case runs no query here. It only hands the PO table name to FrmBrowse1 and
                ' reads vNoTrans afterwards.
                Dim fb As New FrmBrowse1 With {.strtransaksi = c_po}
                fb.ShowDialog()
                fb.Dispose()
                If vNoTrans <> "" Then
                    nilai = vNoTrans
                End If

            Case "nosj"
                vField = "PO_TERKIRIM"
                Dim fb As New FrmBrowse
                Dim vcon As New MySqlConnection
                vcon = clsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                strsql = "SELECT PO_TERKIRIM,DATE_ALL,PO_PELANGGAN FROM " & c_po & _
                             " WHERE PO_TERKIRIM Like @cari"
                Dim da As New MySqlDataAdapter(strsql, vcon)
                ' The search text is wrapped in wildcards for a contains-match. When vstr3 is
                ' empty the pattern is "%%", which matches every non-null PO_TERKIRIM.
                da.SelectCommand.Parameters.AddWithValue("@cari", "%" & vstr3 & "%")
                Dim dt As New DataColumn
                Dim ColName, custName As String
                da.Fill(dt_sinkron1, "temp")
                ' ColCount starts at 0 and advances once per column, so it stays in step with the
                ' loop. For example, PO_TERKIRIM, DATE_ALL, PO_PELANGGAN become PO_TERKIRIM,
                ' "Order Date", "Ref. No.". Columns with no listed caption keep their names.
                For Each dt In dt_sinkron1.Tables("temp").Columns
                    ColName = dt.ColumnName
                    custName = dt.ColumnName
                    Select Case custName
                        Case "DATE_ALL"
                            ColName = "Order Date"
                        Case "PO_PELANGGAN"
                            ColName = "Ref. No."
                    End Select
                    dt_sinkron1.Tables("temp").Columns(ColCount).ColumnName = ColName
                    ColCount += 1
                Next
                fb.DtGrid.Text = "browse1"
                fb.DtGrid.DataSource = dt_sinkron1
                fb.DtGrid.DataMember = "temp"
                fb.Name = "BROWSE"
                ' These widths address columns by position, so they depend on the SELECT column
                ' order above.
                fb.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 100
                fb.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 120

                If nilai.Trim <> "" Then
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each row In fb.DtGrid.Rows
                        ' Case-insensitive prefix match on the first cell. For example, nilai " ab
                        ' " trims to "ab" (length 2) and matches a row whose first cell is "ABC1".
                        ' Only the first match is activated.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = True : Exit For
                        End If
                    Next
                End If

                Dim d As DialogResult = fb.ShowDialog()
                fb.Dispose()

                ' Only a non-empty vNoTrans replaces nilai, so closing the dialog without a pick
                ' returns the caller's value unchanged.
                If vNoTrans <> "" Then
                    nilai = vNoTrans
                End If

            ' Same flow as "nosj", but over the rack table, sorted by rack number, with a wider
            ' description column.
            Case "norck"
                vField = "RACK_NO"
                Dim fb As New FrmBrowse
                Dim vcon As New MySqlConnection
                vcon = clsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                strsql = "SELECT RACK_NO,DESCRIPTION FROM " & c_master_rack & _
                    " WHERE RACK_NO Like @cari ORDER BY RACK_NO"
                Dim da As New MySqlDataAdapter(strsql, vcon)
                da.SelectCommand.Parameters.AddWithValue("@cari", "%" & vstr3 & "%")
                Dim dt As New DataColumn
                Dim ColName, custName As String
                Dim rowIdx As Integer
                ' rowIdx receives the number of rows Fill added.
                rowIdx = da.Fill(dt_sinkron1, "temp")
                For Each dt In dt_sinkron1.Tables("temp").Columns
                    ColName = dt.ColumnName
                    custName = dt.ColumnName
                    Select Case custName
                        Case "RACK_NO"
                            ColName = "Rack"
                        Case "DESCRIPTION"
                            ColName = "Description"
                    End Select
                    dt_sinkron1.Tables("temp").Columns(ColCount).ColumnName = ColName
                    ColCount += 1
                Next
                fb.DtGrid.Text = "browse1"
                fb.DtGrid.DataSource = dt_sinkron1
                fb.DtGrid.DataMember = "temp"
                fb.Name = "BROWSE"
                fb.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 100
                fb.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 250
                ' Pre-selects the current rack the same way as above, by a trimmed,
                ' case-insensitive prefix of the first column.
                If nilai.Trim <> "" Then
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each row In fb.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = True : Exit For
                        End If
                    Next
                End If

                fb.ShowDialog()
                fb.Dispose()
                If vNoTrans <> "" Then
                    nilai = vNoTrans
                End If

            ' Customers are joined to cities on the city code, so a customer whose code has no
            ' city row does not appear. Filtering and sorting are on the name.
            Case "customer"
                Dim fb As New FrmBrowse
                Dim vcon As New MySqlConnection
                vcon = clsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                strsql = "SELECT A.CUSTOMER_ID,A.NAMA,A.ALAMAT, B.KOTA,A.FAX,A.EMAIL FROM " &
                c_customer & " A, " & c_master_kota & " B" &
                " WHERE A.KOTA = B.KODE_KOTA AND A.NAMA Like @cari ORDER BY NAMA"
                Dim da As New MySqlDataAdapter(strsql, vcon)
                da.SelectCommand.Parameters.AddWithValue("@cari", "%" & vstr3 & "%")
                Dim dt As New DataColumn
                Dim ColName, custName As String
                Dim rowIdx As Integer
                rowIdx = da.Fill(dt_sinkron1, "temp")
                For Each dt In dt_sinkron1.Tables("temp").Columns
                    ColName = dt.ColumnName
                    custName = dt.ColumnName
                    Select Case custName
                        Case "NAMA"
                            ColName = "Customer Name"
                        Case "KOTA"
                            ColName = "City"
                        Case "ALAMAT"
                            ' After renaming, the columns in order are ID, Customer Name, Adresse,
                            ' City, FAX, EMAIL. The position-based settings below rely on this
                            ' order.
                            ColName = "Adresse"
                        Case "CUSTOMER_ID"
                            ColName = "ID"
                    End Select
                    dt_sinkron1.Tables("temp").Columns(ColCount).ColumnName = ColName
                    ColCount += 1
                Next
                fb.DtGrid.Text = "Browse"
                fb.DtGrid.DataSource = dt_sinkron1
                fb.DtGrid.DataMember = "temp"
                fb.Name = "BROWSE"
                fb.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 150
                fb.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 200
                fb.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                ' Columns 3 (City) and 4 (FAX) are set to a width of 1. Column 4 also gets an
                ' input mask of fifteen "n" characters and is shown with its literals included.
                fb.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 1
                fb.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskInput = "nnnnnnnnnnnnnnn"
                fb.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 1
                ' Unlike the other cases, this one does not read vNoTrans or pre-select a row, so
                ' the caller's nilai comes back as it was.
                fb.ShowDialog()
                fb.Dispose()

        End Select
        ' Returns either the picked value or the value originally passed in.
        Return nilai
    End Function

End Class
