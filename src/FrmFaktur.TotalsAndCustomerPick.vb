' Recomputes an invoice's totals from its grid and finds the salesperson for a customer that is
' typed or picked in CboCus. phitung1 limits the active row's quantity to the stock fields and
' adds up NilaiBarang. It then derives the total, discount, grand total, tax, tax copy and payable
' amount in that order, each step reading the field written just before it. The customer handlers
' look up msdtb_SH by the combo text and set miIdSalesP from the first match. They may also enable
' CmdUbah or call FTampilSJ. The salesperson they set decides whether phitung1 copies PPN into
' CEdtPPNB.
Partial Public Class FrmFaktur
    Inherits System.Windows.Forms.Form

#Region "Field"
    Private mstate As Boolean
    Private msdtb_SH As DataTable = FTabelSH()
    ' Packaging kinds, the two tax factors, and the access kinds that let a customer pick enable
    ' saving.
    Private Class Kemasan
        Public Const SATUAN As Integer = 1, KECIL As Integer = 2
    End Class
    Private Class KlmpkTipeAskes
        Public Const KDO As Integer = 1
    End Class
    ''' <summary>
    ''' For "T" transactions phitung1 picks between sabtu (1.11) and senin (1.1) by weekday.
    ''' DayOfWeek.Sunday is 0, so only Sunday uses senin, and Monday to Saturday use sabtu.
    ''' </summary>
    Dim sabtu As Decimal = 1.11D, senin As Decimal = 1.1D
    Dim mGTipeAskes, mGTipeUnit As Integer
    Private msKdNmBrg As String
    Private msKdSatuan As String
    Private msJenTrans As String
    ''' <summary>
    ''' The Enter path sets this to 0 before the lookup, so it stays 0 when no row matches. phitung1
    ''' treats 0 as the case that fills CEdtPPNB.
    ''' </summary>
    Private miIdSalesP As Integer

    ' The customers' salespersons the customer pick looks up (IdCustomer, IdSalesP, NamaSalesP).
    Private Shared Function FTabelSH() As DataTable
        Dim dtb As New DataTable
        dtb.Columns.Add("IdCustomer")
        dtb.Columns.Add("IdSalesP")
        dtb.Columns.Add("NamaSalesP")
        Return dtb
    End Function
#End Region

