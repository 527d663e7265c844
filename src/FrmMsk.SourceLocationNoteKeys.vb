' Handles keyboard and selection events on the entry header fields and the GridMasuk grid.
' Pressing Enter moves focus from TBoxSj through CBoDari1, CBoDari, CboLokasi and TBoxKet into the
' grid. On other keys, a field whose text differs from its stored ST_ value may enable the toolbar
' Delete tool, gated by V_DataLoad and the Kdel or Kadd flags. The text of CBoDari1 picks which of
' three DataTables feeds CBoDari. Closing a cell list in the grid fills the row's BARANG cell from
' DTBarang and then recalculates through P_total.
Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decides which flag gates the Delete tool in every change check: Kdel when True, otherwise
    ''' Kadd together with CheckApp.
    ''' </summary>
    Dim V_DataLoad As Boolean
    Dim DTBarang As New DataTable
    Dim DTProduksi As New DataTable
    Dim Dtlokal As New DataTable
    Dim DTLuar As New DataTable
    Dim ID_Trs As String = ""
    ''' <summary>
    ''' The ST_ fields hold the values the header fields are compared against, and any difference
    ''' counts as a change.
    ''' </summary>
    Dim ST_aktif As String
    Dim ST_kode As String
    Dim ST_KODE_Lokal As String
    Dim ST_KODE_LOKASI As String
    Dim ST_KODE_DARI1 As String
    Dim ST_KODE_DARI As String

    ''' <summary>
    ''' Approvals of transaction strid: this program keeps no approval records, so none is found.
    ''' </summary>
    Function CheckApp(ByVal strid As String) As Integer
        ' Because this always returns 0, none of the Kadd branches below ever enables the Delete
        ' tool.
        Return 0
    End Function

    Private Sub TBoxSj_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxSj.KeyUp
        ' Enter moves focus to CBoDari1. The chain continues CBoDari, CboLokasi,
        ' TBoxKet, then the grid.
        If e.KeyCode = Keys.Enter Then
            CBoDari1.Focus()
        ElseIf TBoxSj.Text <> ST_kode Then
            If V_DataLoad = True Then
                If Kdel = True Then
                    TBarMgr.Tools("Delete").SharedProps.Enabled = True
                End If
            Else
                If Kadd = True And CheckApp(ID_Trs) > 0 Then
                    TBarMgr.Tools("Delete").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub CBoDari1_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles CBoDari1.SelectedValueChanged
        ' The text is trimmed and lower-cased before matching, so " LK " becomes "lk" and selects
        ' Dtlokal. Empty or unmatched text falls through to DTProduksi.
        Dim Cmp = CBoDari1.Text.Trim.ToLower
        Select Case Cmp
            Case "lk"
                CBoDari.DataSource = Dtlokal
            Case "lp"
                CBoDari.DataSource = DTLuar
            Case Else
                CBoDari.DataSource = DTProduksi
        End Select

        ' Clears the CBoDari entry when the type differs from ST_KODE_DARI1, so a code from the
        ' previous list is not kept.
        If CBoDari1.Text <> ST_KODE_DARI1 Then CBoDari.Text = ""
    End Sub

    Private Sub CBoDari1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoDari1.KeyUp

        Select Case e.KeyCode
            Case Keys.Enter
                CBoDari.Focus()
            Case Else
                ' Here the clear runs before the data source is swapped, which is the reverse of
                ' the order in CBoDari1_SelectedValueChanged.
                If CBoDari1.Text <> ST_KODE_DARI1 Then CBoDari.Text = ""

                Dim Cmp = CBoDari1.Text.Trim.ToLower
                Select Case Cmp
                    Case "lk"
                        CBoDari.DataSource = Dtlokal
                    Case "lp"
                        CBoDari.DataSource = DTLuar
                    Case Else
                        CBoDari.DataSource = DTProduksi
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' TabIndexChanged fires when the control's tab order changes, not when the user edits the
    ''' text. The check itself is the same one used in CBoDari_KeyUp.
    ''' </summary>
    Private Sub CBoDari_TabIndexChanged(sender As Object, e As System.EventArgs) Handles CBoDari.TabIndexChanged
        If CBoDari.Text <> ST_KODE_DARI Then
            If V_DataLoad = True Then
                If Kdel = True Then
                    TBarMgr.Tools("Delete").SharedProps.Enabled = True
                End If
            Else
                If Kadd = True And CheckApp(ID_Trs) > 0 Then
                    TBarMgr.Tools("Delete").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub CBoDari_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoDari.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CboLokasi.Focus()
            Case Else
                If CBoDari.Text <> ST_KODE_DARI Then
                    If V_DataLoad = True Then
                        If Kdel = True Then
                            TBarMgr.Tools("Delete").SharedProps.Enabled = True
                        End If
                    Else
                        If Kadd = True And CheckApp(ID_Trs) > 0 Then
                            TBarMgr.Tools("Delete").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' TabIndexChanged fires only when CboLokasi's tab order changes, and it runs the same check as
    ''' CboLokasi_KeyUp.
    ''' </summary>
    Private Sub CboLokasi_TabIndexChanged(sender As Object, e As System.EventArgs) Handles CboLokasi.TabIndexChanged
        If CboLokasi.Text <> ST_KODE_LOKASI Then
            If V_DataLoad = True Then
                If Kdel = True Then
                    TBarMgr.Tools("Delete").SharedProps.Enabled = True
                End If
            Else
                If Kadd = True And CheckApp(ID_Trs) > 0 Then
                    TBarMgr.Tools("Delete").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub CboLokasi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboLokasi.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxKet.Focus()
            Case Else
                If CboLokasi.Text <> ST_KODE_LOKASI Then
                    If V_DataLoad = True Then
                        If Kdel = True Then
                            TBarMgr.Tools("Delete").SharedProps.Enabled = True
                        End If
                    Else
                        If Kadd = True And CheckApp(ID_Trs) > 0 Then
                            TBarMgr.Tools("Delete").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxKet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Unlike CBoDari1, this text is not trimmed, so "bahan " with a trailing space
                ' takes the Else branch.
                Dim Cmp = CBoJenis.Text.ToLower
                If Cmp = "bahan" OrElse Cmp = "dll" Then
                    ' For "bahan" and "dll", an existing first row is only activated. Nothing is
                    ' done if the grid is empty.
                    If GridMasuk.Rows.Count > 0 Then
                        GridMasuk.Rows(0).Activate()
                        GridMasuk.ActiveRow.Cells("KODE").Activate()
                        ' Sends F2 to the active KODE cell so it enters edit mode without a mouse
                        ' click.
                        SendKeys.Send("{F2}")
                    End If
                Else
                    If GridMasuk.Rows.Count = 0 Then
                        ' When the grid is empty, a first row is seeded with NO "1" and a blank
                        ' KODE. The grid is then refreshed so that Rows(0) exists before it is
                        ' activated.
                        Dim br1 As DataRow = DTMasuk.NewRow
                        br1("NO") = "1"
                        br1("KODE") = ""
                        DTMasuk.Rows.Add(br1)
                        GridMasuk.Refresh()
                        GridMasuk.Rows(0).Activate()
                        GridMasuk.ActiveRow.Cells("KODE").Activate()
                        SendKeys.Send("{F2}")
                    End If
                End If
            Case Else
                ' The notes box is compared against ST_KODE_Lokal.
                If TBoxKet.Text <> ST_KODE_Lokal Then
                    If V_DataLoad = True Then
                        If Kdel = True Then
                            TBarMgr.Tools("Delete").SharedProps.Enabled = True
                        End If
                    Else
                        If Kadd = True And CheckApp(ID_Trs) > 0 Then
                            TBarMgr.Tools("Delete").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub GridMasuk_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridMasuk.AfterCellListCloseUp
        ' Runs only for the column at index 1.
        If e.Cell.Column.Index = 1 Then
            Try
                If GridMasuk.ActiveRow.Cells("KODE").Text.Trim <> "" Then
                    If DTBarang.Rows.Count > 0 Then
                        ' Single quotes are doubled to escape the Select filter, so the code A'B
                        ' becomes 'A''B'. Results are sorted by Kode Bahan, and only the first
                        ' match is used because of Exit For. If nothing matches, BARANG keeps its
                        ' old value.
                        Dim FIL As DataRow() = DTBarang.Select("[Kode Bahan] = '" & GridMasuk.ActiveRow.Cells("KODE").Text.Trim.Replace("'", "''") & "'", "[Kode Bahan]")
                        For Each rows In FIL
                            GridMasuk.ActiveRow.Cells("BARANG").Value = rows.Item("Nama Bahan")
                            Exit For
                        Next
                    End If
                Else
                    ' A blank code resets both cells so that no stale name stays in the row.
                    GridMasuk.ActiveRow.Cells("KODE").Value = ""
                    GridMasuk.ActiveRow.Cells("BARANG").Value = ""
                End If
                ' Totals are recalculated after either branch. Any exception, for example when
                ' there is no active row, is discarded, and cells already set stay as they are.
                P_total("STOK")
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
