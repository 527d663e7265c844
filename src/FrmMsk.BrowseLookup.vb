' Gives the form one lookup entry point, FBrw, which opens a modal browse dialog for a key, lets
' the user pick a row and hands the pick back to the caller. Each branch that reads the database
' calls a stored procedure with cb_Cash as its first argument and fills a DataSet. It then renames
' some result columns to display captions, binds the set to the dialog's grid and sizes or masks
' columns by position. Before the dialog opens, the first row whose second cell starts with the
' current value is activated. The Rsmst fields carry the result: FBrw clears them all first, and
' after the dialog closes a non-empty Rsmst is read as the chosen code, while the item lookups
' also copy Rsmst through Rsmst5 into the active row of GridMasuk.
Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    ' What the browse dialogs leave behind, and the cash-book argument of the list procedures.
    Dim Rsmst, Rsmst1, Rsmst2, Rsmst3, Rsmst4, Rsmst5, Rsmst6, Rsmst7, Rskd, Rsnm, Rsnm1, Rsnm2, Rsnm3, Rsnm4, Rsnm5 As String
    ''' <summary>
    ''' Passed as the first argument of every stored-procedure call in FBrw; FBrw only reads it and
    ''' never assigns it.
    ''' </summary>
    Dim cb_Cash As String = ""

    ''' <summary>
    ''' Opens the browse dialog chosen by jenis and returns the code picked in it. If nothing is
    ''' picked, or the key matches no case, nilai comes back unchanged.
    ''' </summary>
    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        ' Every result field is cleared first so a value left over from an earlier browse cannot
        ' be mistaken for a pick made in this one; the Rsmst checks after each dialog rely on this
        ' reset.
        Rsmst = "" : Rsmst1 = "" : Rsmst2 = "" : Rsmst3 = "" : Rsmst4 = "" : Rsmst5 = "" : Rsmst6 = "" : Rsmst7 = "" : Rskd = "" : Rsnm = "" : Rsnm1 = "" : Rsnm2 = "" : Rsnm3 = "" : Rsnm4 = "" : Rsnm5 = ""
        ' One DataSet serves whichever branch runs; each branch fills a table named "Table" into
        ' it and binds the grid to that name.
        Dim s As String = "", ds As New DataSet()

        ' LCase makes the keys case-insensitive, so "NmBhn" takes the nmbhn branch.
        Select Case LCase(jenis)

            Case "tglolah"
                ' This branch uses FrmBrowse1 and runs no query here; strtransaksi is handed the
                ' text "sysdate()" and only Rsmst is read back.
                Dim f As New FrmBrowse1 : f.strtransaksi = "sysdate()" : f.ShowDialog() : If Not Rsmst = "" Then nilai = Rsmst
                f.Dispose()

            Case "jamo"
                ' Rskd and Rsnm are set before the dialog opens; FBrw itself never reads them
                ' again.
                Rskd = "Skd662aw" : Rsnm = "Nama Barang"
                Dim f As New FrmBrowse
                Dim cnn As New MySql.Data.MySqlClient.MySqlConnection
                ' The connection comes from Fungsi.F_con; the adapter's Fill opens it if it is
                ' closed and returns it to the state it found it in.
                cnn = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                s = "call viewdata010('" & cb_Cash & "'); "
                Dim dadapter As New MySql.Data.MySqlClient.MySqlDataAdapter(s, cnn)
                Dim da As New DataColumn()

                ' Fill puts the procedure's first result set into ds as "Table"; if the call
                ' fails, the exception leaves FBrw before any dialog is shown.
                dadapter.Fill(ds, "Table")
                Dim DColCount As Int16
                Dim kolname As String, kolname1 As String
                ' DColCount starts at 0 and advances once per column, so it stays equal to the
                ' position of da in the loop; columns not named in the Select keep their names,
                ' and a new name already held by another column makes the rename throw.
                For Each da In ds.Tables("Table").Columns
                    kolname = da.ColumnName
                    kolname1 = da.ColumnName
                    Select Case kolname1
                        Case "Nomor Urut"
                            kolname = "Kode Barang"
                        Case "Jam"
                            kolname = "Nama Barang"
                        Case "NIK"
                            kolname = "Stock"
                    End Select
                    ds.Tables("Table").Columns(DColCount).ColumnName = kolname
                    DColCount = DColCount + 1
                Next
                f.DtGrid.Text = "Brw"
                f.DtGrid.DataSource = ds
                f.DtGrid.DataMember = "Table"
                f.Name = "frmbrw1"

                ' Widths are set by position, so the result needs at least five columns; the
                ' renames change names only, not column order.
                f.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 85
                f.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 250

                ' A blank nilai leaves the grid on its default row; otherwise the prefix search
                ' below runs.
                If nilai.Trim = "" Then
                Else
                    Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each rw In f.DtGrid.Rows
                        ' Case-insensitive prefix match on the second cell: nilai " ab " trims to
                        ' "ab", and a cell "ABC12" cuts to "ab" and matches; a cell shorter than
                        ' the search text matches only if it equals it. Only the first matching
                        ' row is activated.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(1).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit For
                        End If
                    Next
                End If

                ' ShowDialog blocks until the browse closes; if Rsmst is still empty afterwards,
                ' the caller's nilai is returned as it came in.
                f.ShowDialog()
                If Not Rsmst = "" Then nilai = Rsmst
                ' A form shown with ShowDialog is not disposed when it closes, so each branch
                ' disposes its dialog itself after reading the result.
                f.Dispose()

            ' Runs the same query, renames, layout and search as jamo.
            Case "tglo"
                Rskd = "Skd662aw" : Rsnm = "Nama Barang"
                Dim f As New FrmBrowse
                Dim cnn As New MySql.Data.MySqlClient.MySqlConnection
                cnn = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                s = "call viewdata010('" & cb_Cash & "'); "
                Dim dadapter As New MySql.Data.MySqlClient.MySqlDataAdapter(s, cnn)
                Dim da As New DataColumn()

                dadapter.Fill(ds, "Table")
                Dim DColCount As Int16
                Dim kolname As String, kolname1 As String
                For Each da In ds.Tables("Table").Columns
                    kolname = da.ColumnName
                    kolname1 = da.ColumnName
                    Select Case kolname1
                        Case "Nomor Urut"
                            kolname = "Kode Barang"
                        Case "Jam"
                            kolname = "Nama Barang"
                        Case "NIK"
                            kolname = "Stock"
                    End Select
                    ds.Tables("Table").Columns(DColCount).ColumnName = kolname
                    DColCount = DColCount + 1
                Next
                f.DtGrid.Text = "Brw"
                f.DtGrid.DataSource = ds
                f.DtGrid.DataMember = "Table"
                f.Name = "frmbrw1"

                f.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 85
                f.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 250

                If nilai.Trim = "" Then
                Else
                    Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each rw In f.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(1).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit For
                        End If
                    Next
                End If

                f.ShowDialog()
                If Not Rsmst = "" Then nilai = Rsmst
                f.Dispose()

            Case "nmbhn"
                ' Besides the code, this lookup sets Rsnm1 to Rsnm3 and reads up to six values
                ' back from Rsmst to Rsmst5.
                Rskd = "Skd662aw" : Rsnm = "Nama Barang" : Rsnm1 = "Kode" : Rsnm2 = "Nama" : Rsnm3 = "Stock"
                Dim f As New FrmBrowse
                Dim cnn As New MySql.Data.MySqlClient.MySqlConnection
                cnn = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' The second argument is the trimmed text of TBoxNo1, escaped with
                ' MySqlHelper.EscapeString so quotes in it do not break the call text; the third
                ' argument is passed empty.
                s = "call view_data03('" & cb_Cash & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TBoxNo1.Text.Trim) & "','')"
                Dim dadapter As New MySql.Data.MySqlClient.MySqlDataAdapter(s, cnn)
                Dim da As New DataColumn()
                dadapter.Fill(ds, "Table")
                Dim DColCount As Int16
                Dim kolname As String, kolname1 As String
                For Each da In ds.Tables("Table").Columns
                    kolname = da.ColumnName
                    kolname1 = da.ColumnName
                    ' Adds TB, Tanggal and Jumlah to the renames; Jumlah maps to itself, so it
                    ' keeps its name.
                    Select Case kolname1
                        Case "Nomor Urut"
                            kolname = "Kode Barang"
                        Case "Jam"
                            kolname = "Nama Barang"
                        Case "TB"
                            kolname = "ts"
                        Case "Tanggal"
                            kolname = "Judul_Tanggal"
                        Case "Jumlah"
                            kolname = "Jumlah"
                        Case "NIK"
                            kolname = "Stock"
                    End Select
                    ds.Tables("Table").Columns(DColCount).ColumnName = kolname
                    DColCount = DColCount + 1
                Next
                f.DtGrid.Text = "Nama Barang"
                f.DtGrid.DataSource = ds
                f.DtGrid.DataMember = "Table"
                f.Name = "frmbrw1"

                ' Layout reaches column 8, so the result needs at least nine columns; columns 5
                ' and 7 show raw values, and columns 6 and 8 take a currency input mask.
                f.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 150
                f.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 455
                f.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                f.DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 100
                f.DtGrid.DisplayLayout.Bands(0).Columns(6).MaskInput = "{CURRENCY}"
                f.DtGrid.DisplayLayout.Bands(0).Columns(7).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                f.DtGrid.DisplayLayout.Bands(0).Columns(8).Width = 150
                f.DtGrid.DisplayLayout.Bands(0).Columns(8).MaskInput = "{CURRENCY}"

                If nilai.Trim = "" Then
                Else
                    Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each rw In f.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(1).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit For
                        End If
                    Next
                End If

                f.ShowDialog()
                ' A pick fills cells 1 to 6 of GridMasuk's active row from Rsmst to Rsmst5 in
                ' order, so a row must be active there before FBrw is called with this key.
                If Not Rsmst = "" Then
                    nilai = Rsmst
                    GridMasuk.ActiveRow.Cells(1).Value = Rsmst
                    GridMasuk.ActiveRow.Cells(2).Value = Rsmst1
                    GridMasuk.ActiveRow.Cells(3).Value = Rsmst2
                    GridMasuk.ActiveRow.Cells(4).Value = Rsmst3
                    GridMasuk.ActiveRow.Cells(5).Value = Rsmst4
                    GridMasuk.ActiveRow.Cells(6).Value = Rsmst5
                    ' Cell values are Objects compared late-bound, and And evaluates both
                    ' comparisons. When cells 3 and 5 are both above zero, cell 4 is replaced by
                    ' cell 7 divided by cell 6; for example, 120000 / 12 gives 10000, overwriting
                    ' the Rsmst3 just stored there.
                    If GridMasuk.ActiveRow.Cells(3).Value > 0 And GridMasuk.ActiveRow.Cells(5).Value > 0 Then
                        GridMasuk.ActiveRow.Cells(4).Value = GridMasuk.ActiveRow.Cells(7).Value / GridMasuk.ActiveRow.Cells(6).Value
                    End If
                End If
                f.Dispose()

            ' Same flow as nmbhn, but with a different stored procedure.
            Case "nmbhn1"
                Rskd = "Skd662aw" : Rsnm = "Nama Barang" : Rsnm1 = "Kode" : Rsnm2 = "Nama" : Rsnm3 = "Stock"
                Dim f As New FrmBrowse
                Dim cnn As New MySql.Data.MySqlClient.MySqlConnection
                cnn = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                s = "call view_data021('" & cb_Cash & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TBoxNo1.Text.Trim) & "','')"
                Dim dadapter As New MySql.Data.MySqlClient.MySqlDataAdapter(s, cnn)
                Dim da As New DataColumn()
                Dim yAdptr As Integer = dadapter.Fill(ds, "Table")
                Dim DColCount As Int16
                Dim kolname As String, kolname1 As String
                For Each da In ds.Tables("Table").Columns
                    kolname = da.ColumnName
                    kolname1 = da.ColumnName
                    Select Case kolname1
                        Case "Nomor Urut"
                            kolname = "Kode Barang"
                        Case "Jam"
                            kolname = "Nama Barang"
                        Case "TB"
                            kolname = "ts"
                        Case "Tanggal"
                            kolname = "Judul_Tanggal"
                        Case "Jumlah"
                            kolname = "Jumlah"
                        Case "NIK"
                            kolname = "Stock"
                    End Select
                    ds.Tables("Table").Columns(DColCount).ColumnName = kolname
                    DColCount = DColCount + 1
                Next
                f.DtGrid.Text = "Nama Barang"
                f.DtGrid.DataSource = ds
                f.DtGrid.DataMember = "Table"
                f.Name = "frmbrw1"

                f.DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 150
                f.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 455
                f.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                f.DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 100
                f.DtGrid.DisplayLayout.Bands(0).Columns(6).MaskInput = "{CURRENCY}"
                f.DtGrid.DisplayLayout.Bands(0).Columns(7).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
                f.DtGrid.DisplayLayout.Bands(0).Columns(8).Width = 150
                f.DtGrid.DisplayLayout.Bands(0).Columns(8).MaskInput = "{CURRENCY}"

                If nilai.Trim = "" Then
                Else
                    Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each rw In f.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(1).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit For
                        End If
                    Next
                End If

                f.ShowDialog()
                ' Writes back to GridMasuk and recomputes cell 4 exactly as the nmbhn branch does.
                If Not Rsmst = "" Then
                    nilai = Rsmst
                    GridMasuk.ActiveRow.Cells(1).Value = Rsmst
                    GridMasuk.ActiveRow.Cells(2).Value = Rsmst1
                    GridMasuk.ActiveRow.Cells(3).Value = Rsmst2
                    GridMasuk.ActiveRow.Cells(4).Value = Rsmst3
                    GridMasuk.ActiveRow.Cells(5).Value = Rsmst4
                    GridMasuk.ActiveRow.Cells(6).Value = Rsmst5
                    If GridMasuk.ActiveRow.Cells(3).Value > 0 And GridMasuk.ActiveRow.Cells(5).Value > 0 Then
                        GridMasuk.ActiveRow.Cells(4).Value = GridMasuk.ActiveRow.Cells(7).Value / GridMasuk.ActiveRow.Cells(6).Value
                    End If
                End If
                f.Dispose()

            ' Unlike the item lookups, this branch sets no Rskd or Rsnm, so they stay empty from
            ' the reset at the top.
            Case "nmnadok"
                Dim f As New FrmBrowse
                Dim cnn As New MySql.Data.MySqlClient.MySqlConnection
                cnn = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                s = "call viewdata004('" & cb_Cash & "'); "
                Dim dadapter As New MySql.Data.MySqlClient.MySqlDataAdapter(s, cnn)
                Dim da As New DataColumn()
                dadapter.Fill(ds, "Table")
                Dim DColCount As Int16
                For Each da In ds.Tables("Table").Columns
                    Dim kolname As String = da.ColumnName
                    Dim kolname1 As String = da.ColumnName
                    ' Here tglolah, Nama RS and TB are renamed; the other columns keep the names
                    ' the procedure gives them.
                    Select Case kolname1
                        Case "tglolah"
                            kolname = "Kode Dokter"
                        Case "Nama RS"
                            kolname = "Nama Dokter"
                        Case "TB"
                            kolname = "Lokasi"
                    End Select
                    ds.Tables("Table").Columns(DColCount).ColumnName = kolname
                    DColCount = DColCount + 1
                Next
                f.DtGrid.Text = "Nama Dokter"
                f.DtGrid.DataSource = ds
                f.DtGrid.DataMember = "Table"
                f.Name = "frmbrw1"

                ' Column 3 is drawn bold in dark green and column 4 is widened, so the result
                ' needs at least five columns.
                f.DtGrid.DisplayLayout.Bands(0).Columns(3).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                f.DtGrid.DisplayLayout.Bands(0).Columns(3).CellAppearance.ForeColor = Drawing.Color.DarkGreen
                f.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 225

                If nilai.Trim = "" Then
                Else
                    Dim rw As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each rw In f.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(rw.Cells(1).Text.ToLower, nilai.Trim.Length) Then
                            rw.Activated = True
                            Exit For
                        End If
                    Next
                End If

                ' Only Rsmst is read back here; GridMasuk is left untouched.
                f.ShowDialog()
                If Not Rsmst = "" Then nilai = Rsmst
                f.Dispose()

        End Select
        ' nilai is ByVal, so the pick reaches the caller only through this return value.
        Return nilai
    End Function

End Class