#Region "Control Procedure"
    Public Sub phitung1()
        ' UpdateData commits the pending cell edit first, so the reads below see it. Any
        ' exception, such as there being no active row, is swallowed: fields written before the
        ' failure keep their new values and the rest keep their old ones.
        GridFak.UpdateData()
        Dim lRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim ldblTotal As Decimal
        Try
            If GridFak.ActiveRow.Cells("IdKemasan").Value = Kemasan.SATUAN Then

                ' SATUAN rows can take only JmlSP. For example, Jumlah 10 with JmlSP 6 sets
                ' KetStok to 6, so JumlahBarang becomes 4.
                If GridFak.ActiveRow.Cells("Jumlah").Value > GridFak.ActiveRow.Cells("JmlSP").Value Then
                    GridFak.ActiveRow.Cells("KetStok").Value = GridFak.ActiveRow.Cells("JmlSP").Value
                    Dim ldlgRes As DialogResult = MessageBox.Show("Pengambilan " & GridFak.ActiveRow.Cells("NamaBrg").Value & " Sebanyak " & GridFak.ActiveRow.Cells("KetStok").Value)
                End If

            ElseIf GridFak.ActiveRow.Cells("IdKemasan").Value = Kemasan.KECIL Then

                ' For KECIL the available amount is JmlSP plus the current KetStok. When Jumlah
                ' exceeds it, both are folded into KetStok and JmlSP is zeroed. A repeat call then
                ' compares against the same sum, so KetStok does not keep growing.
                If GridFak.ActiveRow.Cells("Jumlah").Value > GridFak.ActiveRow.Cells("JmlSP").Value + GridFak.ActiveRow.Cells("KetStok").Value Then
                    GridFak.ActiveRow.Cells("KetStok").Value = GridFak.ActiveRow.Cells("JmlSP").Value + GridFak.ActiveRow.Cells("KetStok").Value
                    GridFak.ActiveRow.Cells("JmlSP").Value = 0

                    Dim ldlgRes As DialogResult = MessageBox.Show("Pengambilan " & GridFak.ActiveRow.Cells("NamaBrg").Value & " Sebanyak " & GridFak.ActiveRow.Cells("KetStok").Value)
                End If

            End If

            ' If neither cap fired, KetStok keeps whatever value it already had.
            GridFak.ActiveRow.Cells("JumlahBarang").Value = GridFak.ActiveRow.Cells("Jumlah").Value - GridFak.ActiveRow.Cells("KetStok").Value

            For Each lRow In GridFak.Rows
                ' Only rows with a positive Jumlah count toward the total.
                If lRow.Cells("Jumlah").Value > 0 Then
                    ldblTotal = ldblTotal + lRow.Cells("NilaiBarang").Value
                End If
            Next
            ' For example, NilaiBarang summing to 111000 on a Tuesday gives a total of 111000 /
            ' 1.11 = 100000. On a Sunday it is divided by 1.1 instead.
            If msJenTrans = "T" Then
                If DtpTgl.Value.DayOfWeek >= DayOfWeek.Monday Then
                    CEdtTotal.Value = ldblTotal / sabtu
                Else
                    CEdtTotal.Value = ldblTotal / senin
                End If
            Else
                CEdtTotal.Value = ldblTotal
            End If

            ' Both values must be positive, and VB's And evaluates both sides. CEdtDisc is a
            ' percentage: a total of 100000 at 10 gives CEdtDiscA 10000 and CEdtGTotal 90000.
            If CEdtDisc.Value > 0 And CEdtTotal.Value > 0 Then
                CEdtDiscA.Value = CEdtTotal.Value * (CEdtDisc.Value / 100)
            Else
                CEdtDiscA.Value = 0
            End If

            CEdtGTotal.Value = CEdtTotal.Value - CEdtDiscA.Value

            CEdtPPN.Value = 0
            CEdtPPNB.Value = 0
            ' PPN is GTotal multiplied by the whole factor. Continuing the example, 90000 on a
            ' Tuesday gives 99900 and CEdtBayar 189900. Outside "T" both tax fields stay 0.
            If msJenTrans = "T" Then
                If DtpTgl.Value.DayOfWeek >= DayOfWeek.Monday Then
                    CEdtPPN.Value = CEdtGTotal.Value * sabtu
                Else
                    CEdtPPN.Value = CEdtGTotal.Value * senin
                End If
            End If

            If miIdSalesP = 0 Then
                CEdtPPNB.Value = CEdtPPN.Value
            End If

            CEdtBayar.Value = CEdtGTotal.Value + CEdtPPN.Value

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Control Event"
    ''' <summary>
    ''' Despite its name, this handles CboCus. Pressing Enter with mstate cleared only moves focus
    ''' to TBoxKet.
    ''' </summary>
    Private Sub CboSales_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboCus.KeyUp
        ' ketika tekan enter
        Select Case e.KeyCode
            Case Keys.Enter
                If mstate Then
                    Dim cIdCustomer As String = ""
                    miIdSalesP = 0
                    Dim dRow() As DataRow
                    ' Single quotes are doubled so the DataTable filter reads them literally. The
                    ' sort makes the first row the one with the alphabetically first NamaSalesP.
                    dRow = msdtb_SH.Select("IdCustomer = '" & CboCus.Text.Replace("'", "''") & "'", "NamaSalesP ASC")
                    For Each row As DataRow In dRow
                        cIdCustomer = row("IdCustomer")
                        miIdSalesP = CInt(row("IdSalesP"))
                        Exit For
                    Next

                    ' A missing match, or FTampilSJ returning True, clears the form and returns
                    ' focus to the combo. Otherwise focus moves to TBoxKet.
                    If cIdCustomer.Trim <> "" Then
                        If FTampilSJ(cIdCustomer) = True Then
                            PClear()
                            CboCus.Focus()
                            Exit Sub
                        End If
                    Else
                        PClear()
                        CboCus.Focus()
                        Exit Sub
                    End If
                End If
                TBoxKet.Focus()
                Exit Sub
            Case Else
                ' For keys other than Enter, the lookup runs only once the combo holds more than
                ' seven rows, and Exit For limits it to the first match.
                If CboCus.Rows.Count > 7 Then
                    Dim dRow() As DataRow
                    dRow = msdtb_SH.Select("IdCustomer = '" & CboCus.Text.Replace("'", "''") & "'", "NamaSalesP ASC")
                    For Each row As DataRow In dRow
                        ' If msKdSatuan equals the row's IdSalesP, nothing changes.
                        If msKdSatuan <> row("IdSalesP") Then
                            ' CmdUbah is enabled either when mGTipeAskes is KDO and mstate is set,
                            ' or when mGTipeUnit is KDO, mstate is cleared and msKdNmBrg is not
                            ' empty. Only in the mstate case are the salesperson and FTampilSJ
                            ' applied.
                            If (mGTipeAskes = KlmpkTipeAskes.KDO And mstate) Or (mGTipeUnit = KlmpkTipeAskes.KDO And mstate = False And msKdNmBrg <> "") Then
                                TBarMgr.Tools("CmdUbah").SharedProps.Enabled = True
                                If mstate Then
                                    miIdSalesP = CInt(row("IdSalesP"))
                                    If FTampilSJ(CStr(row("IdCustomer"))) = True Then
                                        PClear()
                                        CboCus.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                        Exit For
                    Next
                End If
        End Select
    End Sub

    Private Sub CboSales_RowSelected(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CboCus.RowSelected
        ' This applies the same rules as the key path. Focus ends on TBoxKet unless FTampilSJ
        ' returns True.
        If CboCus.Rows.Count > 7 Then
            Dim dRow() As DataRow
            dRow = msdtb_SH.Select("IdCustomer = '" & CboCus.Text.Replace("'", "''") & "'", "NamaSalesP ASC")
            ' Only the first matching row is considered, as on the Enter path, so miIdSalesP
            ' takes the alphabetically first NamaSalesP.
            For Each row As DataRow In dRow
                If msKdSatuan <> row("IdSalesP") Then
                    If (mGTipeAskes = KlmpkTipeAskes.KDO And mstate) Or (mGTipeUnit = KlmpkTipeAskes.KDO And mstate = False And msKdNmBrg <> "") Then
                        TBarMgr.Tools("CmdUbah").SharedProps.Enabled = True
                        If mstate Then
                            miIdSalesP = CInt(row("IdSalesP"))
                            If FTampilSJ(CStr(row("IdCustomer"))) = True Then
                                PClear()
                                CboCus.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                Exit For
            Next
        End If
        TBoxKet.Focus()
    End Sub
#End Region

End Class
