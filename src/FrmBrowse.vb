Imports MySql.Data.MySqlClient
''' <summary>
''' Pick-list dialog: the grid shows one query's rows, a search box jumps to the first row with a
''' matching prefix, and Enter or a double-click copies cells of the active row into public fields
''' before closing. Callers read those fields after ShowDialog returns.
''' </summary>
Public Class FrmBrowse
    ''' <summary>
    ''' Values picked from the active row. Nilai_Balik1 is always cell 0's text and Nilai_Balik2 is
    ''' a cell's text; Nilai_Balik3 to Nilai_Balik8 keep the cell's raw Value object, so their type
    ''' follows the data source column.
    ''' </summary>
    Public Nilai_Balik1, Nilai_Balik2 As String, Nilai_Balik3, Nilai_Balik4, Nilai_Balik5, Nilai_Balik6, Nilai_Balik7, Nilai_Balik8 As Object
    ''' <summary>
    ''' Each holds a zero-based column index as a string for the matching Nilai_Balik field; an
    ''' empty string leaves that field untouched. For example, "2" makes Nilai_Balik2 take the text
    ''' of column 2.
    ''' </summary>
    Public Letak_Nilai_Balik2, Letak_Nilai_Balik3, Letak_Nilai_Balik4, Letak_Nilai_Balik5, Letak_Nilai_Balik6, Letak_Nilai_Balik7, Letak_Nilai_Balik8 As String
    ''' <summary>
    ''' Set to True only by Escape, so callers can tell a cancel from a pick; FrmBrowse_Load clears
    ''' it.
    ''' </summary>
    Public FlagBrowse As Boolean
    ''' <summary>
    ''' Shared fields, so a pick made in any instance is visible to all code through the class.
    ''' Kode, Nama and Pilih are written by the selection handlers; Pilih is reset on each form
    ''' load.
    ''' </summary>
    Public Shared Kode, Nama, Kode2, Kode3, Kode4, Kode5, Kode6, Kode7, Nama2, Nama3, Nama4, Nama5, Nama6, Bon, Tran As String, Pilih As Boolean

    ''' <summary>
    ''' Enter copies the selection and closes, and Escape marks a cancel and closes. Other keys fall
    ''' through to the grid's normal handling.
    ''' </summary>
    Private Sub DtGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtGrid.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                ' With no rows nothing is copied, but the form still closes below, leaving the
                ' return fields as they were.
                If DtGrid.Rows.Count > 0 Then
                    Nilai_Balik1 = DtGrid.ActiveRow.Cells(0).Text : Kode = Nilai_Balik1 : Pilih = True
                    ' Single-column lists such as the DISTINCT queries in FBrw leave Nama
                    ' unchanged; the two-column cdept list puts ndept here.
                    If DtGrid.DisplayLayout.Bands(0).Columns.Count > 1 Then Nama = DtGrid.ActiveRow.Cells(1).Text
                    If Letak_Nilai_Balik2 <> "" Then
                        ' The string index is compared with the column count through the implicit
                        ' numeric conversion VB performs on a string operand.
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik2 Then
                            Dim Posisi As Int16 = Int(Letak_Nilai_Balik2)
                            Nilai_Balik2 = DtGrid.ActiveRow.Cells(Posisi).Text
                        End If
                    End If
                    If Letak_Nilai_Balik3 <> "" Then
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik3 Then
                            Dim Posisi As Int16 = Int(Letak_Nilai_Balik3)
                            ' Value, not Text, so numbers and dates keep their type instead of
                            ' being formatted as shown in the grid.
                            Nilai_Balik3 = DtGrid.ActiveRow.Cells(Posisi).Value
                        End If
                    End If
                    If Letak_Nilai_Balik4 <> "" Then
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik4 Then
                            Dim Posisi As Int16 = Int(Letak_Nilai_Balik4)
                            Nilai_Balik4 = DtGrid.ActiveRow.Cells(Posisi).Value
                        End If
                    End If
                    If Letak_Nilai_Balik5 <> "" Then
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik5 Then
                            Dim Posisi As Int16 = Int(Letak_Nilai_Balik5)
                            Nilai_Balik5 = DtGrid.ActiveRow.Cells(Posisi).Value
                        End If
                    End If
                    If Letak_Nilai_Balik6 <> "" Then
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik6 Then
                            Dim Posisi As Int16 = Int(Letak_Nilai_Balik6)
                            Nilai_Balik6 = DtGrid.ActiveRow.Cells(Posisi).Value
                        End If
                    End If
                    If Letak_Nilai_Balik7 <> "" Then
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik7 Then
                            Dim Posisi As Int16 = Int(Letak_Nilai_Balik7)
                            Nilai_Balik7 = DtGrid.ActiveRow.Cells(Posisi).Value
                        End If
                    End If
                    If Letak_Nilai_Balik8 <> "" Then
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik8 Then
                            Dim Posisi As Int16 = Int(Letak_Nilai_Balik8)
                            Nilai_Balik8 = DtGrid.ActiveRow.Cells(Posisi).Value
                        End If
                    End If
                End If
                ' Closing here, not in a Finally, means both the "no rows" and the "picked" cases
                ' end the dialog.
                Me.Close()
            Case Keys.Escape
                ' Escape sets only this flag; the Nilai_Balik fields keep whatever they held
                ' before.
                FlagBrowse = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' A right-click closes without copying anything or setting FlagBrowse, so FBrw treats it like
    ''' an empty pick and keeps its input value.
    ''' </summary>
    Private Sub DtGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DtGrid.MouseDown
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Repeats the Enter branch without the row-count check, since a double-click needs an existing
    ''' row to fire.
    ''' </summary>
    Private Sub DtGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles DtGrid.DoubleClickRow
        Nilai_Balik1 = DtGrid.ActiveRow.Cells(0).Text : Kode = Nilai_Balik1 : Pilih = True
        If DtGrid.DisplayLayout.Bands(0).Columns.Count > 1 Then Nama = DtGrid.ActiveRow.Cells(1).Text
        If Letak_Nilai_Balik2 <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik2 Then
                Dim Posisi As Int16 = Int(Letak_Nilai_Balik2)
                Nilai_Balik2 = DtGrid.ActiveRow.Cells(Posisi).Text
            End If
        End If
        If Letak_Nilai_Balik3 <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik3 Then
                Dim Posisi As Int16 = Int(Letak_Nilai_Balik3)
                Nilai_Balik3 = DtGrid.ActiveRow.Cells(Posisi).Value
            End If
        End If
        If Letak_Nilai_Balik4 <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik4 Then
                Dim Posisi As Int16 = Int(Letak_Nilai_Balik4)
                Nilai_Balik4 = DtGrid.ActiveRow.Cells(Posisi).Value
            End If
        End If
        If Letak_Nilai_Balik5 <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik5 Then
                Dim Posisi As Int16 = Int(Letak_Nilai_Balik5)
                Nilai_Balik5 = DtGrid.ActiveRow.Cells(Posisi).Value
            End If
        End If
        If Letak_Nilai_Balik6 <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik6 Then
                Dim Posisi As Int16 = Int(Letak_Nilai_Balik6)
                Nilai_Balik6 = DtGrid.ActiveRow.Cells(Posisi).Value
            End If
        End If
        If Letak_Nilai_Balik7 <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik7 Then
                Dim Posisi As Int16 = Int(Letak_Nilai_Balik7)
                Nilai_Balik7 = DtGrid.ActiveRow.Cells(Posisi).Value
            End If
        End If
        If Letak_Nilai_Balik8 <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count >= Letak_Nilai_Balik8 Then
                Dim Posisi As Int16 = Int(Letak_Nilai_Balik8)
                Nilai_Balik8 = DtGrid.ActiveRow.Cells(Posisi).Value
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Incremental search: each keystroke activates the first row whose chosen column starts with
    ''' the typed text. RBtn1 searches column 0 and RBtn2 searches column 1.
    ''' </summary>
    Private Sub TBoxCari_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBoxCari.TextChanged
        If DtGrid.Rows.Count > 0 Then
            For Each Baris As Infragistics.Win.UltraWinGrid.UltraGridRow In DtGrid.Rows
                If RBtn1.Checked = True Then
                    ' The comparison is case-insensitive and ignores surrounding spaces. Left
                    ' returns the whole cell when it is shorter than the typed text, so typing
                    ' "ab" matches "ABC12" but not "A". An empty box matches the first row.
                    If TBoxCari.Text.ToLower.Trim = Microsoft.VisualBasic.Left(Baris.Cells(0).Text.ToLower, TBoxCari.Text.Trim.Length) Then
                        Baris.Activate()
                        Exit For
                    End If
                End If
                If RBtn2.Checked = True Then
                    If TBoxCari.Text.ToLower.Trim = Microsoft.VisualBasic.Left(Baris.Cells(1).Text.ToLower, TBoxCari.Text.Trim.Length) Then
                        Baris.Activate()
                        Exit For
                    End If
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Runs on every ShowDialog, so leftover state from an earlier pick through the shared Pilih
    ''' does not leak into this one.
    ''' </summary>
    Private Sub FrmBrowse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps column headers to a single line.
        DtGrid.DisplayLayout.Bands(0).ColHeaderLines = 1
        FlagBrowse = False : Pilih = False
    End Sub

    ''' <summary>
    ''' Lists the numbers of the table the print form's own check reads (key not case-sensitive), the
    ''' row starting with nilai active, and returns the pick's column 0, or nilai as given.
    ''' </summary>
    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        Dim sqlstr As String = ""
        ' The key is lowercased, so "Ttp" and "TTP" pick the same query. Every query returns
        ' newest-first (DESC), except cdept and idsup.
        Select Case LCase(jenis)
            Case "idkeluark"
                sqlstr = "SELECT DISTINCT idkeluark FROM barangkeluark ORDER BY idkeluark DESC"
            Case "ttp"
                sqlstr = "SELECT DISTINCT TT_PO_Import FROM tran_header WHERE TT_PO_Import<>'' ORDER BY TT_PO_Import DESC"
            Case "no"
                sqlstr = "SELECT DISTINCT trnomor FROM po_r ORDER BY trnomor DESC"
            Case "fnojual"
                sqlstr = "SELECT DISTINCT fnojual FROM TRNPENJUALAN ORDER BY fnojual DESC"
            Case "no_tandaterima"
                ' Only this query filters by branch. The @cid parameter below is added for every
                ' query but referenced only here.
                sqlstr = "SELECT DISTINCT no_kwitansijadi FROM kpgjual WHERE KodeCabang=@cid ORDER BY no_kwitansijadi DESC"
            Case "no_faktur"
                sqlstr = "SELECT DISTINCT No_Faktur FROM Sample_Print_H ORDER BY No_Faktur DESC"
            Case "bno_verf"
                sqlstr = "SELECT DISTINCT CoCd FROM tr_coout1 ORDER BY CoCd DESC"
            Case "cdept"
                sqlstr = "SELECT cdept, ndept FROM mdept ORDER BY cdept"
            Case "tx_data"
                sqlstr = "SELECT DISTINCT tx_data FROM tx_jual ORDER BY tx_data DESC"
            Case "tglkrm"
                sqlstr = "SELECT DISTINCT TGL FROM TGLKRM ORDER BY TGL DESC"
            Case "no_terima"
                sqlstr = "SELECT DISTINCT No_Terima FROM FPenerimaanLg ORDER BY No_Terima DESC"
            Case "co_no"
                sqlstr = "SELECT DISTINCT Co_No FROM spk_produksi ORDER BY Co_No DESC"
            Case "txt_pono"
                sqlstr = "SELECT DISTINCT txt_pono FROM tblpo ORDER BY txt_pono DESC"
            Case "idsup"
                sqlstr = "SELECT DISTINCT IDSup FROM tblPerlunasanPOTransaksi ORDER BY IDSup"
            Case "reqfmnoid"
                sqlstr = "SELECT DISTINCT reqfmnoID FROM masreqfrm ORDER BY reqfmnoID DESC"
            Case Else
                ' An unknown key shows no dialog and hands the value straight back.
                Return nilai
        End Select
        Try
            ' A fresh dialog instance is created per call, so its instance fields start empty. The
            ' shared fields are still shared with every other use of the class.
            Dim disp As New FrmBrowse
            Dim ds As New DataSet
            Dim sda As New MySqlDataAdapter(sqlstr, New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_))
            sda.SelectCommand.Parameters.AddWithValue("@cid", KodeCabang)
            sda.Fill(ds, "ds")
            disp.DtGrid.DataSource = ds
            disp.DtGrid.DataMember = "ds"
            ' The form's Name is set to the lookup key, so code holding the form can tell which
            ' list it shows.
            disp.Name = jenis
            ' Pre-selects the first row whose column 0 starts with the current value, using the
            ' same prefix rule as the search box.
            If nilai.Trim <> "" Then
                For Each dr As Infragistics.Win.UltraWinGrid.UltraGridRow In disp.DtGrid.Rows
                    If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(dr.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                        dr.Activated = True
                        Exit For
                    End If
                Next
            End If
            ' Blocks until Enter, Escape, a double-click or a right-click closes the dialog.
            disp.ShowDialog()
            ' In VB, a Nothing string compares equal to "", so a close without a pick (Escape,
            ' right-click or Enter on an empty grid) keeps the caller's value. For example, nilai
            ' "PO-1" comes back unchanged after Escape.
            If disp.FlagBrowse = False And disp.Nilai_Balik1 <> "" Then nilai = disp.Nilai_Balik1
            disp.Dispose()
        Catch ex As Exception
            ' Query or connection errors are shown to the user and swallowed; the original value
            ' is then returned.
            MessageBox.Show(ex.Message)
        End Try
        Return nilai
    End Function
End Class
