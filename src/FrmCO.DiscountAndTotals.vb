' Keeps an order's discount, tax and amount due in step with the editors, and turns on the Save
' tool after edits. Each key-up handler on the discount or down-payment editors calls phitung with
' the field just typed, so that field drives the other one. phitung then derives the grand total,
' the tax and the amount due, in that order. IsGudang picks which shared status gates Save:
' STSGudang alone, or STS plus a StSimpan value other than "01/01/0001".
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ' The order's status and its warehouse status ("I": being entered).
    Private Class CO
        ''' <summary>
        ''' Shared fields, so every open FrmCO reads and writes the same status.
        ''' </summary>
        Public Shared STS As Char = "I"c
        Public Shared STSGudang As Char = "I"c
    End Class

    Dim IsGudang As Boolean
    Dim StSimpan, StKet As String

    Private Sub TBoxKet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter seeds the first grid row only when the grid is empty: column 0 is 1,
                ' columns 1 to 4 are 0. The simulated Enter then goes to the now-active cell 1.
                If GrdCO.Rows.Count = 0 Then
                    GrdCO.Focus()

                    Dim Row As DataRow = DTCO.NewRow
                    Row.Item(0) = 1
                    Row.Item(1) = 0
                    Row.Item(2) = 0
                    Row.Item(3) = 0
                    Row.Item(4) = 0
                    DTCO.Rows.Add(Row)

                    GrdCO.Refresh()
                    GrdCO.Rows(0).Activate()
                    GrdCO.ActiveRow.Cells(1).Activate()
                    SendKeys.Send("{ENTER}")
                End If
            Case Else
                ' Save is enabled only when the remark differs from the stored StKet, so keys that
                ' change nothing leave it off.
                If TBoxKet.Text <> StKet Then
                    If IsGudang Then
                        If CO.STSGudang = "I"c Then
                            TBarMgr.Tools("Save").SharedProps.Enabled = True
                            Exit Sub
                        End If
                    Else
                        If CO.STS = "I"c And StSimpan <> "01/01/0001" Then
                            TBarMgr.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub CEdtTotal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CEdtTotal.ValueChanged
        ' An empty mode keeps the percentage and recomputes the amount from the new total.
        phitung("")
    End Sub

    Private Sub CEdtDisc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CEdtDisc.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter walks focus from Disc to DiscA to DP; Enter on DP does nothing.
                CEdtDiscA.Focus()
            Case Else
                phitung("Disc")
                If IsGudang Then
                    If CO.STSGudang = "I"c Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                Else
                    If CO.STS = "I"c And StSimpan <> "01/01/0001" Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub CEdtDiscA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CEdtDiscA.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CEdtDP.Focus()
            Case Else
                phitung("DiscA")
                If IsGudang Then
                    If CO.STSGudang = "I"c Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                Else
                    If CO.STS = "I"c And StSimpan <> "01/01/0001" Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub CEdtDP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CEdtDP.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
            Case Else
                phitung("")
                If IsGudang Then
                    If CO.STSGudang = "I"c Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                Else
                    If CO.STS = "I"c And StSimpan <> "01/01/0001" Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' strbaris "Disc" derives the amount from the percent, "DiscA" derives the percent from the
    ''' amount, and "" recomputes the amount. Example: total 1,000,000 and 10% gives 100,000 off,
    ''' grand total 900,000, tax 99,000 at 11%, and with DP 200,000 the amount due is 799,000.
    ''' </summary>
    Public Sub phitung(ByVal strbaris As String)
        Try
            Select Case strbaris
                Case ""
                    ' The amount becomes 0 unless both percent and total are positive.
                    If CEdtDisc.Value > 0 And CEdtTotal.Value > 0 Then
                        CEdtDiscA.Value = CEdtTotal.Value * (CEdtDisc.Value / 100)
                    Else
                        CEdtDiscA.Value = 0
                    End If
                Case "Disc"
                    CEdtDiscA.Value = CEdtTotal.Value * (CEdtDisc.Value / 100)
                Case "DiscA"
                    ' A zero total sets the percent to 0 rather than dividing by zero.
                    If CEdtTotal.Value > 0 Then
                        CEdtDisc.Value = (CEdtDiscA.Value / CEdtTotal.Value) * 100
                    Else
                        CEdtDisc.Value = 0
                    End If
            End Select
            CEdtGTotal.Value = CEdtTotal.Value - CEdtDiscA.Value
            CEdtPPN.Value = 0
            If RBtn3.Checked Then
                ' Fixed-width yyyyMMdd digits sort the same as dates, so comparing the strings
                ' orders the dates correctly.
                If DtpTgl.Value.ToString("yyyyMMdd") >= "20220401" Then
                    CEdtPPN.Value = CDec(CDbl(CEdtGTotal.Value) * 0.11)
                Else
                    CEdtPPN.Value = CDec(CDbl(CEdtGTotal.Value) * 0.1)
                End If
            End If
            ' The down payment is taken off after tax is added.
            CEdtBayar.Value = CEdtGTotal.Value + CEdtPPN.Value - CEdtDP.Value
            If Not IsGudang Then
                If CO.STS = "I"c And StSimpan <> "01/01/0001" Then
                    TBarMgr.Tools("Save").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
