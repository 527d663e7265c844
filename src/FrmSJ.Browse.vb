' FBrw opens a modal lookup dialog chosen by a key and returns what the user picked. For most keys
' it first runs a MySQL query into a DataSet table named "browse" and renames the columns to
' display captions. It then binds that table to the dialog's grid, sizes, masks or hides columns
' by index, and activates a row whose first cell starts with the incoming value. After the dialog
' closes, the choice is read from the shared return fields, which FBrw clears at the start of
' every call. bcancel is not reset here, and only the item-lookup branch reads it.
Imports System.Data.SqlClient

Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinMaskedEdit
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ' What the lookup dialogs hand back to FBrw, and the fields they show.
    Dim strreturn1, strreturn2, strreturn3, strreturn4, strreturn5, strreturn6, strreturn7, strkodebrowse As String
    Dim strfield1, strfield2, strfield3, strfield4, strfield5, strfield6, strfield7 As String
    ''' <summary>
    ''' FBrw never assigns this flag, so whatever value it last held decides whether the
    ''' namabrg1/kodebrg1 branch accepts a choice.
    ''' </summary>
    Dim bcancel As Boolean

    ''' <summary>
    ''' Opens the lookup dialog chosen by jenis, ignoring case, and returns the picked value. If
    ''' nothing is picked, or no branch matches the key, nilai comes back as passed. The dialog
    ''' reports its choice through the shared strreturn1.
    ''' </summary>
    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String

        ' The reset is needed because each branch treats any non-empty strreturn1 as a choice.
        ' Without it, a value left by an earlier lookup would be returned when the user picks
        ' nothing this time.
        strreturn1 = ""
        strreturn2 = ""
        strreturn3 = ""
        strreturn4 = ""
        strreturn5 = ""
        strreturn6 = ""
        strreturn7 = ""
        strkodebrowse = ""
        strfield1 = ""
        strfield2 = ""
        strfield3 = ""
        strfield4 = ""
        strfield5 = ""
        strfield6 = ""
        strfield7 = ""

        Dim str As String = ""
        Dim ds As New DataSet


        Select Case LCase(jenis)

            Case "co"
                ' This branch runs no query and does no pre-selection. It only hands strtransaksi
                ' to FrmBrowse1, so nilai changes only through strreturn1.
                Dim frm As New FrmBrowse1
                frm.strtransaksi = "Confirm Order"
                ' The DialogResult in hasil is not checked here or in any other branch; only
                ' strreturn1 decides the outcome. Dispose is called explicitly because a form
                ' shown with ShowDialog is not disposed when it closes.
                Dim hasil = frm.ShowDialog
                frm.Dispose()

                If strreturn1 <> "" Then
                    nilai = strreturn1
                End If


            Case "nmcust"
                strfield1 = ""
                strfield2 = ""
                strfield3 = ""
                strfield4 = ""
                strfield5 = ""
                strfield6 = ""
                strfield7 = ""

                Dim frm As New FrmBrowse
                Dim con As New MySqlConnection
                con = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' nmcust is selected twice. When Fill meets a duplicate name it adds the later
                ' copy as nmcust1, which no caption below matches, so the table has six columns:
                ' nmcust, nmcust1, almt, almt2, nmsales, kdc1.
                str = "select nmcust,nmcust,almt,almt2,nmsales,kdc1 from " + SvrDB_ + ".thcust where nmcust =@kode order by nmcust"

                Dim myadapter As New MySqlDataAdapter(str, con)
                ' The filter value is TBoxCO.Text, not nilai. nilai only drives which row is
                ' pre-selected.
                myadapter.SelectCommand.Parameters.AddWithValue("@kode", TBoxCO.Text)
                Dim mydatacolumn As New DataColumn
                ' Fill creates the "browse" table in ds and opens and closes the connection itself
                ' if it arrives closed. Because the WHERE clause is an equality test, only
                ' customers whose name exactly equals the text box value are listed, so the result
                ' may have zero rows.
                Dim jumlah = myadapter.Fill(ds, "browse")

                Dim mycolumn1 As DataColumn
                Dim name1 As String
                Dim kolom As String
                Dim counter As Int16

                ' counter starts at 0 as an Int16 default and rises once per column, so
                ' Columns(counter) is always the column the loop is visiting. In this query,
                ' column 0 becomes "Nama Customer", column 2 becomes "Alamat", column 4 becomes
                ' "Sales" and column 5 becomes "Kode Customer", while almt2 and nmcust1 keep their
                ' names.
                For Each mycolumn1 In ds.Tables("browse").Columns
                    name1 = mycolumn1.ColumnName

                    kolom = mycolumn1.ColumnName
                    Select Case kolom
                        Case "kdc1" : name1 = "Kode Customer"
                        Case "nmcust" : name1 = "Nama Customer"
                        Case "almt" : name1 = "Alamat"
                        Case "nmsales"
                            name1 = "Sales"
                    End Select
                    ' Captions must stay distinct within one table, because renaming a column to a
                    ' name already present throws.
                    ds.Tables("browse").Columns(counter).ColumnName = name1

                    counter = counter + 1
                Next

                frm.DtGrid.Text = "Browse Item"
                ' Band 0 takes its columns from the bound table in SELECT order, so the
                ' index-based layout below depends on the query's column order. Here index 1 is
                ' the duplicate name, 2 is almt and 4 is nmsales.
                frm.DtGrid.DataSource = ds
                frm.DtGrid.DataMember = "browse"
                frm.Name = "Browse"

                frm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 500
                frm.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 300
                ' IncludeBoth shows the cell with literals and prompt characters, and the empty
                ' MaskInput set two lines later leaves the Sales column with no input mask.
                frm.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = MaskMode.IncludeBoth
                If frm.DtGrid.DisplayLayout.Bands(0).Columns.Count > 6 Then frm.DtGrid.DisplayLayout.Bands(0).Columns(6).Width = 500
                frm.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskInput = ""
                If frm.DtGrid.DisplayLayout.Bands(0).Columns.Count > 6 Then frm.DtGrid.DisplayLayout.Bands(0).Columns(6).Hidden = True
                If frm.DtGrid.DisplayLayout.Bands(0).Columns.Count > 7 Then frm.DtGrid.DisplayLayout.Bands(0).Columns(7).Hidden = True

                Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                ' Pre-select the first row whose first cell starts with the trimmed nilai,
                ' ignoring case. For example, " ab " matches "ABC01". A nilai longer than the
                ' cell text matches only if equal to it. A blank nilai skips the search, so no
                ' row is activated.
                If nilai.Trim <> "" Then
                    For Each row In frm.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = True
                            Exit For
                        End If
                    Next
                End If

                Dim hasil = frm.ShowDialog
                frm.Dispose()

                ' A dialog closed without a choice leaves strreturn1 empty, so nilai is returned
                ' unchanged.
                If strreturn1 <> "" Then
                    nilai = strreturn1
                End If

            Case "kdc1"
                strfield1 = ""
                strfield2 = ""
                strfield3 = ""
                strfield4 = ""
                strfield5 = ""
                strfield6 = ""
                Dim frm As New FrmBrowse
                Dim con As New MySqlConnection
                con = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' kdc1 appears first and last, so Fill names the last copy kdc11 and the caption
                ' loop renames only column 0 to "Kode Customer". Rows are filtered by exact
                ' customer code from the same text box.
                str = "select kdc1,nmcust,almt,almt2,nmsales,kdc1 from " + SvrDB_ + ".thcust where kdc1=@kode order by kdc1"


                Dim myadapter As New MySqlDataAdapter(str, con)
                myadapter.SelectCommand.Parameters.AddWithValue("@kode", TBoxCO.Text)
                Dim mydatacolumn As New DataColumn
                myadapter.Fill(ds, "browse")

                Dim mycolumn1 As DataColumn
                Dim name1 As String
                Dim kolom As String
                Dim counter As Int16

                For Each mycolumn1 In ds.Tables("browse").Columns
                    name1 = mycolumn1.ColumnName

                    kolom = mycolumn1.ColumnName
                    Select Case kolom
                        Case "kdc1" : name1 = "Kode Customer"
                        Case "nmcust" : name1 = "Nama Customer"
                        Case "almt" : name1 = "Alamat"
                        Case "nmsales"
                            name1 = "Sales"
                    End Select
                    ds.Tables("browse").Columns(counter).ColumnName = name1

                    counter = counter + 1
                Next

                frm.DtGrid.Text = "Browse Item"
                frm.DtGrid.DataSource = ds
                frm.DtGrid.DataMember = "browse"
                frm.Name = "Browse"

                frm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 500
                frm.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 300
                frm.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = MaskMode.IncludeBoth
                If frm.DtGrid.DisplayLayout.Bands(0).Columns.Count > 6 Then frm.DtGrid.DisplayLayout.Bands(0).Columns(6).Width = 300
                frm.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskInput = ""
                If frm.DtGrid.DisplayLayout.Bands(0).Columns.Count > 6 Then frm.DtGrid.DisplayLayout.Bands(0).Columns(6).Hidden = True
                If frm.DtGrid.DisplayLayout.Bands(0).Columns.Count > 7 Then frm.DtGrid.DisplayLayout.Bands(0).Columns(7).Hidden = True

                Dim rowf As Infragistics.Win.UltraWinGrid.UltraGridRow
                ' This uses the same prefix test as the customer-name branch, but column 0 now
                ' holds the customer code. For example, nilai "c0" activates the row for "C015".
                If nilai.Trim <> "" Then
                    For Each rowf In frm.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rowf.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            rowf.Activated = True
                            Exit For
                        End If
                    Next
                End If
                Dim hasilf = frm.ShowDialog
                frm.Dispose()

                If strreturn1 <> "" Then
                    nilai = strreturn1
                End If

            Case "leng"
                Dim frm As New FrmBrowse
                Dim con As New MySqlConnection
                con = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' There is no WHERE clause, so every thbarang row is listed. With only two
                ' columns, column 0 is ketleng, which means the pre-selection and the styling
                ' below apply to the description, not the item code.
                str = "select  ketleng,kodebrg from " + SvrDB_ + ".thbarang"

                Dim myadapter As New MySqlDataAdapter(str, con)
                Dim mydatacolumn As New DataColumn
                Dim jumlah = myadapter.Fill(ds, "browse")

                Dim mycolumn1 As DataColumn
                Dim name1 As String
                Dim kolom As String
                Dim counter As Int16

                For Each mycolumn1 In ds.Tables("browse").Columns
                    name1 = mycolumn1.ColumnName

                    kolom = mycolumn1.ColumnName
                    Select Case kolom
                        Case "kodebrg" : name1 = "Kode Barang"
                        Case "ketleng" : name1 = "Keterangan Leng"
                        Case "" : name1 = ""
                    End Select
                    ds.Tables("browse").Columns(counter).ColumnName = name1

                    counter = counter + 1
                Next

                frm.DtGrid.Text = "Browse Item"
                frm.DtGrid.DataSource = ds
                frm.DtGrid.DataMember = "browse"
                frm.Name = "Browse"

                ' Bold dark-green text marks the description column, the one the user scans and
                ' the one nilai is matched against.
                frm.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = DefaultableBoolean.True
                frm.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColor = Color.DarkGreen
                frm.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 300

                Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                If nilai.Trim <> "" Then
                    For Each row In frm.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = True
                            Exit For
                        End If
                    Next
                End If
                Dim hasil = frm.ShowDialog
                frm.Dispose()

                If strreturn1 <> "" Then
                    nilai = strreturn1
                End If

            ' Both keys share one branch. The inner Select only swaps the column order, so the
            ' hidden column 0 holds the code for namabrg1 and the name for kodebrg1.
            Case "namabrg1", "kodebrg1"
                strfield1 = ""
                strfield2 = ""
                strfield3 = ""
                strfield4 = ""

                Dim frm As New FrmBrowse
                Dim con As New MySqlConnection
                con = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                Select Case LCase(jenis)
                    Case "namabrg1"
                        str = "select kodebrg, namabrg from " + SvrDB_ + ".thbarang where kodebrg =@kode"
                        str += " order by kodebrg"
                    Case "kodebrg1"
                        str = "select namabrg, kodebrg from " + SvrDB_ + ".thbarang where kodebrg =@kode"
                        str += " order by namabrg"
                End Select

                Dim myadapter As New MySqlDataAdapter(str, con)
                ' This requires GridSJ to have an active row. Without one, ActiveRow is Nothing
                ' and reading Cells(1) throws. Both keys filter on kodebrg equal to that cell, so
                ' at most the rows with that exact code appear.
                myadapter.SelectCommand.Parameters.AddWithValue("@kode", GridSJ.ActiveRow.Cells(1).Text)
                Dim mydatacolumn As New DataColumn
                Dim jumlah = myadapter.Fill(ds, "browse")

                Dim mycolumn1 As DataColumn
                Dim name1 As String
                Dim kolom As String
                Dim counter As Int16


                For Each mycolumn1 In ds.Tables("browse").Columns
                    name1 = mycolumn1.ColumnName

                    kolom = mycolumn1.ColumnName
                    Select Case kolom
                        Case "kodebrg" : name1 = "Kode Barang"
                        Case "namabrg" : name1 = "Nama Barang"
                        Case "" : name1 = ""
                        Case "" : name1 = ""
                    End Select
                    ds.Tables("browse").Columns(counter).ColumnName = name1

                    counter = counter + 1
                Next

                frm.DtGrid.Text = "Browse Item"
                frm.DtGrid.DataSource = ds
                frm.DtGrid.DataMember = "browse"
                frm.Name = "Browse"

                Select Case LCase(jenis)
                    Case "namabrg1"
                        frm.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 500
                        frm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 500
                    Case "kodebrg1"
                        frm.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 500
                        frm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 500
                End Select

                ' Since column 0 is hidden, the user sees only column 1: the item name for
                ' namabrg1 and the item code for kodebrg1. The widths set in the Select above are
                ' overwritten here by the same value.
                frm.DtGrid.DisplayLayout.Bands(0).Columns(1).MaskDisplayMode = MaskMode.IncludeBoth
                frm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 500
                frm.DtGrid.DisplayLayout.Bands(0).Columns(0).MaskInput = ""
                frm.DtGrid.DisplayLayout.Bands(0).Columns(0).Hidden = True

                Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                If nilai.Trim <> "" Then
                    ' The match reads column 0 even though it is hidden. For namabrg1, nilai is
                    ' compared with the code; for kodebrg1, with the name.
                    For Each row In frm.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = True
                            Exit For
                        End If
                    Next
                End If
                Dim hasil = frm.ShowDialog
                frm.Dispose()

                ' Here the choice is also dropped while bcancel is True, so a cancelled dialog
                ' returns nilai unchanged even if strreturn1 was filled.
                If strreturn1 <> "" And bcancel = False Then
                    nilai = strreturn1
                End If

            Case "gudang"
                Dim frm As New FrmBrowse
                Dim con As New MySqlConnection
                con = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' SELECT * takes whatever columns thgdg has, in table order. The layout below
                ' reads Columns(0) through Columns(3), so the table needs at least four columns or
                ' the index access throws. Only columns whose names match a listed case are
                ' renamed.
                str = "select * from " + SvrDB_ + ".thgdg "
                str += "order by kodegudang"

                Dim myadapter As New MySqlDataAdapter(str, con)
                Dim mydatacolumn As New DataColumn
                myadapter.Fill(ds, "browse")

                Dim mycolumn1 As DataColumn
                Dim kolom As String
                Dim counter As Int16

                For Each mycolumn1 In ds.Tables("browse").Columns
                    Dim name1 As String = mycolumn1.ColumnName

                    kolom = mycolumn1.ColumnName
                    Select Case kolom
                        Case "kdc1" : name1 = "Kode Customer"
                        Case "nmcust" : name1 = "Nama Customer"
                        Case "kodebrg" : name1 = "Kode Barang"
                        Case "namabrg" : name1 = "Nama Barang"
                        Case "" : name1 = ""
                        Case "" : name1 = ""
                    End Select
                    ds.Tables("browse").Columns(counter).ColumnName = name1

                    counter = counter + 1
                Next

                frm.DtGrid.Text = "Browse Gudang"
                frm.DtGrid.DataSource = ds
                frm.DtGrid.DataMember = "browse"
                frm.Name = "Browse"

                frm.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 150
                frm.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 200
                frm.DtGrid.DisplayLayout.Bands(0).Columns(2).MaskDisplayMode = MaskMode.IncludeBoth
                frm.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 300
                frm.DtGrid.DisplayLayout.Bands(0).Columns(2).MaskInput = ""
                frm.DtGrid.DisplayLayout.Bands(0).Columns(3).MaskDisplayMode = MaskMode.IncludeBoth
                frm.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 300
                frm.DtGrid.DisplayLayout.Bands(0).Columns(3).MaskInput = ""

                ' Rows arrive ordered by kodegudang only if that column exists, and column 0 is
                ' whatever thgdg's first column is. The prefix match compares nilai against that
                ' column.
                If nilai.Trim <> "" Then
                    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each row In frm.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = True
                            Exit For
                        End If
                    Next
                End If
                ' This branch never copies strreturn1 into nilai, so the caller receives the
                ' value it passed in.
                Dim hasil = frm.ShowDialog
                frm.Dispose()
        End Select
        ' Every path returns a string: either the caller's nilai, or the dialog's pick in the
        ' branches that copy strreturn1. A key with no branch returns nilai untouched.
        Return nilai


    End Function

End Class
