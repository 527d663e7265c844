' Drives keyboard entry in the GrdPO purchase grid. On each key release it moves the active cell
' along a fixed column order and opens the new cell's editor with a simulated F4. Grid rows come
' from the DTPO table, so new lines are added to DTPO and the grid is refreshed before a row is
' activated. Tab or Right on KodeItem rejects a code already used on another row or one that
' FTampilProduk returns blank for. Leaving Total or Keterangan passes the row to PSavedBaris, and
' F2 fills columns 11, 12 or 14 through FBrw, Ps_ID and PUnit.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used alongside "0" in the checks below that decide whether a Unit, Harga or Total cell still
    ''' needs phitung1.
    ''' </summary>
    Const vbBlank As String = ""

    Private Sub GrdPO_KeyUp(sender As Object, e As KeyEventArgs) Handles GrdPO.KeyUp
        ' KeyData includes modifier keys, so only an unmodified Right or Enter is caught here.
        ' Either of them, or having no active cell, skips all column navigation below.
        If e.KeyData = Keys.Right Or e.KeyData = Keys.Enter Or IsNothing(GrdPO.ActiveCell) = True Then
            ' This only acts when the grid has no rows. It seeds one row with NamaItem "" and
            ' Jumlah 0, then opens KodeItem so entry can start.
            If IsNothing(GrdPO.ActiveCell) And GrdPO.Rows.Count = 0 Then
                Dim myRow As DataRow
                myRow = DTPO.NewRow
                myRow("NamaItem") = ""
                myRow("Jumlah") = 0
                DTPO.Rows.Add(myRow)
                GrdPO.Refresh()
                ' The index DTPO.Rows.Count - 1 relies on the refreshed grid listing DTPO's rows
                ' one-to-one in the same order.
                GrdPO.Rows(DTPO.Rows.Count - 1).Activate()
                GrdPO.ActiveRow.Cells("KodeItem").Activate()
                SendKeys.Send("{F4}")
            End If
        Else
            ' Columns 13 and 14 are the ones the F2 case below fills. The hint appears only there.
            ' MdiParent must be a FrmMain or CType throws.
            If GrdPO.ActiveCell.Column.Index = 13 Or GrdPO.ActiveCell.Column.Index = 14 Then
                CType(MdiParent, FrmMain).StBar.Panels(1).Text = "F2 -- Tampilkan Barang"
            Else
                CType(MdiParent, FrmMain).StBar.Panels(1).Text = ""
            End If
            Select Case e.KeyCode
                Case Keys.Tab, Keys.Right
                    ' The lowercased column text is matched against the names below. A column not
                    ' listed does nothing on Tab or Right.
                    Select Case GrdPO.ActiveCell.Column.ToString.ToLower
                        Case "namaitem"
                            GrdPO.ActiveRow.Cells("Jumlah").Activate()
                            SendKeys.Send("{F4}")
                        Case "kodeitem"
                            Dim xx As Boolean
                            Dim xxx As Integer
                            Dim ffh As String
                            Dim fffh As String
                            Dim cariOrilo As String
                            If GrdPO.ActiveCell.Text.Trim <> "" Then
                                ' ffh holds this row's 1-based number so the loop skips the row
                                ' itself. Example: the active row has index 2, so ffh is "3". If
                                ' the row at index 0 has the same KodeItem, ffh becomes "1" and
                                ' the message reads "nomor 1".
                                ffh = CStr(GrdPO.ActiveRow.Index + 1)
                                xx = False
                                fffh = GrdPO.ActiveRow.Cells("KodeItem").Text

                                ' Takes the first row whose 1-based number differs from ffh and
                                ' whose KodeItem equals this row's. ffh is then reused to hold
                                ' that row number for the message.
                                For xxx = 0 To GrdPO.Rows.Count - 1
                                    If CStr(xxx + 1) <> ffh And fffh = GrdPO.Rows(xxx).Cells("KodeItem").Text Then
                                        xx = True
                                        ffh = CStr(xxx + 1)
                                        Exit For
                                    End If
                                Next
                                If xx = True Then
                                    ' On a duplicate, KodeItem and NamaItem are cleared and focus
                                    ' stays on KodeItem, so the code must be re-entered.
                                    GrdPO.ActiveCell.Value = ""
                                    GrdPO.ActiveRow.Cells("NamaItem").Value = ""

                                    Dim kek As DialogResult = MessageBox.Show("Barang sudah ada pada nomor " & ffh)

                                    Exit Select

                                End If

                                ' An empty or whitespace-only result counts as an unknown product.
                                ' Otherwise the line goes on to NamaItem.
                                cariOrilo = FTampilProduk(GrdPO.ActiveCell.Text, "Satuan1")
                                If cariOrilo.Trim = "" Then
                                    Dim kek As DialogResult = MessageBox.Show("Barang tidak ada")
                                    GrdPO.ActiveCell.Value = ""
                                    GrdPO.ActiveRow.Cells("NamaItem").Value = ""
                                    Exit Select
                                End If
                                GrdPO.ActiveRow.Cells("NamaItem").Activate()
                                SendKeys.Send("{F4}")
                            Else
                                ' An empty code still moves on to NamaItem, which is cleared
                                ' first.
                                GrdPO.ActiveRow.Cells("NamaItem").Value = ""
                                GrdPO.ActiveRow.Cells("NamaItem").Activate()
                                SendKeys.Send("{F4}")
                            End If
                        Case "jumlah"
                            ' Jumlah leads to Unit. phitung1("Unit1_AW") runs only while Unit
                            ' reads "0" or blank.
                            Dim he As Boolean = GrdPO.ActiveRow.Cells("Unit").Activate
                            SendKeys.Send("{F4}")
                            If GrdPO.ActiveRow.Cells("Unit").Text = "0" Or GrdPO.ActiveRow.Cells("Unit").Text = vbBlank Then
                                phitung1("Unit1_AW")
                            End If
                            Exit Select
                        Case "unit"
                            Dim he As Boolean = GrdPO.ActiveRow.Cells("Harga").Activate
                            SendKeys.Send("{F4}")
                            Exit Select
                        Case "harga"
                            ' Harga leads to Total. The same phitung1 call is made when Harga
                            ' reads "0" or blank.
                            Dim he As Boolean = GrdPO.ActiveRow.Cells("Total").Activate
                            SendKeys.Send("{F4}")
                            If GrdPO.ActiveRow.Cells("Harga").Text = "0" Or GrdPO.ActiveRow.Cells("Harga").Text = vbBlank Then
                                phitung1("Unit1_AW")
                            End If
                            Exit Select
                        Case "total", "keterangan"
                            If GrdPO.ActiveCell.Column.ToString.ToLower = "total" Then
                                ' Total is recalculated with phitung1("Total") only when it is
                                ' still "0" or blank, so a typed total is kept.
                                If GrdPO.ActiveRow.Cells("Total").Text = "0" Or GrdPO.ActiveRow.Cells("Total").Text = vbBlank Then
                                    phitung1("Total")
                                End If
                            End If
                            ' The row is saved by its grid index before focus leaves it, both for
                            ' Total and Keterangan.
                            PSavedBaris(GrdPO.ActiveRow.Index)
                            Dim yy As Integer
                            yy = GrdPO.ActiveCell.Column.Index
                            If GrdPO.ActiveRow.Index < GrdPO.Rows.Count - 1 Then
                                GrdPO.Rows(GrdPO.ActiveRow.Index + 1).Activate()
                                ' The next row is entered at cell index 2, not at the column just
                                ' left.
                                Dim he As Boolean = GrdPO.ActiveRow.Cells(2).Activate()
                                SendKeys.Send("{F4}")
                                SendKeys.Send("{F4}")

                            Else
                                ' On the last row, a new DTPO row is appended with no defaults,
                                ' unlike the seeded first row, and entry resumes at cell 2.
                                If GrdPO.ActiveRow.Index = GrdPO.Rows.Count - 1 Then
                                    Dim myRow As DataRow
                                    myRow = DTPO.NewRow
                                    DTPO.Rows.Add(myRow)
                                    GrdPO.Refresh()
                                    GrdPO.Rows(DTPO.Rows.Count - 1).Activate()
                                    Dim he As Boolean = GrdPO.ActiveRow.Cells(2).Activate()
                                    SendKeys.Send("{F4}")
                                    SendKeys.Send("{F4}")
                                    SendKeys.Send("{F4}")
                                End If


                            End If
                            Exit Select
                    End Select
                Case Keys.Down
                    Dim ine As Integer
                    ' Down keeps the current column index. On the last row it appends a new row,
                    ' so Down always reaches a fresh line.
                    ine = GrdPO.ActiveCell.Column.Index
                    If GrdPO.ActiveRow.Index = GrdPO.Rows.Count - 1 Then
                        Dim myRow As DataRow
                        myRow = DTPO.NewRow
                        DTPO.Rows.Add(myRow)
                        GrdPO.Refresh()
                        Dim kek As Boolean = GrdPO.Rows(DTPO.Rows.Count - 1).Activate()
                        Dim he As Boolean = GrdPO.ActiveRow.Cells(ine).Activate()
                        SendKeys.Send("{F4}")
                    ElseIf GrdPO.ActiveRow.Index < GrdPO.Rows.Count - 1 Then
                        Dim he As Boolean = GrdPO.Rows(GrdPO.ActiveRow.Index + 1).Activate()
                        Dim kek As Boolean = GrdPO.ActiveRow.Cells(ine).Activate()
                        SendKeys.Send("{F4}")
                    End If
                Case Keys.Up
                    Dim ine As Integer
                    ine = GrdPO.ActiveCell.Column.Index
                    ' Up on the first row does nothing.
                    If GrdPO.ActiveRow.Index > 0 Then
                        Dim he As Boolean = GrdPO.Rows(GrdPO.ActiveRow.Index - 1).Activate()
                        Dim kek As Boolean = GrdPO.ActiveRow.Cells(ine).Activate()
                        SendKeys.Send("{F4}")
                    End If
                Case Keys.F2
                    Dim ine As Integer
                    ine = GrdPO.ActiveCell.Column.Index
                    Select Case ine
                        Case 13
                            ' FBrw receives the current text. Column 12 is then set from Ps_ID,
                            ' which is read after FBrw returns.
                            GrdPO.ActiveCell.Value = FBrw("Unit1_AW", GrdPO.ActiveCell.Text)
                            GrdPO.ActiveRow.Cells(12).Value = Ps_ID


                        Case 14
                            GrdPO.ActiveCell.Value = FBrw("Unit1_id", GrdPO.ActiveCell.Text)
                            GrdPO.ActiveRow.Cells(14).Value = Ps_ID


                    End Select
                    Try

                        ' Any exception here is swallowed, such as Value being Nothing, so F2
                        ' never raises. After PUnit runs, Rows(2).Item(2) is the third item of
                        ' UNIT's third row. Column 11 changes only when UNIT has more than three
                        ' rows, for example four rows or more.
                        If GrdPO.ActiveRow.Cells(13).Value.ToString.Trim <> "" Then
                            PUnit(CStr(GrdPO.ActiveRow.Cells(13).Value))
                            If UNIT.Rows.Count > 3 Then
                                GrdPO.ActiveRow.Cells(11).Value = UNIT.Rows(2).Item(2)
                            End If
                        End If

                    Catch ex As Exception

                    End Try

            End Select
        End If
    End Sub

End Class
