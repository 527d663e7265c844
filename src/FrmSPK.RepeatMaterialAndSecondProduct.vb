' Handles mouse, menu and key events for the GrdBahanUlang grid and the TBoxProduk1 product box of
' FrmSPK, filling cells and text boxes from FBrw lookups and turning toolbar buttons on. Values
' chosen through FBrw are read back from shared XBrw_ fields only while BrowseBatal is false.
' FMode, MultiUOM and the template fields decide whether TBtnBaru or Tsave is enabled, and
' FNoUrut1 derives the next row number from DtProd.
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, any code accepted in Add mode enables TBtnBaru, with no comparison against
    ''' FKodeTemplate.
    ''' </summary>
    Private FKodeTemplate1 As Boolean
    ''' <summary>
    ''' Only the exact value "Y" stops the grid handler from enabling toolbar buttons.
    ''' </summary>
    Private MultiUOM As String
    ''' <summary>
    ''' Template code that, in Add mode with FKodeTemplate1 False, must differ from the typed code
    ''' before Enter enables TBtnBaru.
    ''' </summary>
    Private FKodeTemplate As String

    Private Sub GrdBahanUlang_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdBahanUlang.MouseClick
        ' An empty grid gets one blank row in DtProd, then its Kode cell is activated and F2 is
        ' sent so typing starts in edit mode; indexing with DtProd.Rows.Count assumes grid rows
        ' follow DtProd order.
        If GrdBahanUlang.Rows.Count = 0 Then
            Dim DR As DataRow = DtProd.NewRow
            DR("Kode") = ""
            DR("Nama") = ""
            DR("Qty") = ""
            DR("Satuan") = ""
            DtProd.Rows.Add(DR)
            GrdBahanUlang.Refresh()
            GrdBahanUlang.Rows(DtProd.Rows.Count - 1).Activate()
            GrdBahanUlang.ActiveRow.Cells("Kode").Activate()
            SendKeys.Send("{F2}")
        End If
    End Sub

    Private Sub CMnProduk1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMnProduk1.Opening
        Try
            ' Any exception, such as no active cell, ends the handler through the empty Catch with
            ' nothing changed after that point.
            Dim I As Integer = GrdBahanUlang.ActiveCell.Column.Index
            Select Case I
                Case 0
                    GrdBahanUlang.ActiveCell.Value = FBrw("Produk_SPK_ENI", GrdBahanUlang.ActiveCell.Text)
                    If Not BrowseBatal Then
                        GrdBahanUlang.ActiveRow.Cells("Nama").Value = XBrw_Nama
                        GrdBahanUlang.ActiveRow.Cells("Satuan").Value = XBrw_UOM
                    End If
                Case 1
                    GrdBahanUlang.ActiveCell.Value = FBrw("MultiUOM_SPK_ENI", GrdBahanUlang.ActiveCell.Text)
                    If Not BrowseBatal Then
                        ' Either value of XBrw_UOMUtama copies XBrw_QtyUOM into Qty and
                        ' XBrw_NamaUOM into Nama.
                        Select Case XBrw_UOMUtama
                            Case True
                                GrdBahanUlang.ActiveRow.Cells("Qty").Value = XBrw_QtyUOM
                                GrdBahanUlang.ActiveRow.Cells("Nama").Value = XBrw_NamaUOM
                            Case Else
                                GrdBahanUlang.ActiveRow.Cells("Qty").Value = XBrw_QtyUOM
                                GrdBahanUlang.ActiveRow.Cells("Nama").Value = XBrw_NamaUOM
                        End Select
                    End If
                Case 2
                    GrdBahanUlang.ActiveCell.Value = FBrw("Produk_SPK_Ulang_ENI", GrdBahanUlang.ActiveCell.Text)
            End Select

            ' Only edited rows with nonzero Qty reach the button logic; Add mode needs at least
            ' two rows, while Edit mode resets Nomor to 0 before enabling Tsave.
            If GrdBahanUlang.ActiveRow.DataChanged = True Then
                If GrdBahanUlang.ActiveRow.Cells("Qty").Value = 0 Then Exit Sub
                If FMode = FormMode.Add And MultiUOM <> "Y" Then
                    If GrdBahanUlang.Rows.Count > 1 Then
                        TBarMgr.Tools("TBtnBaru").SharedProps.Enabled = True
                    End If
                ElseIf FMode = FormMode.Edit And MultiUOM <> "Y" Then
                    GrdBahanUlang.ActiveRow.Cells("Nomor").Value = 0
                    TBarMgr.Tools("Tsave").SharedProps.Enabled = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Public Function FNoUrut1() As Integer
        FNoUrut1 = 0
        If GrdBahanUlang.Rows.Count > 0 Then
            ' Takes the largest Nomor and adds one: for Nomor values 3, 5 and 7 it returns 8.
            ' With an empty grid it returns 1.
            For Each baris As DataRow In DtProd.Select("", "Nomor DESC")
                FNoUrut1 = baris("Nomor")
                Exit For
            Next
        End If
        FNoUrut1 = FNoUrut1 + 1
    End Function

    Private Sub TBoxProduk1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxProduk1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right click replaces the box text with the FBrw result; F7 further down does the
            ' same.
            TBoxProduk1.Text = FBrw("Produk_SPK_ENI", TBoxProduk1.Text)
        End If
    End Sub

    Private Sub TBoxProduk1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxProduk1.KeyUp
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                ' An empty name from FTampilProduk counts as an unknown code, so both boxes are
                ' cleared and no button changes.
                TBoxNama1.Text = FTampilProduk(TBoxProduk1.Text)
                If TBoxNama1.Text = "" Then
                    TBoxProduk1.Text = ""
                    TBoxNama1.Text = ""
                    Exit Sub
                End If

                If FKodeTemplate1 Then
                    If FMode = FormMode.Add Then
                        TBarMgr.Tools("TBtnBaru").SharedProps.Enabled = True
                    End If
                ElseIf FMode = FormMode.Add And TBoxProduk1.Text <> FKodeTemplate Then
                    TBarMgr.Tools("TBtnBaru").SharedProps.Enabled = True
                End If

                ' Focus moves on to TBoxJlh only after a code was accepted.
                TBoxJlh.Focus()
            Case System.Windows.Forms.Keys.F6
                ' In Add mode F6 enables TBtnBaru whatever FKodeTemplate1 holds, skipping both the
                ' lookup and the template comparison.
                If FKodeTemplate1 Then
                    If FMode = FormMode.Add Then
                        TBarMgr.Tools("TBtnBaru").SharedProps.Enabled = True
                    End If
                ElseIf FMode = FormMode.Add Then
                    TBarMgr.Tools("TBtnBaru").SharedProps.Enabled = True
                End If
            Case System.Windows.Forms.Keys.F7
                TBoxProduk1.Text = FBrw("Produk_SPK_ENI", TBoxProduk1.Text)
        End Select
    End Sub

End Class
