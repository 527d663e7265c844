' Handles deleting a row from the production grid and mirrors that deletion in the MySQL database.
' The user must pass a permission check and confirm a prompt. Database and stock work happen only
' for rows marked "BAHAN". For those rows, one batched command removes the production detail line,
' and for "tegang" jobs also the matching cash/bank header and detail rows. The stock update runs
' only after that command succeeds.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    Dim DB As New WELTEVIK
    Dim DK As New WELTEVIKTra
    ''' <summary>
    ''' KasKecil starts at 1, and a value of 0 blocks every deletion below. KodeTransKK and
    ''' NoBuktiKK are bound as key parameters when the linked cash/bank rows are removed.
    ''' </summary>
    Dim KasKecil As Integer = 1, KodeTransKK As String = "", NoBuktiKK As String = ""
    Dim Sqlstr As String
    Dim sCom As MySqlCommand
    ''' <summary>
    ''' DTransaksi is searched by location name to find the warehouse code passed to the stock
    ''' update.
    ''' </summary>
    Dim DTransaksi As New DataTable
    Dim sKodeBrg As String

#Region "Grid"
    Private Sub GridPH_BeforeRowsDeleted(ByVal sender As Object, ByVal e As BeforeRowsDeletedEventArgs) Handles GridPH.BeforeRowsDeleted
        ' Turns off the grid's built-in confirmation so only the custom prompt below is shown.
        e.DisplayPromptMsg = False
        ' Deletion goes ahead only when KasKecil is nonzero and sKodeBrg equals "USER ADMIN". If
        ' either check fails, the deletion is cancelled with no message.
        If KasKecil = 0 Or sKodeBrg <> "USER ADMIN" = True Then
            e.Cancel = True
        Else
            Dim Hh As New DialogResult
            Hh = MessageBox.Show("HAPUS DATA PRODUKSI : " & GridPH.ActiveRow.Cells("Produksi").Value & ", ARE YOU SURE?" _
                                 , "KONFIRMASI", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

            If Hh = DialogResult.OK Then
                Dim NoProduksi As Integer
                Dim BoBAhan As Integer
                Dim ConH As MySqlConnection
                Dim KKReal As Boolean

                Dim KodeLok As String

                If GridPH.ActiveRow.Cells("Keterangan").Value = "BAHAN" Then
                    ConH = New MySqlConnection
                    NoProduksi = Integer.Parse(TBoxNo.Text)
                    BoBAhan = GridPH.ActiveRow.Cells("Produksi").Value
                    KodeLok = ""
                    ' Single quotes are doubled so a location name containing one stays a valid
                    ' filter literal. Matches are sorted by nourut and only the first match's
                    ' kodegudang is kept, so KodeLok stays empty when nothing matches.
                    Dim result As DataRow() = DTransaksi.Select("Lokasi='" + CBoLok1.Text.Trim.Replace("'", "''") + "'", "nourut")
                    For i As Integer = 0 To result.Length - 1
                        KodeLok = CStr(result(i)("kodegudang"))
                        Exit For
                    Next

                    ConH = DB.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                    Try
                        ConH.Open()
                        ' The grid's Produksi cell value is used as the Baris line number, while
                        ' the @Produksi parameter carries KodeCabang instead.
                        Sqlstr = "Delete From IProduksiD " & _
                                      "Where Produksi=@Produksi and " & _
                                      "NoProduksi=" & NoProduksi & " and Baris=" & BoBAhan & ";"

                        ' For "tegang" jobs, the header and detail cash/bank deletes are appended
                        ' to the same batch, so every statement runs in the single ExecuteNonQuery
                        ' call below.
                        If CBoJenis.Text.ToLower = "tegang" Then
                            Sqlstr = Sqlstr & _
                                  "Delete From if_TrKasBank " & _
                                  "Where KodeTrans=@KodeTrans and NoTransaksi=@NoTransaksi and " & _
                                  "NoBPrg=@NoBPrg and Produksi=@Produksi and NoSPK=" & Integer.Parse(TboxSPK.Text) & " and " & _
                                  "KodeBayar=@KodeBayar;"
                            Sqlstr = Sqlstr & _
                                  "Delete From if_TrKasBankD " & _
                                  "Where KodeTrans=@KodeTrans and NoTransaksi=@NoTransaksi and " & _
                                  "Jumlah=@Jumlah and Produksi=@Produksi and NoSPK=" & Integer.Parse(TboxSPK.Text) & " and " & _
                                  "KodeBayar=@KodeBayar and Seri=@Seri;"
                        End If

                        KKReal = False
                        sCom = New MySqlCommand(Sqlstr, ConH)
                        sCom.Parameters.AddWithValue("@Produksi", KodeCabang)
                        sCom.Parameters.AddWithValue("@KodeTrans", KodeTransKK)
                        sCom.Parameters.AddWithValue("@NoTransaksi", NoBuktiKK)
                        sCom.Parameters.AddWithValue("@NoBPrg", CStr(GridPH.ActiveRow.Cells("Produksi").Value))
                        ' Jumlah must equal good plus rejected quantity for the detail row to
                        ' match. For example, 90 good and 10 rejected give 100.
                        sCom.Parameters.AddWithValue("@Jumlah", TBoxBagus.Value + TBoxReject.Value)
                        sCom.Parameters.AddWithValue("@KodeBayar", GridPH.ActiveRow.Cells("Kode").Text)
                        sCom.Parameters.AddWithValue("@Seri", GridPH.ActiveRow.Cells("Seri").Text)
                        Dim nRowAffected1 As Integer = sCom.ExecuteNonQuery
                        ' Set only after the batch runs without an exception, so the stock update
                        ' below is skipped when the delete fails.
                        KKReal = True
                    Catch ex As Exception
                        Dim HH2 As New DialogResult
                        HH2 = MessageBox.Show("KONEKSI DATABASE SERVER BERMASALAH : " + ex.Message)
                        ' Cancelling keeps the row in the grid when the database delete fails, so
                        ' the grid and database stay in step.
                        e.Cancel = True
                    End Try
                    ConH.Close()

                    If KKReal = True Then
                        DK.StokUpd(KodeCabang, KodeLok, GridPH.ActiveRow.Cells("Kode").Text, GridPH.ActiveRow.Cells("Seri").Text, GridPH.ActiveRow.Cells("Satuan Terkecil").Text, CDec(GridPH.ActiveRow.Cells("Qty").Value), CDec(GridPH.ActiveRow.Cells("Fisik").Value))
                    End If
                    ' Disabled whether the delete succeeded or failed.
                    TBarMgr.Tools("Delete").SharedProps.Enabled = False
                End If
            Else
                e.Cancel = True
            End If
        End If
    End Sub

#End Region
End Class
