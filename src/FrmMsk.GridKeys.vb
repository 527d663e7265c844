' Keyboard handling for the entry grid GridMasuk: on each key release it moves the focus from
' column to column, checks and looks up what was typed, and appends new rows at the end of the
' grid. Every move activates a target cell and then queues a Tab keystroke with SendKeys, so the
' grid itself advances from that cell. Product and content entries are checked against other rows
' for repeats and then resolved through FTampilProduk, whose result and InfoProduk fill the
' neighbouring cells. Tabbing out of the row's last stop (Total, or Satuan when Total is hidden)
' calls PSavedBaris. F5 opens a browse through FBrw, reads the picked values from the shared Band
' fields, then refills name and code from dtbnamabrg and recomputes totals. No path here appends a
' row when the type combo reads purchase or penjualan, and Option Compare Text makes every string
' comparison and Select Case in this file case-insensitive.
Option Compare Text

Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmMsk
    ''' <summary>
    ''' SendKeys notation for one Tab keystroke; each move below activates a cell first and then
    ''' queues this, so the grid advances from the activated cell rather than from wherever the user
    ''' was.
    ''' </summary>
    Const SendTab As String = "{TAB}"
    ' What the browse dialogs leave behind (nothing picked yet).
    Private Class Band
        ''' <summary>
        ''' These are Shared, so one set of values serves every browse; F5 copies BrwNilai1 and
        ''' BrwNilai2 into cells 3 and 4 only while BrwBatal is False, and its initial True means no
        ''' copy happens until something clears it.
        ''' </summary>
        Friend Shared BrwBatal As Boolean = True, BrwNilai1 As String, BrwNilai2 As String
    End Class
    ' The form's mode (StatusLihat: only viewing) and the names the lookups fill.
    Dim StatusForm As Integer, StatusLihat As Integer = 1
    ''' <summary>
    ''' Rows need Produk and Kode columns plus whatever the filter and the KolomUrut sort refer to;
    ''' the F5 branch reads it right after calling PUnit and falls back to its first row when
    ''' nothing matches.
    ''' </summary>
    Dim dtbnamabrg As New DataTable

    ''' <summary>
    ''' Dispatch is first by key code, then by the lowered string form of the active cell's column.
    ''' </summary>
    Private Sub GridMasuk_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridMasuk.KeyUp

        ' KeyData carries modifier bits while KeyCode does not, so a plain Up or Down ends here
        ' and the Keys.Down and Keys.Up cases below run only when a modifier such as Shift or Ctrl
        ' is held.
        If e.KeyData = Keys.Down Or e.KeyData = Keys.Up Or IsNothing(GridMasuk.ActiveCell) Then
            ' And does not short-circuit, so both sides are evaluated; a grid that has rows but no
            ' active cell just exits.
            If IsNothing(GridMasuk.ActiveCell) And GridMasuk.Rows.Count = 0 Then
                Select Case CBoJenis.Text.ToLower
                    ' The empty Case is what keeps purchase and penjualan documents from getting
                    ' an auto-created first row.
                    Case "purchase", "penjualan"
                    Case Else
                        ' The seed row gets zero in Index, IsiQty and Harga so those start numeric
                        ' rather than empty.
                        Dim br As DataRow = DTMasuk.NewRow
                        br.Item("Index") = 0
                        br.Item("IsiQty") = 0
                        br.Item("Harga") = 0
                        DTMasuk.Rows.Add(br)
                        GridMasuk.Refresh()
                        ' Assumes grid rows mirror DTMasuk rows in order, so the last table row is
                        ' the one just added.
                        GridMasuk.Rows(DTMasuk.Rows.Count - 1).Activate()
                        GridMasuk.ActiveRow.Cells(1).Activate()
                        SendKeys.Send(SendTab)
                End Select
            End If
            Exit Sub
        End If

        ' Columns 3 and 4 show the Pcs / Pack hint in status panel 1. Every other column clears
        ' it.
        If GridMasuk.ActiveCell.Column.Index = 3 Or GridMasuk.ActiveCell.Column.Index = 4 Then
            ' The cast needs this form to be an MDI child of FrmMain; any other parent makes CType
            ' throw, and no parent leaves Nothing so the StBar access throws, on every key release
            ' with an active cell.
            CType(Me.MdiParent, FrmMain).StBar.Panels(1).Text = "Pcs / Pack"
        Else
            CType(Me.MdiParent, FrmMain).StBar.Panels(1).Text = ""
        End If

        Select Case e.KeyCode
            Case Keys.Tab, Keys.Right
                ' The lowered column string is matched against literal names and the constants
                ' KolomPertama and KolomUrut; a column that matches none of them does nothing on
                ' Tab or Right.
                Select Case GridMasuk.ActiveCell.Column.ToString.ToLower
                    Case KolomPertama
                        GridMasuk.ActiveRow.Cells(1).Activate()
                        SendKeys.Send(SendTab)
                    Case "produk"
                        If GridMasuk.ActiveCell.Text.Trim <> "" Then
                            ' A row counts as a repeat when its 1-based position differs from the
                            ' number in the active row's cell 1 and its trimmed cell 0 equals the
                            ' active row's. Example: active row has 2 in cell 1 and A12 in cell 0,
                            ' row 1 also has A12; at i = 0, 1 <> 2 and the codes match, so noBaris
                            ' becomes 1 and the message ends in 1.
                            Dim noBaris As String = GridMasuk.ActiveRow.Cells(1).Text
                            Dim ada As Boolean = False
                            Dim kode As String = GridMasuk.ActiveRow.Cells(0).Text
                            For i As Integer = 0 To GridMasuk.Rows.Count - 1
                                If CStr(i + 1) <> noBaris And kode = GridMasuk.Rows(i).Cells(0).Text.Trim And GridMasuk.ActiveRow.Cells(0).Text.Trim = GridMasuk.Rows(i).Cells(0).Text.Trim Then
                                    ada = True
                                    noBaris = CStr(i + 1)
                                    Exit For
                                End If
                            Next
                            ' On a repeat the typed value and cells 1 to 3 are wiped and focus
                            ' stays put, so the user has to enter a different value.
                            If ada = True Then
                                GridMasuk.ActiveCell.Value = ""
                                GridMasuk.ActiveRow.Cells(1).Value = ""
                                GridMasuk.ActiveRow.Cells(2).Value = ""
                                GridMasuk.ActiveRow.Cells(3).Value = ""
                                Dim X As DialogResult = MessageBox.Show(MsgBarisSama & noBaris)
                                Exit Sub
                            End If
                            ' A blank result means not found; otherwise the result goes to cell 1
                            ' and InfoProduk, as it stands after the call, to cell 2, and focus
                            ' jumps to cell 3.
                            Dim hasil As String = FTampilProduk(GridMasuk.ActiveCell.Text, FieldCariProduk)
                            If hasil.Trim = "" Then
                                Dim X As DialogResult = MessageBox.Show(MsgTidakDitemukan)
                                GridMasuk.ActiveCell.Value = ""
                                GridMasuk.ActiveRow.Cells(1).Value = ""
                                GridMasuk.ActiveRow.Cells(2).Value = ""
                                GridMasuk.ActiveRow.Cells(3).Value = ""
                                Exit Sub
                            End If
                            GridMasuk.ActiveRow.Cells(1).Value = hasil
                            GridMasuk.ActiveRow.Cells(2).Value = InfoProduk
                            GridMasuk.ActiveRow.Cells(3).Activate()
                            SendKeys.Send(SendTab)
                        Else
                            ' An empty entry clears the dependent cells and moves on without any
                            ' lookup.
                            GridMasuk.ActiveRow.Cells(1).Value = ""
                            GridMasuk.ActiveRow.Cells(2).Value = ""
                            GridMasuk.ActiveRow.Cells(3).Value = ""
                            GridMasuk.ActiveRow.Cells(3).Activate()
                            SendKeys.Send(SendTab)
                        End If
                    ' Same flow as produk shifted one column right: the repeat check uses cell 2,
                    ' FieldCariIsi is the lookup field, results land in cells 3 and 4, and focus
                    ' jumps to cell 5.
                    Case "isiqty"
                        If GridMasuk.ActiveCell.Text.Trim <> "" Then
                            Dim noBaris As String = GridMasuk.ActiveRow.Cells(1).Text
                            Dim ada As Boolean = False
                            Dim kode As String = GridMasuk.ActiveRow.Cells(2).Text
                            For i As Integer = 0 To GridMasuk.Rows.Count - 1
                                If CStr(i + 1) <> noBaris And kode = GridMasuk.Rows(i).Cells(2).Text.Trim And GridMasuk.ActiveRow.Cells(2).Text.Trim = GridMasuk.Rows(i).Cells(2).Text.Trim Then
                                    ada = True
                                    noBaris = CStr(i + 1)
                                    Exit For
                                End If
                            Next
                            If ada = True Then
                                GridMasuk.ActiveCell.Value = ""
                                GridMasuk.ActiveRow.Cells(2).Value = ""
                                GridMasuk.ActiveRow.Cells(3).Value = ""
                                GridMasuk.ActiveRow.Cells(4).Value = ""
                                Dim X As DialogResult = MessageBox.Show(MsgBarisSama & noBaris)
                                Exit Sub
                            End If
                            Dim hasil As String = FTampilProduk(GridMasuk.ActiveCell.Text, FieldCariIsi)
                            If hasil.Trim = "" Then
                                Dim X As DialogResult = MessageBox.Show(MsgTidakDitemukan)
                                GridMasuk.ActiveCell.Value = ""
                                GridMasuk.ActiveRow.Cells(2).Value = ""
                                GridMasuk.ActiveRow.Cells(3).Value = ""
                                GridMasuk.ActiveRow.Cells(4).Value = ""
                                Exit Sub
                            End If
                            GridMasuk.ActiveRow.Cells(3).Value = hasil
                            GridMasuk.ActiveRow.Cells(4).Value = InfoProduk
                            GridMasuk.ActiveRow.Cells(5).Activate()
                            SendKeys.Send(SendTab)
                        Else
                            GridMasuk.ActiveRow.Cells(2).Value = ""
                            GridMasuk.ActiveRow.Cells(3).Value = ""
                            GridMasuk.ActiveRow.Cells(4).Value = ""
                            GridMasuk.ActiveRow.Cells(5).Activate()
                            SendKeys.Send(SendTab)
                        End If
                    Case "jumlah"
                        ' Re-activating Jumlah itself before the Tab lets the grid step past this
                        ' column; an empty entry is first set to an empty string.
                        If GridMasuk.ActiveCell.Text.Trim <> "" Then
                            Dim noBaris As String = GridMasuk.ActiveRow.Cells(1).Text
                            Dim kode As String = GridMasuk.ActiveRow.Cells("Kode").Value
                            For i As Integer = 0 To GridMasuk.Rows.Count - 1
                                If CStr(i + 1) <> noBaris And kode = GridMasuk.Rows(i).Cells("Kode").Value And GridMasuk.ActiveRow.Cells(2).Text.Trim = GridMasuk.Rows(i).Cells(2).Text.Trim Then
                                    noBaris = CStr(i + 1)
                                    Exit For
                                End If
                            Next
                            GridMasuk.ActiveRow.Cells("Jumlah").Activate()
                            SendKeys.Send(SendTab)
                        Else
                            GridMasuk.ActiveRow.Cells("Jumlah").Value = ""
                            GridMasuk.ActiveRow.Cells("Jumlah").Activate()
                            SendKeys.Send(SendTab)
                        End If
                    Case "harga"
                        ' Harga hands off to cell 6 and the KolomUrut column to Tot qty, each by
                        ' activation plus Tab.
                        GridMasuk.ActiveRow.Cells(6).Activate()
                        SendKeys.Send(SendTab)
                    Case KolomUrut
                        GridMasuk.ActiveRow.Cells("Tot qty").Activate()
                        SendKeys.Send(SendTab)
                    Case "satuan"
                        ' When Total is hidden, Satuan is the last stop in the row and does the
                        ' same end-of-row work as the total case; otherwise focus goes on to
                        ' Total.
                        If GridMasuk.DisplayLayout.Bands(0).Columns("Total").Hidden Then
                            ' PSavedBaris gets the row index before focus leaves the row. Moving
                            ' on activates cell 0 of the next row and queues three Tabs, so focus
                            ' lands three Tab steps past cell 0.
                            PSavedBaris(GridMasuk.ActiveRow.Index)
                            Dim colk As Integer = GridMasuk.ActiveCell.Column.Index
                            If GridMasuk.ActiveRow.Index < (GridMasuk.Rows.Count - 1) Then
                                GridMasuk.Rows(GridMasuk.ActiveRow.Index + 1).Activate()
                                GridMasuk.ActiveRow.Cells(0).Activate()
                                SendKeys.Send(SendTab)
                                SendKeys.Send(SendTab)
                                SendKeys.Send(SendTab)
                            Else
                                If GridMasuk.ActiveRow.Index = (GridMasuk.Rows.Count - 1) Then
                                    ' At the last row of any other document type a row is
                                    ' appended: its first cell is the previous row's value plus
                                    ' one (5 becomes 6), ID comes from FNoUrut, and Produk starts
                                    ' empty.
                                    If CBoJenis.Text.ToLower <> "purchase" And CBoJenis.Text.ToLower <> "penjualan" Then
                                        Dim br As DataRow = DTMasuk.NewRow
                                        br.Item(0) = GridMasuk.ActiveRow.Cells(0).Value + 1 'No
                                        br.Item("ID") = FNoUrut()
                                        br.Item("Produk") = ""
                                        DTMasuk.Rows.Add(br)
                                        GridMasuk.Refresh()
                                        GridMasuk.Rows(DTMasuk.Rows.Count - 1).Activate()
                                        GridMasuk.ActiveRow.Cells(0).Activate()
                                        SendKeys.Send(SendTab)
                                        SendKeys.Send(SendTab)
                                        SendKeys.Send(SendTab)
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    Exit Sub
                                End If
                            End If
                            Exit Sub
                        Else
                            GridMasuk.ActiveRow.Cells("Total").Activate()
                            SendKeys.Send(SendTab)
                        End If
                    Case "total"
                        ' Same end-of-row sequence as Satuan with Total hidden: save the row, then
                        ' step to the next row or append one.
                        PSavedBaris(GridMasuk.ActiveRow.Index)
                        Dim colk As Integer = GridMasuk.ActiveCell.Column.Index
                        If GridMasuk.ActiveRow.Index < (GridMasuk.Rows.Count - 1) Then
                            GridMasuk.Rows(GridMasuk.ActiveRow.Index + 1).Activate()
                            GridMasuk.ActiveRow.Cells(0).Activate()
                            SendKeys.Send(SendTab)
                            SendKeys.Send(SendTab)
                            SendKeys.Send(SendTab)
                        Else
                            If GridMasuk.ActiveRow.Index = (GridMasuk.Rows.Count - 1) Then
                                If CBoJenis.Text.ToLower <> "purchase" And CBoJenis.Text.ToLower <> "penjualan" Then
                                    Dim br As DataRow = DTMasuk.NewRow
                                    br.Item(0) = GridMasuk.ActiveRow.Cells(0).Value + 1
                                    br.Item("ID") = FNoUrut()
                                    br.Item("Produk") = ""
                                    DTMasuk.Rows.Add(br)
                                    GridMasuk.Refresh()
                                    GridMasuk.Rows(DTMasuk.Rows.Count - 1).Activate()
                                    GridMasuk.ActiveRow.Cells(0).Activate()
                                    SendKeys.Send(SendTab)
                                    SendKeys.Send(SendTab)
                                    SendKeys.Send(SendTab)
                                Else
                                    Exit Sub
                                End If
                            Else
                                Exit Sub
                            End If
                        End If
                End Select
            ' On the last row a row is appended as on the Tab path but without an ID from FNoUrut;
            ' either way the new active row keeps the same column index before the Tab is queued.
            Case Keys.Down
                Dim colk As Integer = GridMasuk.ActiveCell.Column.Index
                If GridMasuk.ActiveRow.Index = (GridMasuk.Rows.Count - 1) Then
                    If CBoJenis.Text.ToLower <> "purchase" And CBoJenis.Text.ToLower <> "penjualan" Then
                        Dim br As DataRow = DTMasuk.NewRow
                        br.Item(0) = GridMasuk.ActiveRow.Cells(0).Value + 1 'No
                        br.Item("Produk") = ""
                        DTMasuk.Rows.Add(br)
                        GridMasuk.Refresh()
                        GridMasuk.Rows(DTMasuk.Rows.Count - 1).Activate()
                        GridMasuk.ActiveRow.Cells(colk).Activate()
                        SendKeys.Send(SendTab)
                    Else
                        Exit Sub
                    End If
                Else
                    If GridMasuk.ActiveRow.Index < (GridMasuk.Rows.Count - 1) Then
                        GridMasuk.Rows(GridMasuk.ActiveRow.Index + 1).Activate()
                        GridMasuk.ActiveRow.Cells(colk).Activate()
                        SendKeys.Send(SendTab)
                    Else
                        Exit Sub
                    End If

                End If
            Case Keys.Up
                ' Moves one row up in the same column; on row 0 there is nowhere to go and the
                ' handler exits.
                Dim colk As Integer = GridMasuk.ActiveCell.Column.Index
                If GridMasuk.ActiveRow.Index > 0 Then
                    GridMasuk.Rows(GridMasuk.ActiveRow.Index - 1).Activate()
                    GridMasuk.ActiveRow.Cells(colk).Activate()
                    SendKeys.Send(SendTab)
                Else
                    Exit Sub
                End If

            Case Keys.F5
                ' Column 1 opens a product browse and column 2 a name browse; the first two
                ' trimmed characters of CBoJenis choose the A or B variant. The cell takes FBrw's
                ' return value unconditionally; only the copy into cells 3 and 4 depends on
                ' Band.BrwBatal.
                Dim colk As Integer = GridMasuk.ActiveCell.Column.Index
                Select Case colk
                    Case 1
                        If Strings.Left(CBoJenis.Text.Trim, 2) = JenisKodeA Or Strings.Left(CBoJenis.Text.Trim, 2) = JenisKodeB Then
                            ' Characters matching KarakterBuang are stripped from the typed text
                            ' before it seeds the product browse; the name browse gets the text
                            ' unchanged.
                            GridMasuk.ActiveCell.Value = FBrw(BrwProdukA, GridMasuk.ActiveCell.Text.Replace(KarakterBuang, ""))
                        Else
                            GridMasuk.ActiveCell.Value = FBrw(BrwProdukB, GridMasuk.ActiveCell.Text.Replace(KarakterBuang, ""))
                        End If
                        If Not Band.BrwBatal Then
                            GridMasuk.ActiveRow.Cells(3).Value = Band.BrwNilai1
                            GridMasuk.ActiveRow.Cells(4).Value = Band.BrwNilai2
                        End If
                    Case 2
                        If Strings.Left(CBoJenis.Text.Trim, 2) = JenisKodeA Or Strings.Left(CBoJenis.Text.Trim, 2) = JenisKodeB Then
                            GridMasuk.ActiveCell.Value = FBrw(BrwNamaA, GridMasuk.ActiveCell.Text)
                        Else
                            GridMasuk.ActiveCell.Value = FBrw(BrwNamaB, GridMasuk.ActiveCell.Text)
                        End If
                        If Not Band.BrwBatal Then
                            GridMasuk.ActiveRow.Cells(3).Value = Band.BrwNilai1
                            GridMasuk.ActiveRow.Cells(4).Value = Band.BrwNilai2
                        End If
                End Select
                ' DataChanged is True only while the row holds uncommitted edits, so an F5 that
                ' changed nothing skips everything below. Outside view mode, an empty Produk turns
                ' toolbar tool 0 off when Kadd is set; a filled Produk, when Kedit is set, turns
                ' it on and resets cell 0 to 0.
                If GridMasuk.ActiveRow.DataChanged Then
                    If GridMasuk.ActiveRow.Cells("Produk").Value = "" Then
                        If Kadd And StatusForm <> StatusLihat Then
                            TBarMgr.Tools(0).SharedProps.Enabled = False
                        End If
                    Else
                        If Kedit And StatusForm <> StatusLihat Then
                            GridMasuk.ActiveRow.Cells(0).Value = 0
                            TBarMgr.Tools(0).SharedProps.Enabled = True
                        End If
                    End If
                    ' Only a change made from column 0 or 1 refreshes name, code and totals; PUnit
                    ' gets cell 1's text first and dtbnamabrg is read right after.
                    If GridMasuk.ActiveCell.Column.Index = 0 Or GridMasuk.ActiveCell.Column.Index = 1 Then
                        PUnit(GridMasuk.ActiveRow.Cells(1).Text)
                        ' Any error while filling the name is shown, the name and code cells are
                        ' cleared, and the totals and stock check below are skipped.
                        Try
                            ' With cell 1 blank the first dtbnamabrg row supplies both the name in
                            ' cell 2 and the code in cell 3.
                            If GridMasuk.ActiveRow.Cells(1).Text.Trim = "" Then
                                If dtbnamabrg.Rows.Count > 0 Then
                                    GridMasuk.ActiveRow.Cells(2).Value = dtbnamabrg.Rows.Item(0).Item("Produk")
                                    GridMasuk.ActiveRow.Cells(3).Value = dtbnamabrg.Rows.Item(0).Item("Kode")
                                End If
                            Else
                                If dtbnamabrg.Rows.Count > 0 Then
                                    Dim ketemu As Boolean = False
                                    ' The filter splices cell 0's trimmed text between FilterAwal
                                    ' and FilterAkhir and sorts by KolomUrut; only the first match
                                    ' is used, and it sets cell 2 alone, leaving cell 3 as it was.
                                    ' Text that makes the expression invalid makes Select throw.
                                    Dim baris() As DataRow = dtbnamabrg.Select(FilterAwal & GridMasuk.ActiveRow.Cells(0).Text.Trim & FilterAkhir, KolomUrut)
                                    For Each dr As DataRow In baris

                                        GridMasuk.ActiveRow.Cells(2).Value = dr(0)
                                        ketemu = True
                                        Exit For
                                    Next
                                    ' No match falls back to the first row for both cells, the
                                    ' same as the blank case.
                                    If ketemu = False Then
                                        If dtbnamabrg.Rows.Count > 0 Then
                                            GridMasuk.ActiveRow.Cells(2).Value = dtbnamabrg.Rows.Item(0).Item("Produk")
                                            GridMasuk.ActiveRow.Cells(3).Value = dtbnamabrg.Rows.Item(0).Item("Kode")
                                        End If
                                    End If
                                End If

                            End If
                        Catch ex As Exception
                            Dim X As DialogResult = MessageBox.Show(ex.Message)
                            GridMasuk.ActiveRow.Cells(2).Value = ""
                            GridMasuk.ActiveRow.Cells(3).Value = ""
                            Exit Sub

                        End Try
                        ' Totals are recomputed for harga before the stock check runs, so PValStok
                        ' sees the refreshed row.
                        P_total("harga")
                        PValStok()
                    End If
                End If
        End Select
    End Sub
End Class
