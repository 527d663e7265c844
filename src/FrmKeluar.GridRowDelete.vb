Imports MySql.Data.MySqlClient
Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    Dim Utbj As New WELTEVIK
    Dim tra As New WELTEVIKTra
    Dim Hapus_sts As Integer = 1, Tgl_Skr As Date = Now
    Dim Squery As String
    Dim Jenis As String
    Private Sub GridKeluar_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridKeluar.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        ' When deletion is switched off or Jenis is "Keluar", the selected rows leave the grid
        ' with no prompt and no database change.
        If Hapus_sts = 0 Or Jenis = "Keluar" Then
            e.Cancel = 0
            Exit Sub
        End If
        ' Column 5 of the active row names the item in the confirmation message.
        Dim Open As DialogResult = MessageBox.Show("hapus " & GridKeluar.ActiveRow.Cells(5).Value & "?", "Hapus Data Keluar", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If Open = Windows.Forms.DialogResult.Cancel Then
            ' Cancelling keeps the rows in the grid.
            e.Cancel = 1
        Else
            ' Only rows whose column 0 equals 1 are removed from the database. Other confirmed
            ' rows leave the grid alone.
            If GridKeluar.ActiveRow.Cells(0).Value = 1 Then
                Dim cnT As New MySqlConnection
                Dim id_surat As Integer = Integer.Parse(TBoxNo.Text)
                Dim id_brg As Integer = GridKeluar.ActiveRow.Cells(12).Value
                Dim isUpd As Boolean = Nothing
                Dim surat_lain As Integer
                Dim surat_po As Integer
                ' F_con builds the connection from the shared server, user, password and database
                ' settings.
                cnT = Utbj.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    cnT.Open()
                    ' All statements go into one batch and run in a single ExecuteNonQuery, so the
                    ' delete and the stock reversals travel together.
                    Squery = "DELETE FROM tbKeluar WHERE kode=@kode and id_surat=@id_surat and id_brg=@id_brg;"
                    ' The two types differ only in the lokasi they write. Any other type runs the
                    ' delete alone.
                    If CBoJenis.Text.ToLower = "lain-lain" Then
                        surat_lain = Integer.Parse(TBoxNo1.Text)
                        ' The deleted quantity is taken back from jml_keluar. For example, 10 with
                        ' a row quantity of 3 becomes 7.
                        Squery = Squery + " UPDATE tbStok SET tgl_ubah=@tgl, user_ubah=@user, lokasi='lain-lain', jml_keluar=jml_keluar-@jml WHERE kode=@kode and id_surat=@surat_lain and id_brg=@id_brg;"
                        surat_po = Integer.Parse(TBoxPO.Text)
                        Squery = Squery + " UPDATE tbPODt SET tgl_ubah=@tgl, user_ubah=@user, lokasi='lain-lain', jml_keluar=jml_keluar-@jml WHERE kode=@kode and id_surat=@surat_po and no_po=@no_po"
                    End If
                    If CBoJenis.Text.ToLower = "masuk ke rak" Then
                        surat_lain = Integer.Parse(TBoxNo1.Text)
                        Squery = Squery + " UPDATE tbStok SET tgl_ubah=@tgl, user_ubah=@user, lokasi='rak', jml_keluar=jml_keluar-@jml WHERE kode=@kode and id_surat=@surat_lain and id_brg=@id_brg;"
                        surat_po = Integer.Parse(TBoxPO.Text)
                        Squery = Squery + " UPDATE tbPODt SET tgl_ubah=@tgl, user_ubah=@user, lokasi='rak', jml_keluar=jml_keluar-@jml WHERE kode=@kode and id_surat=@surat_po and no_po=@no_po"
                    End If
                    cmd = New MySqlCommand(Squery, cnT)
                    cmd.Parameters.AddWithValue("@kode", KodeCabang)
                    cmd.Parameters.AddWithValue("@id_surat", id_surat)
                    cmd.Parameters.AddWithValue("@id_brg", id_brg)
                    cmd.Parameters.AddWithValue("@tgl", Tgl_Skr)
                    cmd.Parameters.AddWithValue("@user", Ps_User)
                    ' Column 8 of the grid row holds the quantity for every reversal.
                    cmd.Parameters.AddWithValue("@jml", GridKeluar.ActiveRow.Cells(8).Value)
                    cmd.Parameters.AddWithValue("@surat_lain", surat_lain)
                    cmd.Parameters.AddWithValue("@surat_po", surat_po)
                    cmd.Parameters.AddWithValue("@no_po", GridKeluar.ActiveRow.Cells(19).Text)
                    Dim kcom = cmd.ExecuteNonQuery
                    ' Reached only if the parses and the command succeeded. A failure goes to Catch
                    ' with isUpd still False, so StokUpd is skipped.
                    isUpd = True
                Catch ex As Exception
                    MessageBox.Show("System Error: " & ex.Message)
                    ' On failure the rows stay in the grid, matching the unchanged database.
                    e.Cancel = 1
                End Try
                cnT.Close()
                If isUpd Then
                    tra.StokUpd(KodeCabang, GridKeluar.ActiveRow.Cells(6).Text, GridKeluar.ActiveRow.Cells(18).Text, GridKeluar.ActiveRow.Cells(15).Text, GridKeluar.ActiveRow.Cells(7).Text, GridKeluar.ActiveRow.Cells(8).Value, GridKeluar.ActiveRow.Cells(9).Value)
                End If
                ' Toolbar tool 2 is disabled after every database-backed attempt, whether it
                ' succeeded or failed.
                TBarMgr.Tools(2).SharedProps.Enabled = False
            End If
        End If
    End Sub

End Class
