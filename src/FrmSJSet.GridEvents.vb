' Handles grid events for a form that edits lines stored in table tsj_d. It sets the parent main
' form's status bar text by the active column, fills column 4 from the cached Ds table when a
' column-2 dropdown closes, and vets row deletions. A deletion needs the Ps_ap11 flag and the
' "Menunggu" status, then a Yes answer, before each qualifying row is removed from the database
' and passed to a stock update. Ds must already hold rows for the lookup to find anything.
Imports MySql.Data.MySqlClient

Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    Dim ObjKon As New WELTEVIK
    Dim ObjTra As New WELTEVIKTra
    Dim tsj_D As String = "tsj_d"
    ''' <summary>
    ''' Used as no_sj when deleting and passed to StokUpd; it starts empty.
    ''' </summary>
    Dim mStSJ As String = ""

    Dim EjecutarSQL As String
    ''' <summary>
    ''' Searched by kode_stok. Its column 5 supplies grid column 4, and when it has no rows the
    ''' lookup is skipped.
    ''' </summary>
    Dim Ds As New DataTable

    Private Sub GridSJ_AfterCellActivate(sender As Object, e As EventArgs) Handles GridSJ.AfterCellActivate
        ' Columns 0 to 3 share one status text and column 4 has another; any other column clears
        ' the panel.
        Select Case GridSJ.ActiveCell.Column.Index
            Case 0 To 3
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = "c4"
            Case 4
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = "c2"
            Case Else
                CType(MdiParent, FrmMain).StBar.Panels(0).Text = ""
        End Select
    End Sub

    Private Sub GridSJ_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridSJ.AfterCellListCloseUp
        If e.Cell.Column.Index = 2 Then
            Try
                ' A blank column 2 zeroes columns 5 and 6 instead of doing a lookup.
                If GridSJ.ActiveRow.Cells(2).Text.Trim = "" Then
                    GridSJ.ActiveRow.Cells(5).Value = 0
                    GridSJ.ActiveRow.Cells(6).Value = 0
                ElseIf Ds.Rows.Count > 0 Then
                    ' For code ABC the filter is kode_stok='ABC'; Exit For keeps only the first
                    ' match.
                    For Each R As DataRow In Ds.Select("kode_stok='" & GridSJ.ActiveRow.Cells(2).Text.Trim & "'", Nothing)
                        GridSJ.ActiveRow.Cells(4).Value = R.Item(5)
                        Exit For
                    Next

                End If
                P_total("")

            Catch er As Exception

            End Try
        End If
    End Sub

    Private Sub GridSJ_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridSJ.BeforeRowsDeleted
        ' The grid's own prompt is turned off because a custom confirmation follows.
        e.DisplayPromptMsg = False

        ' Cancels when Ps_ap11 is "0" or OldStrdst is anything but "Menunggu".
        If Ps_ap11 = "0" Or OldStrdst <> "Menunggu" Then
            e.Cancel = True
            Exit Sub
        End If

        Select Case MessageBox.Show("Menhapus barang ... " & GridSJ.ActiveRow.Cells(0).Value & " ?", "Hapus Barang", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.No
                e.Cancel = True
                Exit Sub
        End Select

        For Each DelRow As Infragistics.Win.UltraWinGrid.UltraGridRow In e.Rows
        Dim sukses As Boolean = False
        ' Only rows with an empty column 1 reach the database and stock update.
        If DelRow.Cells(1).Value = "" Then

            Dim Con As New MySqlConnection
            ' This parse sits outside the Try, so TBoxNo must hold an integer.
            Dim Co = Integer.Parse(TBoxNo.Text)
            Dim It = CInt(DelRow.Cells(0).Value)
            Con = ObjKon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                Con.Open()
                ' The row is matched on user, no_sj, no_co and no_urut together.
                EjecutarSQL = "DELETE FROM " & tsj_D & " WHERE " & tsj_D & ".user=@user AND " & tsj_D & ".no_sj=@sj AND " & tsj_D & ".no_co=@co AND " & tsj_D & ".no_urut=@urut"
                Comm = New MySqlCommand(EjecutarSQL, Con)
                Comm.Parameters.AddWithValue("@user", Ps_ID)
                Comm.Parameters.AddWithValue("@sj", mStSJ)
                Comm.Parameters.AddWithValue("@co", CStr(Co))
                Comm.Parameters.AddWithValue("@urut", CStr(It))
                Dim Eks As Integer = Comm.ExecuteNonQuery()
                sukses = True
            Catch er As Exception
                Dim Di As DialogResult = MessageBox.Show("Gagal Menghapus : " & er.Message)
                e.Cancel = True
            End Try
            Con.Close()
            ' Runs only if the delete raised no exception. It passes columns 2 to 5 as text and
            ' columns 6 and 4 as decimals.
            If sukses Then ObjTra.StokUpd(mStSJ, DelRow.Cells(2).Text, DelRow.Cells(3).Text, DelRow.Cells(4).Text, DelRow.Cells(5).Text, CDec(DelRow.Cells(6).Value), CDec(DelRow.Cells(4).Value))
            TBarMgr.Tools(1).SharedProps.Enabled = True
        End If
        Next
    End Sub
End Class
