' Handles two material grids on the form. On GrdBahan, a click on an empty grid seeds a blank row,
' and opening the context menu runs a browse lookup that fills the item, old item and unit cells
' of the active row. On GrdBahanUlang, deletes are confirmed, and only rows numbered 1 are removed
' from the vbom_dtl table. TFSave and Ps_ap11 are shared by the handlers and decide when a change
' enables the save tool, which is never in Edit mode.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    Dim KonSQL As New WELTEVIK
    Dim VSQL As String
    Dim VcmdS As MySqlCommand
    Dim TFSave As String

    ''' <summary>
    ''' Only an empty grid gets a row. Its four cells start at 0 so the item cell has a value to
    ''' edit, and F6 is then sent to whatever has focus.
    ''' </summary>
    Private Sub GrdBahan_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdBahan.MouseClick
        If GrdBahan.Rows.Count = 0 Then
            Dim Drow As DataRow = DtBom.NewRow
            Drow(cIcItem) = 0
            Drow(cIcItemOld) = 0
            Drow(cQty) = 0
            Drow(cUom) = 0

            DtBom.Rows.Add(Drow)
            GrdBahan.Refresh()
            ' The new row is the last one in DtBom, so Count - 1 is 0 here, since the grid was
            ' empty.
            GrdBahan.Rows(DtBom.Rows.Count - 1).Activate()
            GrdBahan.ActiveRow.Cells(cIcItem).Activate()
            SendKeys.Send("{F6}")
        End If

    End Sub
    ''' <summary>
    ''' The menu opening is used as the trigger for the lookup, and the active column chooses which
    ''' browse runs. When ObjectCancel is not set, CidItem and CUomItem fill the other item cell and
    ''' the unit. Any exception, such as having no active cell, is swallowed so the menu still
    ''' opens.
    ''' </summary>
    Private Sub CMnProduk_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMnProduk.Opening
        Try
            Select Case GrdBahan.ActiveCell.Column.Index
                Case cIcItem
                    GrdBahan.ActiveCell.Value = FBrw(PBrw_Item, GrdBahan.ActiveCell.Text)
                    If Not ObjectCancel Then
                        GrdBahan.ActiveRow.Cells(cIcItemOld).Value = CidItem
                        GrdBahan.ActiveRow.Cells(cUom).Value = CUomItem
                    End If

                Case cIcItemOld
                    GrdBahan.ActiveCell.Value = FBrw(PBrw_Item_Old, GrdBahan.ActiveCell.Text)
                    If Not ObjectCancel Then
                        GrdBahan.ActiveRow.Cells(cIcItem).Value = CidItem
                        GrdBahan.ActiveRow.Cells(cUom).Value = CUomItem
                    End If
            End Select

            ' With Ps_ap11 = 1, an item of 0 enables save. With Ps_ap11 = 2, a nonzero item is
            ' reset to 0 and save is enabled.
            If GrdBahan.ActiveRow.DataChanged Then
                If GrdBahan.ActiveRow.Cells(cIcItem).Value = 0 Then
                    If Ps_ap11 = 1 And TFSave <> "Edit" Then
                        TBarMgr.Tools(cSave).SharedProps.Enabled = True
                    End If
                Else
                    If Ps_ap11 = 2 And TFSave <> "Edit" Then
                        GrdBahan.ActiveRow.Cells(cIcItem).Value = 0
                        TBarMgr.Tools(cSave).SharedProps.Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#Region "Baris1"
    Function FNoUrut() As Integer
        Dim A As Integer = 0

        If GrdBahan.Rows.Count > 0 Then
            Dim drArr As DataRow()
            ' The highest number in DtBom's Row column, the column the result goes into, is read
            ' (DtBom has no cItemNo column); a row without a number there, such as the first empty
            ' row, is passed over. An empty grid skips the loop and returns 1.
            drArr = DtBom.Select("")
            For i As Integer = 0 To drArr.Length - 1
                If IsNumeric(drArr(i).Item("Row")) AndAlso CInt(drArr(i).Item("Row")) > A Then A = CInt(drArr(i).Item("Row"))
            Next
        End If
        ' Example: Row values 1, 3 and 2 give a maximum of 3, so the function returns 4.
        A = A + 1
        Return A
    End Function

    Private Sub GrdBahanUlang_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdBahanUlang.BeforeRowsDeleted
        ' The grid's own prompt is turned off so the MessageBox below is the only confirmation.
        e.DisplayPromptMsg = False
        ' When AFD equals cDataHRD or the form is in Edit mode, the delete is refused without a
        ' message.
        If AFD = cDataHRD Or TFSave = "Edit" Then
            e.Cancel = True
            Exit Sub
        End If
        Dim dlResult As DialogResult = MessageBox.Show(Msg_Hapus & GrdBahanUlang.ActiveRow.Cells(cItemNo).Value & " ?", Caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlResult = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If
        ' Every row being deleted is checked, not only the active one; then each one numbered 1 is
        ' deleted from the database.
        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In e.Rows
            ' A single row numbered above 1 cancels the whole selection, so nothing is deleted. A
            ' row numbered 0 passes both loops and leaves the grid without a database delete.
            If row.Cells(cItemNo).Value > 1 Then
                e.Cancel = True

                MessageBox.Show(Msg_Hapus & "detail item " & row.Cells(cItem).Text & _Masih_digunakan_oleh_bom_detail, Caption)
                Exit Sub
            End If
        Next
        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In e.Rows
            If row.Cells(cItemNo).Value = 1 Then
                ' The MO number comes from TBoxNo and must parse as an integer.
                Dim CNo As Integer = Integer.Parse(TBoxNo.Text)
                Dim NoItem As Integer = CInt(row.Cells(cItemNo).Value)
                Dim CnComm As MySqlConnection = New MySqlConnection

                CnComm = KonSQL.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    CnComm.Open()

                    VSQL = "delete from " & SvrDB_ & ".vbom_dtl where mo_number = " & CStr(CNo) & " and item_no = " & CStr(NoItem) & " and mo_date < '2008-10-20'"
                    VcmdS = New MySqlCommand(VSQL, CnComm)
                    VcmdS.ExecuteNonQuery()

                Catch ex As Exception
                    ' A failure cancels the grid delete and stops the loop. Rows that were already
                    ' deleted from the database in earlier passes stay deleted, because each row
                    ' uses its own connection.
                    MessageBox.Show(Caption & _ER_save_DB & ex.Message)
                    e.Cancel = True
                    CnComm.Close()
                    Exit Sub
                End Try
                ' Reached only when the delete succeeded: a failure cancels the delete above.
                CnComm.Close()
                TBarMgr.Tools(cSave).SharedProps.Enabled = True

                MessageBox.Show(Msg_Hapus & "detail item " & row.Cells(cItem).Text & " berhasil dihapus", Caption)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the same Ps_ap11 rule as the context menu, but to cItemNo. With Ps_ap11 = 2, a
    ''' nonzero value is forced to 1.
    ''' </summary>
    Private Sub GrdBahanUlang_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdBahanUlang.CellChange

        If e.Cell.DataChanged Then
            If GrdBahanUlang.ActiveRow.Cells(cItemNo).Value = 0 Then
                If Ps_ap11 = 1 And TFSave <> "Edit" Then
                    TBarMgr.Tools(cSave).SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If Ps_ap11 = 2 And TFSave <> "Edit" Then
                    GrdBahanUlang.ActiveRow.Cells(cItemNo).Value = 1
                    TBarMgr.Tools(cSave).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

#End Region
End Class
