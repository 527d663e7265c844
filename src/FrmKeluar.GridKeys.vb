' Handles key releases in the item-line grid: it adds rows, moves focus between cells in a fixed
' order, checks typed item names against other rows for duplicates, looks them up, and opens
' lookups whose results fill the active row. Rows are added to DTKeluar first and then reached
' through the grid, so grid row order must follow the table's row order. Enter and F5 step through
' the columns, and Enter on fvchket saves the row before moving on. An F9 lookup is followed by
' reads of the shared CSRF fields and, for item columns, of DTuSipp, and then totals and stock are
' recalculated. Every focus move ends with a queued Right-arrow keystroke.
Imports System.Data.OleDb
Imports System.Data
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' KdTrm is copied into cell 39 whenever a name lookup succeeds. CrStTrans is compared with "0"
    ''' to decide whether F9 may enable the save tool. DTuSipp starts as an empty table, so its
    ''' row-count checks fail and leave the row unchanged until it holds rows.
    ''' </summary>
    Dim KdTrm As String = "", CrStTrans As String = "", DTuSipp As New DataTable
    ''' <summary>
    ''' Shared fields read right after each F9 lookup. Because they are Shared, one set of values
    ''' serves every open instance of the form.
    ''' </summary>
    Private Class CSRF
        Public Shared S_Kat, K_Kat, S_Stok, S_Jumlah As String, B_Stok As Boolean, I_Kat, I_Stok As Integer
    End Class

    ''' <summary>
    ''' Runs on key release, after the grid has already handled the key. Routing compares KeyData,
    ''' which includes modifier keys, so plain F4 and Ctrl+F4 take different branches.
    ''' </summary>
    Private Sub GridKeluar_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridKeluar.KeyUp
    ' This branch is also taken whenever no cell is active, whatever the key. In that case the
    ' Else part, which dereferences ActiveCell, is never reached.
    If e.KeyData = Keys.F4 Or e.KeyData = Keys.Insert Or IsNothing(GridKeluar.ActiveCell) Then
      ' A row is added here only when nothing is active and the grid is empty. Pressing F4 or
      ' Insert on a grid that already has rows does nothing in this handler.
      If IsNothing(GridKeluar.ActiveCell) And GridKeluar.Rows.Count = 0 Then
        ' The return types get no automatic first row.
        Select Case CBoJenis.Text.ToLower
          Case "return", "retur pembelian"
          Case Else
            ' A new row starts unpaid, with stock and quantity set to zero, so later arithmetic on
            ' those cells does not meet nulls.
            Dim baris As DataRow = DTKeluar.NewRow
            baris("fistatus") = "BELUMLUNAS"
            baris("fistok") = 0
            baris("fijumlah") = 0
            DTKeluar.Rows.Add(baris)
            GridKeluar.Refresh()
            ' The grid is indexed by the table's row count, which reaches the newly added row only
            ' if the grid mirrors DTKeluar in the same order.
            GridKeluar.Rows(DTKeluar.Rows.Count - 1).Activate()
            GridKeluar.ActiveRow.Cells("fvchnama").Activate()
            ' Queues a Right-arrow keystroke to the focused window, so the cursor moves on from
            ' the cell just activated.
            SendKeys.Send("{right}")
        End Select
      End If
    Else
      ' Columns 1 and 30 show the add-row hint in the main window's status bar. Every other column
      ' clears the hint.
      If GridKeluar.ActiveCell.Column.Index = 1 Or GridKeluar.ActiveCell.Column.Index = 30 Then
        CType(Me.MdiParent, FrmMain).StBar.Panels(0).Text = "[F4] atau [INS] Untuk menambah baris"
      Else
        CType(Me.MdiParent, FrmMain).StBar.Panels(0).Text = ""
      End If

      Select Case e.KeyCode
        ' Enter and F5 both confirm the current cell.
        Case Keys.Enter, Keys.F5
          ' The active column is matched in lower case against field names, so the behaviour
          ' depends on the column's text form, not its position.
          Select Case GridKeluar.ActiveCell.Column.ToString.ToLower
            Case "fvchnama"
              Dim NilSave As String
              ' Duplicate check. Other rows are compared on cells 1, 2 and 3, and row numbers are
              ' 1-based. For example, if the active row has index 2, NilSave starts as "3". If the
              ' row at index 0 matches, NilSave becomes 1, and the message reports row 1.
              If GridKeluar.ActiveCell.Text.Trim <> "" Then
                NilSave = CStr(GridKeluar.ActiveRow.Index + 1)
                Dim BolSave As Boolean = 0
                Dim klsBro As String = GridKeluar.ActiveRow.Cells(1).Text
                Dim nTmp As String = GridKeluar.ActiveRow.Cells(3).Text
                For i As Integer = 0 To GridKeluar.Rows.Count - 1
                  ' Cell 1 is trimmed only on the compared row, not on the active row, so trailing
                  ' spaces in the active row's cell 1 prevent a match.
                  If CStr(i + 1) <> NilSave And klsBro = GridKeluar.Rows(i).Cells(1).Text.Trim And GridKeluar.ActiveRow.Cells(2).Text.Trim = GridKeluar.Rows(i).Cells(2).Text.Trim And nTmp = GridKeluar.Rows(i).Cells(3).Text Then
                    BolSave = True
                    NilSave = i + 1
                    Exit For
                  End If
                Next
                ' On a duplicate, the typed name and the dependent cells 4, 10, 27 and 29 are
                ' cleared. Cell 30 is reset to BELUMLUNAS, and focus stays on this cell.
                If BolSave Then
                  GridKeluar.ActiveCell.Value = ""
                  GridKeluar.ActiveRow.Cells(4).Value = ""
                  GridKeluar.ActiveRow.Cells(10).Value = ""
                  GridKeluar.ActiveRow.Cells(27).Value = ""
                  GridKeluar.ActiveRow.Cells(29).Value = ""
                  GridKeluar.ActiveRow.Cells(30).Value = "BELUMLUNAS"
                  MessageBox.Show("Item sudah ada pada baris ke : " & NilSave)
                Else
                  ' An empty result from FTampilProduk means not found. The dialog only informs
                  ' the user; whatever is clicked, the row is cleared the same way as for a
                  ' duplicate.
                  Dim S$ = FTampilProduk(GridKeluar.ActiveCell.Text, "Nama")
                  If S.Trim = "" Then
                    Dim a As DialogResult = MessageBox.Show("Data Tidak Ditemukan, Input Barang Baru ?")

                    GridKeluar.ActiveCell.Value = ""
                    GridKeluar.ActiveRow.Cells(4).Value = ""
                    GridKeluar.ActiveRow.Cells(10).Value = ""
                    GridKeluar.ActiveRow.Cells(27).Value = ""
                    GridKeluar.ActiveRow.Cells(29).Value = ""
                    GridKeluar.ActiveRow.Cells(30).Value = "BELUMLUNAS"
                  Else
                    ' On a match, the returned value goes into cell 2, KdTrm is stamped into cell
                    ' 39, and focus jumps to cell 33.
                    GridKeluar.ActiveRow.Cells(2).Value = S
                    GridKeluar.ActiveRow.Cells(39).Value = KdTrm
                    GridKeluar.ActiveRow.Cells(10).Value = ""
                    GridKeluar.ActiveRow.Cells(30).Value = "BELUMLUNAS"
                    GridKeluar.ActiveRow.Cells(33).Activate()
                    SendKeys.Send("{right}")
                  End If
                End If
              Else
                ' A blank name still clears the dependent cells and moves on to cell 33, so an
                ' empty entry never blocks navigation.
                GridKeluar.ActiveRow.Cells(4).Value = ""
                GridKeluar.ActiveRow.Cells(10).Value = ""
                GridKeluar.ActiveRow.Cells(27).Value = ""
                GridKeluar.ActiveRow.Cells(29).Value = ""
                GridKeluar.ActiveRow.Cells(30).Value = "BELUMLUNAS"
                GridKeluar.ActiveRow.Cells(33).Activate()
                SendKeys.Send("{right}")
              End If
            ' Same steps as fvchnama, using the same cells 1 to 3 for the duplicate test. It
            ' writes to a different set of cells (7, 8 and 32 to 34) and moves on to cell 36.
            Case "nama"
              Dim NilSave As String
              If GridKeluar.ActiveCell.Text.Trim <> "" Then
                NilSave = CStr(GridKeluar.ActiveRow.Index + 1)
                Dim BolSave As Boolean = 0
                Dim klsBro As String = GridKeluar.ActiveRow.Cells(1).Text
                Dim nTmp As String = GridKeluar.ActiveRow.Cells(3).Text
                For i As Integer = 0 To GridKeluar.Rows.Count - 1
                  If CStr(i + 1) <> NilSave And klsBro = GridKeluar.Rows(i).Cells(1).Text.Trim And GridKeluar.ActiveRow.Cells(2).Text.Trim = GridKeluar.Rows(i).Cells(2).Text.Trim And nTmp = GridKeluar.Rows(i).Cells(3).Text Then
                    BolSave = True
                    NilSave = i + 1
                    Exit For
                  End If
                Next
                If BolSave Then
                  GridKeluar.ActiveCell.Value = ""
                  GridKeluar.ActiveRow.Cells(7).Value = ""
                  GridKeluar.ActiveRow.Cells(8).Value = ""
                  GridKeluar.ActiveRow.Cells(32).Value = ""
                  GridKeluar.ActiveRow.Cells(33).Value = ""
                  GridKeluar.ActiveRow.Cells(34).Value = "BELUMLUNAS"
                  Dim b As DialogResult = MessageBox.Show("Item sudah ada pada baris ke : " & NilSave)
                Else
                  ' The lookup here uses the "fvchnama" mode, and the result goes into cell 7
                  ' rather than cell 2.
                  Dim S$ = FTampilProduk(GridKeluar.ActiveCell.Text, "fvchnama")
                  If S.Trim = "" Then
                    Dim a As DialogResult = MessageBox.Show("Data Tidak Ditemukan, Input Barang Baru ?")

                    GridKeluar.ActiveCell.Value = ""
                    GridKeluar.ActiveRow.Cells(7).Value = ""
                    GridKeluar.ActiveRow.Cells(8).Value = ""
                    GridKeluar.ActiveRow.Cells(32).Value = ""
                    GridKeluar.ActiveRow.Cells(33).Value = ""
                    GridKeluar.ActiveRow.Cells(34).Value = "BELUMLUNAS"
                  Else
                    GridKeluar.ActiveRow.Cells(7).Value = S
                    GridKeluar.ActiveRow.Cells(39).Value = KdTrm
                    GridKeluar.ActiveRow.Cells(32).Value = ""
                    GridKeluar.ActiveRow.Cells(34).Value = "BELUMLUNAS"
                    GridKeluar.ActiveRow.Cells(36).Activate()
                    SendKeys.Send("{right}")
                  End If
                End If
              Else
                GridKeluar.ActiveRow.Cells(7).Value = ""
                GridKeluar.ActiveRow.Cells(8).Value = ""
                GridKeluar.ActiveRow.Cells(32).Value = ""
                GridKeluar.ActiveRow.Cells(33).Value = ""
                GridKeluar.ActiveRow.Cells(34).Value = "BELUMLUNAS"
                GridKeluar.ActiveRow.Cells(36).Activate()
                SendKeys.Send("{right}")
              End If
            ' When filled, focus moves to cell 30. When blank, cells 1, 2 and 39 are cleared
            ' before the same move.
            Case "fnomor"
              Dim NilSave As String
              Dim nTmp2 As String
              Dim nTmp As String
              If GridKeluar.ActiveCell.Text.Trim <> "" Then
                NilSave = GridKeluar.ActiveRow.Cells(1).Text
                nTmp2 = GridKeluar.ActiveRow.Cells(2).Value
                nTmp = GridKeluar.ActiveRow.Cells(3).Text

                For i As Integer = 1 To GridKeluar.Rows.Count - 1
                  If CStr(i + 1) <> NilSave And nTmp2 = GridKeluar.Rows(i).Cells(2).Value And GridKeluar.ActiveRow.Cells(1).Text.Trim = GridKeluar.Rows(i).Cells(1).Text.Trim And nTmp = GridKeluar.Rows(i).Cells(3).Text Then
                    NilSave = i + 1
                    Exit For
                  End If
                Next
                GridKeluar.ActiveRow.Cells(30).Activate()
                SendKeys.Send("{right}")
              Else
                GridKeluar.ActiveRow.Cells(1).Value = ""
                GridKeluar.ActiveRow.Cells(2).Value = ""
                GridKeluar.ActiveRow.Cells(39).Value = ""
                GridKeluar.ActiveRow.Cells(30).Activate()
                SendKeys.Send("{right}")
              End If
            ' Fixed navigation order for Enter and F5: fijumlah goes to 30, fintkunci to 33,
            ' fvchsatuan to 6.
            Case "fijumlah"
              GridKeluar.ActiveRow.Cells(30).Activate()
              SendKeys.Send("{right}")
            Case "fintkunci"
              GridKeluar.ActiveRow.Cells(33).Activate()
              SendKeys.Send("{right}")
            Case "fvchsatuan"
              GridKeluar.ActiveRow.Cells(6).Activate()
              SendKeys.Send("{right}")
            Case "fvchket"
              ' The row is saved before focus moves, so it is saved while it is still the active
              ' row.
              PSavedBaris(GridKeluar.ActiveRow.Index)
              Dim col = GridKeluar.ActiveCell.Column.Index
              ' On a row that is not the last, focus moves to cell 2 of the next row, and three
              ' Right-arrow keystrokes move the cursor further along that row.
              If GridKeluar.ActiveRow.Index < GridKeluar.Rows.Count - 1 Then
                GridKeluar.Rows(GridKeluar.ActiveRow.Index + 1).Activate()
                GridKeluar.ActiveRow.Cells(2).Activate()
                SendKeys.Send("{right}")
                SendKeys.Send("{right}")
                SendKeys.Send("{right}")
              Else
                ' Reached only when the active row is the last one. A new row is appended unless
                ' the type is a return; its fvchnama comes from FNoUrut and its fistok is 0. Focus
                ' then goes to cell 4 plus three Right-arrow moves.
                If GridKeluar.ActiveRow.Index = GridKeluar.Rows.Count - 1 Then
                  If CBoJenis.Text.ToLower <> "retur pembelian" And CBoJenis.Text.ToLower <> "return" Then
                    Dim baris As DataRow = DTKeluar.NewRow
                    baris("fistatus") = "BELUMLUNAS"
                    baris("fvchnama") = FNoUrut()
                    baris("fistok") = 0
                    DTKeluar.Rows.Add(baris)
                    GridKeluar.Refresh()
                    GridKeluar.Rows(DTKeluar.Rows.Count - 1).Activate()
                    GridKeluar.ActiveRow.Cells(4).Activate()
                    SendKeys.Send("{right}")
                    SendKeys.Send("{right}")
                    SendKeys.Send("{right}")
                  End If
                End If
              End If
          End Select

        ' F6: move down one row in the same column, appending a row at the end (not for
        ' return types).
        Case Keys.F6
          '=============| BARIS BARU |=================
          Dim col = GridKeluar.ActiveCell.Column.Index
          ' F6 keeps the current column index. On the last row it appends a row with the same
          ' defaults as Enter does (skipped for return types) and lands in that column. Otherwise
          ' it moves down one row.
          If GridKeluar.ActiveRow.Index = GridKeluar.Rows.Count - 1 Then
            If CBoJenis.Text.ToLower <> "retur pembelian" And CBoJenis.Text.ToLower <> "return" Then
              Dim baris As DataRow = DTKeluar.NewRow()
              baris("fistatus") = "BELUMLUNAS"
              baris("fvchnama") = FNoUrut()
              baris("fistok") = 0
              DTKeluar.Rows.Add(baris)
              GridKeluar.Refresh()
              GridKeluar.Rows(DTKeluar.Rows.Count - 1).Activate()
              GridKeluar.ActiveRow.Cells(col).Activate()
              SendKeys.Send("{right}")
            End If
          ElseIf GridKeluar.ActiveRow.Index < GridKeluar.Rows.Count - 1 Then
            GridKeluar.Rows(GridKeluar.ActiveRow.Index + 1).Activate()
            GridKeluar.ActiveRow.Cells(col).Activate()
            SendKeys.Send("{right}")
          End If

        ' Plain F4 is handled at the top, so this runs only when F4 is pressed with a
        ' modifier key.
        Case Keys.F4
          Dim col = GridKeluar.ActiveCell.Column.Index
          ' Moves up one row in the same column. On the first row nothing happens.
          If GridKeluar.ActiveRow.Index > 0 Then
            GridKeluar.Rows(GridKeluar.ActiveRow.Index - 1).Activate()
            GridKeluar.ActiveRow.Cells(col).Activate()
            SendKeys.Send("{right}")
          End If

        ' F9: open a lookup for the active column. The query depends on whether the type is
        ' a return.
        Case Keys.F9 '=============| BARIS Baru |=================
          Dim col = GridKeluar.ActiveCell.Column.Index
          ' Item lookups for columns 2 and 7 are identical. The return types use a filtered and
          ' sorted code/name list; other types list every item with its details. In both cases the
          ' lookup's result replaces the active cell.
          Select Case col
            Case 2
              If CBoJenis.Text.ToLower = ("return") Or CBoJenis.Text.ToLower = ("retur pembelian") Then
                GridKeluar.ActiveCell.Value = FBrw("SELECT	 FvcKode AS 'Kode'  ,FvcNama AS 'Nama Barang'   FROM	 `data_barang`  WHERE	Flart = '0'  AND	 Fvctipe = '0'  ORDER BY	 Fvcnamasort", GridKeluar.ActiveCell.Text)
              Else
                GridKeluar.ActiveCell.Value = FBrw("SELECT  BA.fnomor AS 'Nomor',  BA.fvchnama AS 'Nama',  BA.fvchtipe AS 'Tipe',  BA.fintkunci AS 'Umur',  BA.fintukuran AS 'Ukuran',  BA.fintkubik AS 'Ukuran Kubikasi',  BA.fvchsatuan AS 'Satuan',  BA.fvchket AS 'Keterangan',  BA.fistok AS 'Stok',  BA.KdBara,  BA.fvchnama AS 'NmBara'  FROM       data_barang BA", GridKeluar.ActiveCell.Text)
              End If

              ' Columns 2 and 7 copy K_Kat and S_Stok into cells 36 and 37 only when S_Kat is
              ' non-empty and B_Stok is True.
              If CSRF.S_Kat <> "" And CSRF.B_Stok = True Then
                GridKeluar.ActiveRow.Cells(36).Value = CSRF.K_Kat
                GridKeluar.ActiveRow.Cells(37).Value = CSRF.S_Stok
              End If

            Case 7
              If CBoJenis.Text.ToLower = ("return") Or CBoJenis.Text.ToLower = ("retur pembelian") Then
                GridKeluar.ActiveCell.Value = FBrw("SELECT	 FvcKode AS 'Kode'  ,FvcNama AS 'Nama Barang'   FROM	 `data_barang`  WHERE	Flart = '0'  AND	 Fvctipe = '0'  ORDER BY	 Fvcnamasort", GridKeluar.ActiveCell.Text)
              Else
                GridKeluar.ActiveCell.Value = FBrw("SELECT  BA.fnomor AS 'Nomor',  BA.fvchnama AS 'Nama',  BA.fvchtipe AS 'Tipe',  BA.fintkunci AS 'Umur',  BA.fintukuran AS 'Ukuran',  BA.fintkubik AS 'Ukuran Kubikasi',  BA.fvchsatuan AS 'Satuan',  BA.fvchket AS 'Keterangan',  BA.fistok AS 'Stok',   BA.KdBara,  BA.fvchnama AS 'NmBara'   FROM       data_barang BA", GridKeluar.ActiveCell.Text)
              End If

              If CSRF.S_Kat <> "" And CSRF.B_Stok = True Then
                GridKeluar.ActiveRow.Cells(36).Value = CSRF.K_Kat
                GridKeluar.ActiveRow.Cells(37).Value = CSRF.S_Stok
              End If

            Case 1
              GridKeluar.ActiveCell.Value = FBrw("SELECT  BA.fvchnama AS 'Kode',  BA.fistok AS 'Stok'  FROM       data_barang BA  ", GridKeluar.ActiveCell.Text)
              ' Column 1 copies the values when B_Stok is False, the opposite test from columns 2
              ' and 7. It also fills cell 38 from S_Jumlah, but only if that text is numeric.
              If Not CSRF.B_Stok Then
                GridKeluar.ActiveRow.Cells(36).Value = CSRF.K_Kat
                GridKeluar.ActiveRow.Cells(37).Value = CSRF.S_Stok
                If IsNumeric(CSRF.S_Jumlah) Then
                  GridKeluar.ActiveRow.Cells(38).Value = CSRF.S_Jumlah
                End If
              End If
          End Select
          ' Post-lookup work runs only if the row was edited. When cell 36 is 0, save is enabled
          ' if I_Kat is 0. Otherwise, save is enabled if I_Stok is 0, and in that case stock cell
          ' 37 is first zeroed. Both paths also require CrStTrans to differ from "0".
          If GridKeluar.ActiveRow.DataChanged Then
            If GridKeluar.ActiveRow.Cells(36).Value = 0 Then
              If CSRF.I_Kat = 0 And CrStTrans <> "0" Then TBarMgr.Tools("save").SharedProps.Enabled = True
            Else
              If CSRF.I_Stok = 0 And CrStTrans <> "0" Then
                GridKeluar.ActiveRow.Cells(37).Value = 0
                TBarMgr.Tools("save").SharedProps.Enabled = True
              End If
            End If

            If GridKeluar.ActiveCell.Column.Index = 2 Or GridKeluar.ActiveCell.Column.Index = 7 Then
              ' DTuSipp is read right after PUnit is called with cell 25's text.
              PUnit(GridKeluar.ActiveRow.Cells(25).Text)
              Try
                ' An empty name takes the first DTuSipp row's fvchnama and KdBara.
                If GridKeluar.ActiveRow.Cells(2).Text.Trim = "" Then
                  If DTuSipp.Rows.Count > 0 Then
                    GridKeluar.ActiveRow.Cells(2).Value = DTuSipp.Rows(0)("fvchnama")
                    GridKeluar.ActiveRow.Cells(39).Value = DTuSipp.Rows(0)("KdBara")
                  End If
                Else
                  If DTuSipp.Rows.Count > 0 Then
                    Dim johan As Boolean = 0
                    ' A typed name is matched with a LIKE filter sorted by fintkunci, and only the
                    ' first hit is used. Single quotes are doubled for the filter syntax; for
                    ' example, kayu 'A' becomes fvchnama like '%kayu ''A''%'. A hit updates only
                    ' the name, not cell 39.
                    For Each baris In DTuSipp.Select("fvchnama like '%" & GridKeluar.ActiveRow.Cells(2).Text.Trim.Replace("'", "''") & "%'", "fintkunci")
                      GridKeluar.ActiveRow.Cells(2).Value = baris("fvchnama")
                      johan = True
                      Exit For
                    Next
                    ' If the filter finds nothing, the code falls back to the first DTuSipp row,
                    ' setting both the name and KdBara.
                    If johan = 0 Then
                      If DTuSipp.Rows.Count > 0 Then
                        GridKeluar.ActiveRow.Cells(2).Value = DTuSipp.Rows(0)("fvchnama")
                        GridKeluar.ActiveRow.Cells(39).Value = DTuSipp.Rows(0)("KdBara")
                      End If
                    End If
                  End If
                End If
              Catch ex As Exception
              End Try
              ' Totals for fijumlah and the stock check run after the name is settled, so both see
              ' the final item.
              P_total("fijumlah")
              PValStok()
            End If
          End If

        ' F8: stock information for the product in column 4, taken from either column 4 or
        ' column 6.
        Case Keys.F8 '=============| Menampilkan BANTUAN RINCIAN FORM PENJUALAN |=================
          Dim col = GridKeluar.ActiveCell.Column.Index
          Select Case col
            ' Both columns query stock information for the item in column 4. Column 4 passes its
            ' own text, and column 6 passes column 4's text from the same row.
            Case 4
              Dim s$ = FBrw("qry_infoStok", GridKeluar.ActiveCell.Text)
            Case 6
              FBrw("qry_infoStok", GridKeluar.ActiveRow.Cells(4).Text)
          End Select
      End Select
    End If

    End Sub
End Class
