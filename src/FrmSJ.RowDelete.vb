' Deletes a delivery-note line from the grid and rolls its effects back in MySQL. A single
' handler, which runs before the grid removes rows, does all the work. It confirms the delete,
' then returns stock and the order's remaining quantities when the line is stock-tracked. It then
' removes the detail line, recomputes the note total from the rows still in the grid and writes it
' back. It shares the connection settings, KodeCabang and the MTra helpers, and keeps its
' order-table name and running amounts in form fields.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ' The row delete's state: modal rights, access code, the order table, its command, and the
    ' note's amounts and invoice flag.
    Dim bModal As Boolean = True
    Dim KodeAkses As String = ""
    Dim TblTrn As String = "SuratJalan2"
    Dim ComLoad As MySqlCommand
    ''' <summary>
    ''' Rupi collects the recomputed total. mPot goes in as a percentage and is overwritten with the
    ''' discount amount.
    ''' </summary>
    Dim Rupi, mRupi, mPot As Decimal
    Dim mFaktur As String = ""

    Private Sub GridSJ_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridSJ.BeforeRowsDeleted
        ' The grid's own prompt is suppressed because the handler shows its own Yes/No question
        ' below.
        e.DisplayPromptMsg = False
        ' If modal rights are off or the access code is SYS, the delete is cancelled and the grid
        ' keeps the row.
        If bModal = False Or KodeAkses = "SYS" Then
            e.Cancel = True
            Exit Sub
        End If
        Dim bs As Windows.Forms.DialogResult = MessageBox.Show("Apa Anda Yakin Menghapus Isi Surat Jalan : " & GridSJ.ActiveRow.Cells("NNO").Value & " ?", "Hapus SJ", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If bs = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If
        Dim nono As Integer
        Dim sk As Integer
        Dim bUpdStk As Boolean = False
        ' Database work runs only when the active row's NQty is zero. Any other row is removed
        ' from the grid without touching the database.
        If GridSJ.ActiveRow.Cells("NQty").Value = 0 Then
            Dim Cnn As New MySqlConnection
            nono = Integer.Parse(TBoxNo.Text)
            sk = GridSJ.ActiveRow.Cells("NSK").Value
            Dim IdBrg As String = ""
            Cnn = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                Cnn.Open()
                Dim Dat As MySqlDataReader
                ' Lines with NStk = 1 are stock-tracked, so their stock and the order's Sisa must
                ' be reversed before the line goes.
                If GridSJ.ActiveRow.Cells("NStk").Value = 1 Then
                    Dim bUpdate As Boolean
                    bUpdStk = False
                    bUpdate = False
                    Str = "select * from SuratJalan3 where Kode_Perush=@Kode and NID_SJual3=" & nono
                    ComLoad = New MySqlCommand(Str, Cnn)
                    ComLoad.Parameters.AddWithValue("@Kode", KodeCabang)
                    Dat = ComLoad.ExecuteReader
                    Dim StrDet As String
                    Dim kodeBaris, xID, ket, satuanBaris As String
                    Dim qtyBaris, hargaBaris As Decimal
                    Dim ParDet As New List(Of MySqlParameter)
                    StrDet = ""
                    Do While Dat.Read
                        xID = IIf(IsDBNull(Dat("NID")), "", Dat("NID"))
                        kodeBaris = IIf(IsDBNull(Dat("NKode")), "", Dat("NKode"))
                        ket = IIf(IsDBNull(Dat("Ket")), "", Dat("Ket"))
                        qtyBaris = IIf(IsDBNull(Dat("NQty")), 0, Dat("NQty"))
                        satuanBaris = IIf(IsDBNull(Dat("NSatuan")), "", Dat("NSatuan"))
                        hargaBaris = IIf(IsDBNull(Dat("NHargaJ")), 0, Dat("NHargaJ"))
                        IdBrg = IIf(IsDBNull(Dat("NPoint")), "", Dat("NPoint"))
                        MTra.StokUpd(KodeCabang, IdBrg, kodeBaris, ket, satuanBaris, hargaBaris, qtyBaris)
                        ' Each detail row adds three parameters, so suffixes step by three. The
                        ' first row uses @Qty0/@ID0/@NKode0 and the second uses
                        ' @Qty3/@ID3/@NKode3, which keeps names unique in one batched command.
                        Dim nDet As String = CStr(ParDet.Count)
                        StrDet = StrDet & ";UPDATE " & SvrDB_ & "." & TblTrn & " SET Sisa=Sisa+@Qty" & nDet & " where Kode_Perush=@Kode and NID_Trn=@CO and NID=@ID" & nDet & " and NKode=@NKode" & nDet
                        ParDet.Add(New MySqlParameter("@Qty" & nDet, qtyBaris))
                        ParDet.Add(New MySqlParameter("@ID" & nDet, xID))
                        ParDet.Add(New MySqlParameter("@NKode" & nDet, kodeBaris))
                        bUpdate = True
                    Loop
                    ' The reader must be closed before another command runs on the same MySQL
                    ' connection.
                    Dat.Close()
                    If bUpdate = True Then
                        ' The StokUpd rows for this note are deleted, and every collected Sisa
                        ' update runs in the same batch, keyed by the order number in TBoxCO
                        ' through @CO.
                        Str = "DELETE FROM StokUpd where Kode_Perush=@Kode and NID_Trn=" & nono
                        Str += StrDet
                        ComLoad = New MySqlCommand(Str, Cnn)
                        ComLoad.Parameters.AddWithValue("@Kode", KodeCabang)
                        ComLoad.Parameters.AddWithValue("@CO", TBoxCO.Text)
                        ComLoad.Parameters.AddRange(ParDet.ToArray)
                        Dim iupdate = ComLoad.ExecuteNonQuery()
                    End If
                End If
                ' The note's line with this NSK is removed, and the row's quantity is added back
                ' to Sisa on the order line with the same NSK.
                Str = "Delete from SuratJalan3 where Kode_Perush=@Kode and NID_SJual3=" & nono & " and NSK=" & sk & ";"
                Str = Str & "UPDATE " & SvrDB_ & "." & TblTrn & " SET Sisa=Sisa+@Qty where Kode_Perush=@Kode and NID_Trn=" & Integer.Parse(TBoxCO.Text) & " and NSK=@NSK"
                ComLoad = New MySqlCommand(Str, Cnn)
                ComLoad.Parameters.AddWithValue("@Kode", KodeCabang)
                ComLoad.Parameters.AddWithValue("@Qty", GridSJ.ActiveRow.Cells("NQty").Value)
                ComLoad.Parameters.AddWithValue("@NSK", GridSJ.ActiveRow.Cells("NSK").Value)
                ComLoad.ExecuteNonQuery()
                Rupi = 0
                ' The total is rebuilt from the remaining rows, skipping blank codes and the row
                ' being deleted. For example, qty 2 × price 500 with NDisc 10 gives a subtotal of
                ' 1000 and adds 900.
                For Each g As UltraGridRow In GridSJ.Rows
                    If g.Cells("NKode").Value <> "" And sk <> g.Cells("NSK").Value Then
                        Dim SubTot As Decimal = 0
                        SubTot = g.Cells("NQty").Value * g.Cells("NHargaJ").Value
                        If g.Cells("NDisc").Value > 0 Then
                            Rupi += SubTot - SubTot * (g.Cells("NDisc").Value / 100)
                        Else
                            Rupi += SubTot
                        End If
                    End If
                Next
                If Rupi > 0 Then
                    If mRupi > 0 Then
                        ' The percentage becomes an amount. With Rupi 1000 and mPot 10, mPot
                        ' becomes 100 and Rupi becomes 900.
                        mPot = Rupi * (mPot / 100)
                        Rupi -= mPot
                    End If
                    ' An invoice flag of T raises the total by 10%, so 900 becomes 990.
                    If mFaktur = "T" Then
                        Dim bDay As Date = DtpTgl.Value
                        If bDay.ToString("yyyy") >= "2013" Then
                            Rupi = Rupi * 1.1
                        Else
                            Rupi = Rupi * 1.1
                        End If
                    End If
                End If

                Str = "UPDATE " & SvrDB_ & "." & TblTrn & " SET PotF=@Pot,Total=@Total"
                ' Safe-update mode is switched off for the session so that MySQL does not reject
                ' this UPDATE.
                Str = "SET SQL_SAFE_UPDATES=0;" & Str & " where Kode_Perush=@Kode and NID_Trn=" & nono & ";"
                ' The flag is set only after every earlier statement has succeeded, so the
                ' follow-up below runs only when the delete went through.
                bUpdStk = True
                ComLoad = New MySqlCommand(Str, Cnn)
                ComLoad.Parameters.AddWithValue("@Kode", KodeCabang)
                ComLoad.Parameters.AddWithValue("@Pot", mPot)
                ComLoad.Parameters.AddWithValue("@Total", Rupi)
                Dim ix = ComLoad.ExecuteNonQuery()
                ' When MTra.FDst reports a SuratJalan4 row for the order, its Status is reset to
                ' 0.
                If MTra.FDst("select * from SuratJalan4 where Kode_Perush='" & KodeCabang & "' and NID_SJual4=" & Integer.Parse(TBoxCO.Text) & " limit 1") Then
                    Str = "UPDATE SuratJalan4 SET Status=0 where Kode_Perush=@Kode and NID_SJual4=" & Integer.Parse(TBoxCO.Text) & ";"
                    ComLoad = New MySqlCommand(Str, Cnn)
                    ComLoad.Parameters.AddWithValue("@Kode", KodeCabang)
                    ComLoad.ExecuteNonQuery()
                End If

            Catch ex As Exception
                Dim Msg = MessageBox.Show("Error : " & ex.Message)
                ' On any database error, the message is shown and the grid keeps the row.
                e.Cancel = True
            End Try

            Cnn.Close()
            ' The stock helper is called once more with the deleted row's values, and then
            ' FCheckTotal runs for this note.
            If bUpdStk = True Then
                MTra.StokUpd(KodeCabang, GridSJ.ActiveRow.Cells("NStk").Text, GridSJ.ActiveRow.Cells("NKode").Text, GridSJ.ActiveRow.Cells("NSatuan").Text, GridSJ.ActiveRow.Cells("NSat").Text, GridSJ.ActiveRow.Cells("NQty").Value, GridSJ.ActiveRow.Cells("NQty").Value)
                Dim fg As Object = FCheckTotal(nono)
            End If
            ' SAVE is disabled after a zero-quantity delete.
            TBarMgr.Tools("SAVE").SharedProps.Enabled = False
        End If
    End Sub


End Class
