' Keeps a purchase order form's money fields consistent and handles deleting a line from its grid.
' phitung1 recomputes the active grid row's line total from quantity and price, then sums every
' row with a KodeItem into CEdtTotal. phitung derives discount, grand total, tax and amount
' payable from CEdtTotal. Deleting a row first checks the user group, order status and accounting
' period and asks for confirmation. It then removes the line from trpurchasing_d and passes the
' order number to PsimpanHeader.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    Dim KK As New WELTEVIK
    Dim KONFIRMASI As String = "Konfirmasi"
    Dim ZStatus As Boolean
    Dim sSQL As String
    Dim Kmd As MySqlCommand
    ''' <summary>
    ''' The value "Pesan" blocks row deletion and stops phitung from enabling BtAktif.
    ''' </summary>
    Dim sStatus As String

    ''' <summary>
    ''' strbaris names the field that changed: "Dsk" and "Disc" recompute the discount amount from
    ''' the percentage, and "DiscA" recomputes the percentage from the amount; any other value goes
    ''' straight to the totals. Example: Total 1,000,000 with Disc 5 gives DiscA 50,000.
    ''' </summary>
    Public Sub phitung(ByVal strbaris As String)
        Try
            Select Case strbaris
                Case "Dsk"
                    If CEdtDisc.Value > 0 And CEdtTotal.Value > 0 Then
                        CEdtDiscA.Value = CEdtTotal.Value * (CEdtDisc.Value / 100)
                    Else
                        CEdtDiscA.Value = 0
                    End If
                Case "Disc"
                    ' Unlike "Dsk", this branch applies the formula without checking for positive
                    ' values.
                    CEdtDiscA.Value = CEdtTotal.Value * (CEdtDisc.Value / 100)
                Case "DiscA"
                    If CEdtTotal.Value > 0 Then
                        ' Example: DiscA 50,000 on Total 1,000,000 gives 5 percent; the Total
                        ' check avoids dividing by zero.
                        CEdtDisc.Value = CEdtDiscA.Value / CEdtTotal.Value * 100
                    Else
                        CEdtDisc.Value = 0
                    End If
            End Select
            CEdtGTotal.Value = CEdtTotal.Value - CEdtDiscA.Value
            ' Tax is added only when RBtn3 is checked, at ten percent of the discounted total:
            ' GTotal 950,000 gives PPN 95,000 and Bayar 1,045,000.
            CEdtPPN.Value = 0
            If RBtn3.Checked Then
                If DtpTgl.Value.ToString >= "12:00:00 AM" Then
                    CEdtPPN.Value = CEdtGTotal.Value * 0.1
                Else
                    CEdtPPN.Value = CEdtGTotal.Value * 0.1
                End If
            End If
            CEdtBayar.Value = CEdtGTotal.Value + CEdtPPN.Value
            ' BtAktif is enabled only when ZStatus is false, the group is Admin and the status is
            ' not "Pesan".
            If Not ZStatus Then
                If Ps_Group = "Admin" And sStatus <> "Pesan" Then
                    TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub phitung1(ByVal strbaris As String)
        ' Commits the cell being edited so the formulas below read its new value.
        GrdPO.UpdateData()
        Try
            Select Case strbaris
                Case "Jumlah"
                    ' Example: Jumlah 10 at Harga 25,000 gives Total 250,000.
                    GrdPO.ActiveRow.Cells("Total").Value = GrdPO.ActiveRow.Cells("Jumlah").Value * GrdPO.ActiveRow.Cells("Harga").Value
                Case "Harga"
                    GrdPO.ActiveRow.Cells("Total").Value = GrdPO.ActiveRow.Cells("Jumlah").Value * GrdPO.ActiveRow.Cells("Harga").Value
            End Select
            ' GTotal is the row's net amount that the loop below sums; here it simply equals
            ' Total.
            GrdPO.ActiveRow.Cells("GTotal").Value = GrdPO.ActiveRow.Cells("Total").Value

        Catch ex As Exception

        End Try
        ' The order total is rebuilt from every row's net amount even if the active row's
        ' calculation above failed. Rows with an empty KodeItem are skipped.
        Dim Total As Decimal
        For Each ro As Infragistics.Win.UltraWinGrid.UltraGridRow In GrdPO.Rows
            If ro.Cells("KodeItem").Text <> "" Then
                Total += ro.Cells("GTotal").Value
            End If
        Next
        CEdtTotal.Value = Total
    End Sub

    Private Sub GrdPO_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdPO.BeforeRowsDeleted
        ' The grid's own prompt is hidden because this handler shows its own confirmation.
        e.DisplayPromptMsg = False
        If Ps_Group = "User" Or sStatus = "Pesan" Then
            e.Cancel = True
        Else
            Dim Tr As New WELTEVIKTra
            ' Deletion is refused when the date's period differs from Periode_, unless F_Period
            ' returns "0".
            If Tr.F_Period(DtpTgl.Value) <> Periode_ And Tr.F_Period(DtpTgl.Value) <> "0" Then
                Dim pesan As DialogResult = MessageBox.Show("Maaf.. " & DtpTgl.Value & " telah menjadi history.")
                e.Cancel = True
            Else
                Dim pesan As DialogResult = MessageBox.Show("Yakin Akan Menghapus Order ID " & GrdPO.ActiveRow.Cells("ID_Item").Value & " ?", KONFIRMASI, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If pesan = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                ElseIf GrdPO.ActiveRow.Cells("ID_Item").Value = "" Then
                    Exit Sub
                Else

                    Dim IdPO As String
                    Dim IdItem As Integer
                    Dim Konek As New MySqlConnection
                    IdPO = TBoxNo.Text
                    IdItem = GrdPO.ActiveRow.Cells("ID_Item").Value
                    Konek = KK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    ' ar stays true only when the DELETE completes, so the header save and message
                    ' below are skipped when it raises.
                    Dim ar As Boolean = False
                    Try
                        Konek.Open()
                        ar = True
                        sSQL = "" & _
                            "DELETE FROM trpurchasing_d " & _
                            "WHERE ID_Trx = @IdTrx AND " & _
                            "ID_Item = @IdItem"
                        Kmd = New MySqlCommand(sSQL, Konek)
                        Kmd.Parameters.AddWithValue("@IdTrx", IdPO)
                        Kmd.Parameters.AddWithValue("@IdItem", IdItem.ToString())
                        Dim Kr As Integer = Kmd.ExecuteNonQuery
                    Catch myerror As Exception
                        ar = False
                        ' Cancelling keeps the row visible while the database still holds the
                        ' line.
                        e.Cancel = True
                        Dim pesan1 As DialogResult = MessageBox.Show("Maaf.. " + myerror.Message)
                    End Try
                    Konek.Close()
                    If ar = True Then
                        PsimpanHeader(IdPO)
                        pesan = MessageBox.Show("Berhasil menghapus Item " + GrdPO.ActiveRow.Cells("ID_Item").Text + " dalam Pemesanan ini.", KONFIRMASI)
                    End If
                    ' Runs whether or not the delete succeeded.
                    TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

End Class
