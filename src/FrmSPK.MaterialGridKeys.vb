' Handles keyboard entry in the GrdBahan material grid, which is bound to DtBom. On an empty grid
' it adds a first row. Otherwise Enter, Right, Down and Up move the active cell, and a new DtBom
' row is added when the user moves past the last row. Values typed into I_Kode or I_Name are
' checked against the other rows for duplicates and then looked up through FTampilProduk. F3 on
' the pkt and lmb columns calls FBrw, copies its results into qty and satuan, and re-enables
' saving when the row has changed. Every move activates a cell and then sends Tab keystrokes, so
' where focus ends up depends on the grid's tab order.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs after each key release in GrdBahan. F2, F6 and a missing active cell all go to the
    ''' first branch. That branch only acts when the grid has no rows. Every other key, with a cell
    ''' active, goes to the navigation and lookup logic below.
    ''' </summary>
    Private Sub Grid_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GrdBahan.KeyUp
        ' The Else branch uses ActiveCell without checking it. That is possible because any call
        ' without an active cell is sent into this branch instead.
        If e.KeyData = Keys.F2 Or e.KeyData = Keys.F6 Or IsNothing(GrdBahan.ActiveCell) Then
            ' A first row is added only when the grid is empty. With rows present but no active
            ' cell, or with F2/F6 pressed on a cell, the handler does nothing.
            If IsNothing(GrdBahan.ActiveCell) And GrdBahan.Rows.Count = 0 Then
                Dim DRows As DataRow
                ' The first row gets No "None" and an empty Row value. Rows added later get a
                ' number and an FNoUrut() value instead.
                DRows = DtBom.NewRow
                DRows.Item("No") = "None"
                DRows.Item("I_Kode") = ""
                DRows.Item("I_Name") = ""
                DRows.Item("Row") = ""
                DtBom.Rows.Add(DRows)
                GrdBahan.Refresh()
                ' This assumes grid rows follow DtBom row order, so index DtBom.Rows.Count - 1 is
                ' the row just added.
                GrdBahan.Rows(DtBom.Rows.Count - 1).Activate()
                GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                ' The Tab keystroke moves focus on from I_Kode to the next cell in the grid's tab
                ' order.
                SendKeys.Send("{TAB}")
            End If
        Else
            ' Columns 0 and 1 show the F2/F6 hint in the second panel of the MDI parent's status
            ' bar, and any other column clears it. The cast requires the form to be a child of
            ' FrmMain.
            If GrdBahan.ActiveCell.Column.Index = 0 Or GrdBahan.ActiveCell.Column.Index = 1 Then
                CType(Me.MdiParent, FrmMain).StBar.Panels(1).Text = "[Tekan F2/F6 Data kolom]"
            Else
                CType(Me.MdiParent, FrmMain).StBar.Panels(1).Text = ""
            End If
            ' Only the keys listed below move or change cells; any other key just updates the
            ' status bar text.
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Right
                    ' Matching uses the column's ToString in lower case, so a column such as
                    ' I_Kode must render as "i_kode" to reach its branch.
                    Select Case GrdBahan.ActiveCell.Column.ToString.ToLower
                        Case "no"
                            GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                            SendKeys.Send("{TAB}")

                        ' A typed code is checked against the other rows first and then looked up
                        ' to get its name. A blank code clears the related cells and moves on.
                        Case "i_kode"
                            If GrdBahan.ActiveCell.Text.Trim <> "" Then
                                ' -- Cek data baris kiri jika sudah ada maka baris sekarang hapus
                                Dim sNo As String
                                Dim dProc As Boolean
                                Dim sIn As String
                                Dim i As Integer
                                ' sNo starts as the active row's own No text, so the row whose
                                ' 1-based position equals it is skipped along with the active row.
                                ' On a match, sNo is overwritten with the other row's position for
                                ' the message.
                                sNo = GrdBahan.ActiveRow.Cells("no").Text
                                dProc = 0
                                sIn = GrdBahan.ActiveRow.Cells("I_Kode").Text
                                For i = 0 To GrdBahan.Rows.Count - 1
                                    ' A match needs the entered code to equal another row's
                                    ' trimmed code. Rows are told apart by grid index and by
                                    ' comparing the 1-based position i+1 with the active row's
                                    ' "no" text. For example, if the active row has No
                                    ' "3" and row index 0 holds the same code, the message shows
                                    ' "Lanjutan baris :1".
                                    If i <> GrdBahan.ActiveRow.Index And CStr(i + 1) <> sNo And sIn = GrdBahan.Rows(i).Cells("I_Kode").Text.Trim And GrdBahan.ActiveRow.Cells("I_Kode").Text.Trim() = GrdBahan.Rows(i).Cells("I_Kode").Text.Trim() Then
                                        ' dProc is a Boolean assigned from the integer 1, and the
                                        ' If below reads it as True.
                                        dProc = 1
                                        sNo = CStr(i + 1)
                                        Exit For
                                    End If
                                Next
                                ' On a duplicate, the row's code, name, satuan and qty are cleared
                                ' and focus stays put, so the user has to enter another value.
                                If dProc Then
                                    GrdBahan.ActiveCell.Value = ""
                                    GrdBahan.ActiveRow.Cells("I_Name").Value = ""
                                    GrdBahan.ActiveRow.Cells("satuan").Value = "" ' -- 220307
                                    GrdBahan.ActiveRow.Cells("qty").Value = "" ' -- 220415
                                    MessageBox.Show("Lanjutan baris :" & sNo)
                                    Exit Sub
                                End If
                                Dim sProd As String
                                ' The item is looked up by code, and a blank result is treated as
                                ' not found.
                                sProd = FTampilProduk(GrdBahan.ActiveCell.Text, "i_kode") ' -- Ditambahkan type item khusus Barang -- 220307
                                If sProd.Trim = "" Then
                                    MessageBox.Show("Maaf Kode Item tersebut tidak ada")
                                    GrdBahan.ActiveCell.Value = ""
                                    GrdBahan.ActiveRow.Cells("I_Name").Value = ""
                                    GrdBahan.ActiveRow.Cells("satuan").Value = "" ' -- 220307
                                    GrdBahan.ActiveRow.Cells("qty").Value = "" ' -- 220415
                                    Exit Sub
                                Else
                                    GrdBahan.ActiveRow.Cells("I_Name").Value = sProd
                                    ' type comes from the shared sTypeItem value, not from the
                                    ' lookup's return value.
                                    GrdBahan.ActiveRow.Cells("type").Value = sTypeItem ' -- 220307 xbahan+xbahabjd+xbhnRoll
                                    ' I_Kode is activated again before the Tab so focus lands on
                                    ' the same next cell whether the entry was made in the code
                                    ' column or the name column.
                                    GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                                    SendKeys.Send("{TAB}")
                                End If
                            Else
                                ' Clearing the code also clears satuan and qty, so a row with no
                                ' item keeps no quantity.
                                GrdBahan.ActiveRow.Cells("I_Name").Value = ""
                                GrdBahan.ActiveRow.Cells("satuan").Value = "" ' -- 220307
                                GrdBahan.ActiveRow.Cells("qty").Value = "" ' -- 220415
                                GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                                SendKeys.Send("{TAB}")
                            End If

                        ' Works like the i_kode branch but matches on I_Name and looks the item up
                        ' by name. Here the active cell is I_Name itself, so clearing the active
                        ' cell and clearing I_Name affect the same cell.
                        Case "i_name"
                            If GrdBahan.ActiveCell.Text.Trim <> "" Then
                                ' -- Cek data baris kiri jika sudah ada maka baris sekarang hapus
                                Dim sNo As String
                                Dim dProc As Boolean
                                Dim sIn As String
                                Dim i As Integer
                                sNo = GrdBahan.ActiveRow.Cells("no").Text
                                dProc = 0
                                sIn = GrdBahan.ActiveRow.Cells("I_Name").Text
                                For i = 0 To GrdBahan.Rows.Count - 1
                                    ' A row counts as a duplicate only when the typed name exactly
                                    ' equals that row's trimmed name. Both the row index and the
                                    ' No text must differ from the active row's.
                                    If i <> GrdBahan.ActiveRow.Index And CStr(i + 1) <> sNo And sIn = GrdBahan.Rows(i).Cells("I_Name").Text.Trim And GrdBahan.ActiveRow.Cells("I_Name").Text.Trim() = GrdBahan.Rows(i).Cells("I_Name").Text.Trim() Then
                                        dProc = 1
                                        sNo = CStr(i + 1)
                                        Exit For
                                    End If
                                Next
                                ' On a duplicate name, the name, satuan and qty are cleared and
                                ' the other row's position is reported.
                                If dProc Then
                                    GrdBahan.ActiveCell.Value = ""
                                    GrdBahan.ActiveRow.Cells("I_Name").Value = ""
                                    GrdBahan.ActiveRow.Cells("satuan").Value = "" ' -- 220307
                                    GrdBahan.ActiveRow.Cells("qty").Value = "" ' -- 220415
                                    MessageBox.Show("Lanjutan baris :" & sNo)
                                    Exit Sub
                                End If
                                Dim sProd As String
                                ' The same FTampilProduk lookup runs with "i_name" as the field.
                                ' On success, its return value replaces the typed name in I_Name.
                                sProd = FTampilProduk(GrdBahan.ActiveCell.Text, "i_name") ' -- Ditambahkan type item khusus Barang -- 220307
                                If sProd.Trim = "" Then
                                    MessageBox.Show("Maaf Kode Item tersebut tidak ada")
                                    GrdBahan.ActiveCell.Value = ""
                                    GrdBahan.ActiveRow.Cells("I_Name").Value = ""
                                    GrdBahan.ActiveRow.Cells("satuan").Value = "" ' -- 220307
                                    GrdBahan.ActiveRow.Cells("qty").Value = "" ' -- 220415
                                    Exit Sub
                                Else
                                    GrdBahan.ActiveRow.Cells("I_Name").Value = sProd
                                    GrdBahan.ActiveRow.Cells("type").Value = sTypeItem ' -- 220307 xbahan+xbahabjd+xbhnRoll
                                    GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                                    SendKeys.Send("{TAB}")
                                End If
                            Else
                                GrdBahan.ActiveRow.Cells("I_Name").Value = ""
                                GrdBahan.ActiveRow.Cells("satuan").Value = "" ' -- 220307
                                GrdBahan.ActiveRow.Cells("qty").Value = "" ' -- 220415
                                GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                                SendKeys.Send("{TAB}")
                            End If

                        ' Leaving the last column moves to the next row, or adds a row when the
                        ' active row is the last one. Both paths activate I_Kode and then send
                        ' three Tabs.
                        Case "row"
                            Dim iKl As Integer = GrdBahan.ActiveCell.Column.Index
                            ' The next row always starts from I_Kode, whatever column was just
                            ' left.
                            If GrdBahan.ActiveRow.Index < GrdBahan.Rows.Count - 1 Then
                                GrdBahan.Rows(GrdBahan.ActiveRow.Index + 1).Activate()
                                GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                                ' \ Pindah ke kolom yg cuman bisa dirubah
                                SendKeys.Send("{TAB}")
                                SendKeys.Send("{TAB}")
                                SendKeys.Send("{TAB}")
                                Exit Sub
                            End If

                            ' Only the last row gets here, because the block above exits on every
                            ' other row.
                            If GrdBahan.ActiveRow.Index = GrdBahan.Rows.Count - 1 Then
                                ' \\ Copy Baris habis Update
                                Dim DRows As DataRow
                                DRows = DtBom.NewRow
                                ' No continues the active row's numbering: No 4 gives 5. A
                                ' non-numeric No, such as "None" on index 0, falls back to index +
                                ' 2, which gives 2.
                                DRows.Item("No") = If(IsNumeric(GrdBahan.ActiveRow.Cells("No").Value), GrdBahan.ActiveRow.Cells("No").Value + 1, GrdBahan.ActiveRow.Index + 2)
                                DRows.Item("I_Kode") = ""
                                DRows.Item("I_Name") = ""
                                ' Added rows take their Row value from FNoUrut(), while the first
                                ' row on an empty grid keeps an empty string.
                                DRows.Item("Row") = FNoUrut()
                                DtBom.Rows.Add(DRows)
                                GrdBahan.Refresh()
                                GrdBahan.Rows(DtBom.Rows.Count - 1).Activate()
                                GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                                SendKeys.Send("{TAB}")
                                SendKeys.Send("{TAB}")
                                SendKeys.Send("{TAB}")
                                Exit Sub
                            End If
                    End Select

                ' Down on the last row adds a row the same way as the Enter path, but sends one
                ' Tab instead of three and starts from I_Kode.
                Case Keys.Down
                    ' The column index is read before the active row changes, so the same column
                    ' can be activated on the next row.
                    Dim iKl As Integer = GrdBahan.ActiveCell.Column.Index
                    If GrdBahan.ActiveRow.Index = GrdBahan.Rows.Count - 1 Then
                        ' \\ Copy Baris habis Update
                        Dim DRows As DataRow
                        DRows = DtBom.NewRow
                        DRows.Item("No") = If(IsNumeric(GrdBahan.ActiveRow.Cells("No").Value), GrdBahan.ActiveRow.Cells("No").Value + 1, GrdBahan.ActiveRow.Index + 2)
                        DRows.Item("I_Kode") = ""
                        DRows.Item("I_Name") = ""
                        DRows.Item("Row") = FNoUrut()
                        DtBom.Rows.Add(DRows)
                        GrdBahan.Refresh()
                        GrdBahan.Rows(DtBom.Rows.Count - 1).Activate()
                        GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                        SendKeys.Send("{TAB}")
                        Exit Sub
                    End If
                    ' On earlier rows, Down keeps the column. For example, from row index 1 at
                    ' column 5, row index 2 at column 5 is activated and the Tab then moves focus
                    ' on from it.
                    If GrdBahan.ActiveRow.Index < GrdBahan.Rows.Count - 1 Then
                        GrdBahan.Rows(GrdBahan.ActiveRow.Index + 1).Activate()
                        GrdBahan.ActiveRow.Cells(iKl).Activate()
                        SendKeys.Send("{TAB}")
                        Exit Sub
                    End If

                Case Keys.Up
                    Dim iKl As Integer = GrdBahan.ActiveCell.Column.Index
                    ' Up on the first row does nothing. Otherwise it activates the same column one
                    ' row higher and sends Tab, as Down does.
                    If Not GrdBahan.ActiveRow.Index <= 0 Then
                        GrdBahan.Rows(GrdBahan.ActiveRow.Index - 1).Activate()
                        GrdBahan.ActiveRow.Cells(iKl).Activate()
                        SendKeys.Send("{TAB}")
                    End If

                ' F3 calls FBrw only on the pkt and lmb columns, but the changed-row check
                ' afterwards runs whatever column is active.
                Case Keys.F3
                    ' --- Tambahan 250113
                    Select Case GrdBahan.ActiveCell.Column.ToString.ToLower
                        Case "pkt"
                            ' FBrw's return value replaces the cell, and its other results come
                            ' back through the shared q_cancel, q_val and q_str values.
                            GrdBahan.ActiveCell.Value = FBrw("qput", GrdBahan.ActiveCell.Text)
                            ' The cell is overwritten even on a cancel, but qty and satuan are
                            ' only updated when q_cancel is False.
                            If Not q_cancel Then
                                GrdBahan.ActiveRow.Cells("qty").Value = q_val
                                GrdBahan.ActiveRow.Cells("satuan").Value = q_str
                            End If
                        Case "lmb"
                            ' lmb follows the same steps, passing "qget" where pkt passes "qput".
                            GrdBahan.ActiveCell.Value = FBrw("qget", GrdBahan.ActiveCell.Text)
                            If Not q_cancel Then
                                GrdBahan.ActiveRow.Cells("qty").Value = q_val
                                GrdBahan.ActiveRow.Cells("satuan").Value = q_str
                            End If
                    End Select
                    ' --- Tambahan 220307 pengecekan type ubah
                    If GrdBahan.ActiveRow.DataChanged() = True Then
                        ' With an empty Row value, Tsave is enabled only when evuser is 1. With a
                        ' non-empty Row value, evinput must be 1, and Row is cleared before Tsave
                        ' is enabled. Neither path runs while sStatus is "Edit".
                        If GrdBahan.ActiveRow.Cells("Row").Value = "" Then
                            If evuser = 1 And sStatus <> "Edit" Then
                                TBarMgr.Tools.Item("Tsave").SharedProps.Enabled = True
                            End If
                        Else
                            If evinput = 1 And sStatus <> "Edit" Then
                                ' Once Row is cleared, a later F3 on this row takes the evuser
                                ' path above.
                                GrdBahan.ActiveRow.Cells("Row").Value = ""
                                TBarMgr.Tools.Item("Tsave").SharedProps.Enabled = True
                            End If
                        End If
                    End If
            End Select
        End If


    End Sub
End Class
