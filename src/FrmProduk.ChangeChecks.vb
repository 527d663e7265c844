' Enables the Save tool when an administrator edits a product field, and runs the product grid's
' search box and two list pickers. Each field handler compares trimmed text, or the minimum value,
' against a stored value and either enables Save directly or routes through a matching CekData
' check, depending on Tambah. Picking from LBoxCategory or LBoxTipe fills the fields, records the
' picked text as the new baseline and sets Tambah. Enter moves focus along the fields instead of
' counting as an edit. Nothing here disables Save again, so reverting an edit leaves it enabled.
Imports Infragistics.Win

Partial Public Class FrmProduk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by both list pickers and never cleared in this file; once set, every later field
    ''' change takes the CekData path.
    ''' </summary>
    Dim Tambah As Boolean
    Dim PStduLama As String
    Dim PTipeLama As String
    ''' <summary>
    ''' Baselines for the category and type fields, written when a LBoxTipe or LBoxCategory entry is
    ''' picked.
    ''' </summary>
    Dim TTipeLama As String = ""
    Dim KategoriTLama As String = ""
    Dim KategoriKLama As String = ""
    ' The user's level and the admin's, which the change checks compare; the form's mode.
    Dim UserKg As Integer = Ps_ap11
    Const AdminLevel As Integer = 1
    Dim Mode As String
    Dim MinLama As Decimal

    Private Sub TBoxPStdu_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPStdu.KeyUp
        ' Enter only moves focus and returns before the comparison, so pressing Enter is never
        ' treated as an edit.
        If e.KeyCode = Keys.Enter Then
            TBoxMin.Focus()
            Exit Sub
        End If
        ' Both sides are trimmed, so "kg " against "kg" counts as unchanged; the baseline is
        ' Satuan_1, not PStduLama.
        If TBoxPStdu.Text.Trim <> Satuan_1.Trim Then
            ' While Tambah is set, a change goes to CekDataPStdu instead of enabling Save
            ' directly; both paths apply only when UserKg equals AdminLevel.
            If Tambah = True Then
                If UserKg = AdminLevel Then CekDataPStdu()
            Else
                If UserKg = AdminLevel Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub CBoxPTipe_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoxPTipe.KeyUp
        If e.KeyCode = Keys.Enter Then
            TBoxPStdu.Focus()
        End If
    End Sub

    Private Sub CBoxPTipe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoxPTipe.TextChanged
        ' Any exception from the comparison or the toolbar lookup is silently discarded.
        Try
            If CBoxPTipe.Text.Trim <> Id_1.Trim Then
                If Tambah = True Then
                    If UserKg = AdminLevel Then CekDataPTipe()
                Else
                    If UserKg = AdminLevel Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TBoxKKategori_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKKategori.KeyUp
        Dim kode As Integer = e.KeyValue
        If kode = Keys.Enter Then
            CBoxTKategori.Focus()
            Exit Sub
        End If
        If TBoxKKategori.Text.Trim <> KategoriKLama.Trim Then
            If Tambah = True Then
                If UserKg = AdminLevel Then CekDataKKategori()
            Else
                If UserKg = AdminLevel Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub CBoxTKategori_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoxTKategori.KeyUp
        Dim kode As Integer = e.KeyValue
        If kode = Keys.Enter Then
            TBoxTTipe.Focus()
            Exit Sub
        End If
        If CBoxTKategori.Text.Trim <> KategoriTLama.Trim Then
            If Tambah = True Then
                If UserKg = AdminLevel Then CekDataTKategori()
            Else
                If UserKg = AdminLevel Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub TBoxTTipe_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxTTipe.KeyUp
        Dim kode As Integer = e.KeyValue
        If kode = Keys.Enter Then
            ' Unlike the other fields, Enter here just returns without moving focus.
            Exit Sub
        End If
        If TBoxTTipe.Text.Trim <> TTipeLama.Trim Then
            If Tambah = True Then
                If UserKg = AdminLevel Then CekDataTTipe()
            Else
                If UserKg = AdminLevel Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Activates the first grid row whose product code (RBtn1) or product type (RBtn2) starts with
    ''' the typed text, ignoring case and surrounding spaces.
    ''' </summary>
    Private Sub TBoxCari_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBoxCari.TextChanged
        Dim Baris As UltraWinGrid.UltraGridRow
        Dim intIndex As Integer
        Try
            If GridProduk.Rows.Count > 0 Then
                For intIndex = 0 To GridProduk.Rows.Count - 1
                    Baris = GridProduk.Rows(intIndex)
                    If RBtn1.Checked = True Then
                        ' Left takes as many characters as the trimmed search text has, e.g. "ab"
                        ' against code "ABC12" compares "AB" with "AB" and matches; an empty
                        ' search matches the first row.
                        If TBoxCari.Text.Trim.ToUpper = Microsoft.VisualBasic.Left(Baris.Cells("KodeProduk").Text.ToUpper, TBoxCari.Text.Trim.Length) Then
                            ' Exit For stops at the first match, so later rows with the same
                            ' prefix are never activated.
                            Baris.Activate()
                            Exit For
                        End If
                    End If
                    If RBtn2.Checked = True Then
                        If TBoxCari.Text.Trim.ToUpper = Microsoft.VisualBasic.Left(Baris.Cells("TipeProduk").Text.ToUpper, TBoxCari.Text.Trim.Length) Then
                            Baris.Activate()
                            Exit For
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LBoxCategory_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBoxCategory.SelectedValueChanged
        Try
            TBoxKKategori.Text = LBoxCategory.Text
            KategoriKLama = LBoxCategory.Text
            Tambah = True
            ' In Edit mode a pick enables Save regardless of UserKg.
            If Mode = "Edit" Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LBoxTipe_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBoxTipe.SelectedValueChanged
        Try
            Dim s As String = LBoxTipe.Text
            ' Splits on single spaces, e.g. "A01 B02" gives category "A01" and type "B02"; any
            ' words after the second are ignored.
            Dim words() As String = s.Split(New Char() {" "c})

            CBoxTKategori.Text = words(0).Trim
            KategoriTLama = words(0).Trim
            ' With no space there is no words(1); the exception is caught after the category and
            ' its baseline were already set, so the type fields keep their old values.
            TBoxTTipe.Text = words(1).Trim
            TTipeLama = words(1).Trim
            Tambah = True
            If Mode = "Edit" Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TBoxMin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxMin.KeyUp
        Dim kode As Integer = e.KeyValue
        If kode = Keys.Enter Then
            Exit Sub
        End If
        Try
            ' Any exception from this comparison, e.g. if Value cannot be compared with Min_1, is
            ' discarded and Save stays as it was.
            If TBoxMin.Value <> Min_1 Then
                If Tambah = True Then
                    If UserKg = AdminLevel Then CekDataMin()
                Else
                    If UserKg = AdminLevel Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBoxSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBoxSet.Click
        ' Both branches do the same thing, so an administrator's click enables Save whatever
        ' Tambah is.
        If Tambah = True Then
            If UserKg = AdminLevel Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
        Else
            If UserKg = AdminLevel Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
        End If
    End Sub

    ' The checks a changed field of a picked entry goes through: they enable Save, as a change of
    ' an unpicked entry does.
    Private Sub CekDataPStdu()
        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
    End Sub
    Private Sub CekDataPTipe()
        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
    End Sub
    Private Sub CekDataKKategori()
        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
    End Sub
    Private Sub CekDataTKategori()
        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
    End Sub
    Private Sub CekDataTTipe()
        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
    End Sub
    Private Sub CekDataMin()
        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
    End Sub

End Class
