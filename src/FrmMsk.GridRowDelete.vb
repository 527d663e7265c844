' Deletes rows from the GridMasuk grid after its own confirmation prompt. A row whose Rec is 1 is
' removed from the msk table only when the stock from F_stok for the row's location covers its
' Jumlah; stock is then lowered through StokUpd. For two Jenis values, the same command batch also
' deletes a second table's row and a second msk number. Any refusal or failed delete cancels the
' grid deletion, so the row stays visible.
Imports MySql.Data.MySqlClient

Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    Dim WELTEVIKClass As New WELTEVIK
    Dim WeltevikTraClass As New WELTEVIKTra
    Dim MsgBoxYes As DialogResult = DialogResult.Yes, Toolnew As String = "Cari"
    Dim sqlQuery As String
    Dim WeltevikCmd As MySqlCommand
    ''' <summary>
    ''' Maps location names in column Lokasi to a key in column Tabel, used as the location for
    ''' stock checks.
    ''' </summary>
    Dim _Tabel As New DataTable
    Dim sqlPo As String


    Private Sub GridMasuk_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridMasuk.BeforeRowsDeleted
        ' The grid's built-in prompt is turned off because the handler asks its own question.
        e.DisplayPromptMsg = False
        If Ps_Group = WELTEVIKTxLv Or sqlPo = grNotPostQry Then
            e.Cancel = True
            Exit Sub
        End If
        Dim Tanya As DialogResult = MessageBox.Show(MsgHpsMsk & GridMasuk.ActiveRow.Cells("Nomor").Value & " ?", MsgBoxTtl2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Tanya = MsgBoxYes Then
            ' Rows with any other Rec value skip the database, and e.Cancel stays False, so the
            ' grid just removes them.
            If GridMasuk.ActiveRow.Cells("Rec").Value = 1 Then
                Dim Koneksi As New MySqlConnection                      ''----Buka KONEKSI JIKA REC=1 kalo 0 kagak
                Dim NoAsli As Integer
                Dim ItmAsli As Integer
                Dim LokNo As String = ""
                Dim NoAmbil As Boolean
                NoAsli = Integer.Parse(TBoxNo.Text)
                ItmAsli = GridMasuk.ActiveRow.Cells("Item").Value

                For Each r As DataRow In _Tabel.Rows
                    ' Not (a <> b) is a trimmed equality test; the first match wins, and with no
                    ' match LokNo stays empty.
                    If Not r("Lokasi").ToString().Trim() <> CboLokasi.Text.Trim() Then
                        LokNo = r("Tabel")
                        Exit For
                    End If
                Next

                Dim Stok As Decimal = WeltevikTraClass.F_stok(GridMasuk.ActiveRow.Cells("Item").Text, GridMasuk.ActiveRow.Cells("Satuan").Text, GridMasuk.ActiveRow.Cells("Barang").Text, LokNo, GridMasuk.ActiveRow.Cells("Jumlah").Value)
                ' With Jumlah 5 and Stok 8 the delete proceeds; with Jumlah 10 it falls through to
                ' the cancel that shows Stok.
                If GridMasuk.ActiveRow.Cells("Jumlah").Value <= Stok Then
                    Koneksi = WELTEVIKClass.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    Try
                        Koneksi.Open()
                        sqlQuery = "DELETE FROM " & SvrDB_ & ".msk WHERE Nomor=@nomor and Item=@item"
                        WeltevikCmd = New MySqlCommand()
                        WeltevikCmd.Parameters.AddWithValue("@nomor", NoAsli.ToString())
                        WeltevikCmd.Parameters.AddWithValue("@item", ItmAsli)

                        If CBoJenis.Text.ToLower = JnsGlng.ToLower Or CBoJenis.Text.ToLower = JnsJln.ToLower Then
                            ' @item is reused, so the second msk delete removes the same item
                            ' under the number from TBoxNo1.
                            sqlQuery = sqlQuery & "; DELETE FROM `" & SvrDB_ & "`.`" & WeltevikTblGdg & "` WHERE Kode=@kode; DELETE FROM " & SvrDB_ & ".msk WHERE Nomor=@nomor1 and Item=@item;"
                            WeltevikCmd.Parameters.AddWithValue("@kode", Convert.ToString(GridMasuk.ActiveRow.Cells("Barang").Value))
                            WeltevikCmd.Parameters.AddWithValue("@nomor1", Integer.Parse(TBoxNo1.Text).ToString())
                        End If

                        WeltevikCmd.CommandText = sqlQuery
                        WeltevikCmd.Connection = Koneksi
                        WeltevikCmd.ExecuteNonQuery()
                        ' Set only after ExecuteNonQuery returns without throwing.
                        NoAmbil = True
                    Catch ex As Exception
                        Dim result As DialogResult = (MessageBox.Show("Maaf..!!" & ex.Message))
                    End Try
                    Koneksi.Close()
                    TBarMgr.Tools(Toolnew).SharedProps.Enabled = True
                    If NoAmbil = True Then ''----D/ Masuk
                        ' A negative Jumlah is passed so StokUpd lowers the stock.
                        WeltevikTraClass.StokUpd(SvrDB_, LokNo, GridMasuk.ActiveRow.Cells("Barang").Text, GridMasuk.ActiveRow.Cells("Item").Text, GridMasuk.ActiveRow.Cells("Satuan").Text, CDec(GridMasuk.ActiveRow.Cells("Berat").Value), CDec(-GridMasuk.ActiveRow.Cells("Jumlah").Value))
                    Else
                        ' The delete failed, so the row stays in the grid.
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Exits with e.Cancel still False, so the grid removes the row.
                    Dim Hapus As DialogResult = MessageBox.Show("Data Entry " & GridMasuk.ActiveRow.Cells("Nama").Text & MsgJntHps, MsgBoxBox)
                    Exit Sub
                End If
                e.Cancel = True
                '***Jika Stok Kurang Tdk Bisa Hapus
                Dim Kurang As DialogResult = MessageBox.Show(MsgGgHps & Format(Stok, "Standard"), MsgBoxBox)
                ''jika rec 0 ,,bisa delet
            End If
        Else
            ' Answering No keeps the row.
            e.Cancel = True
        End If
    End Sub
End Class
