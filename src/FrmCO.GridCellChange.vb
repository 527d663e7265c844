' Reacts to edits in the GrdCO grid's active row. A committed change first updates the flag in
' cell 0 and may enable the toolbar's Del tool, depending on the form state fields and
' FunctionName. The edited column's index then picks the follow-up: a unit lookup through PUnit
' and DTProd, a discount recalculation through mcn.F_Harga, or a phitung1 call with a mode string.
Imports System.Data.OleDb
Imports System.Data
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid.UltraGrid
Imports Infragistics.Win
Imports System.Data.SqlClient

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies F_Harga, which prices the discount cells from a code and a base amount.
    ''' </summary>
    Private mcn As New WELTEVIKTra
    Private mCboGKtr As New Infragistics.Win.UltraWinGrid.UltraCombo
    Dim StateFrm, StateFrmCO As Integer
    ' GrdCO's cells, by position.
    Const cKodePrdk As Integer = 0, cKodeBrg As Integer = 1, cKBrgKmsSat As Integer = 3, cdisNmon As Integer = 4
    Const cKodeSat As Integer = 4, cqty As Integer = 5, cKBrgKmsSatuan As Integer = 6, cUnit As Integer = 6
    Const chglux As Integer = 8, cDisKo As Integer = 9, cDisper As Integer = 10, cKBrgKmsnPPn As Integer = 12
    Const cDisNmKo As Integer = 13, cDisNominal As Integer = 14, cNamaSat As Integer = 0
    Private FunctionName As String

    Private Sub GrdCO_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdCO.CellChange
        If e.Cell.DataChanged = True Then
            ' If the cell 0 flag is False, Del is enabled only when StateFrm is 1 and no add is in
            ' progress. Otherwise, when StateFrmCO is 1, the flag is cleared first.
            If GrdCO.ActiveRow.Cells(cKodePrdk).Value = False Then
                If StateFrm = 1 And FunctionName <> "TbBr_Add" Then
                    TBarMgr.Tools("Del").SharedProps.Enabled = True
                End If
            ElseIf StateFrmCO = 1 And FunctionName <> "TbBr_Add" Then
                GrdCO.ActiveRow.Cells(cKodePrdk).Value = False
                TBarMgr.Tools("Del").SharedProps.Enabled = True
            End If
            Select Case e.Cell.Column.Index
                Case cqty, cKBrgKmsSatuan
                    PUnit(GrdCO.ActiveRow.Cells(cKodeBrg).Text.Trim)


                    Try
                        If DTProd.Rows.Count > 0 Then
                            ' Only the first DTProd row is read, with cNamaSat (0) and cKodeSat
                            ' (4) used as DataTable column indexes.
                            GrdCO.ActiveRow.Cells(cUnit).Value = DTProd.Rows(0)(cNamaSat)
                            GrdCO.ActiveRow.Cells(cKodeSat).Value = DTProd.Rows(0)(cKodeSat)
                        End If
                    Catch ex As Exception

                    End Try
                Case cDisKo
                    Try
                        ' Commits the pending edit so the new discount code is read before
                        ' pricing.
                        GrdCO.UpdateData()
                        ' For example, a quantity of 5 and a price of 2000 pass 10000 to F_Harga,
                        ' and that result is multiplied by cell 4.
                        GrdCO.ActiveRow.Cells(cDisNmKo).Value = (mcn.F_Harga(GrdCO.ActiveRow.Cells(cDisKo).Text, CDec(GrdCO.ActiveRow.Cells(cqty).Value * GrdCO.ActiveRow.Cells(chglux).Value), "Harga")) * GrdCO.ActiveRow.Cells(cdisNmon).Value
                        GrdCO.ActiveRow.Cells(cDisNominal).Value = (mcn.F_Harga(GrdCO.ActiveRow.Cells(cDisKo).Text, CDec(GrdCO.ActiveRow.Cells(cqty).Value * GrdCO.ActiveRow.Cells(chglux).Value), "Nominal"))
                    Catch ex As Exception

                    End Try

                    phitung1("Rupiah")
                Case cDisNmKo
                    Try
                        ' If mCboGKtr has no active row, the exception is caught and no
                        ' recalculation follows.
                        GrdCO.ActiveRow.Cells(cDisKo).Value = mCboGKtr.ActiveRow.Cells(0).Text
                        If GrdCO.ActiveRow.Cells(cDisNmKo).Value > 0 Then
                            GrdCO.ActiveRow.Cells(cDisNominal).Value = (mcn.F_Harga(GrdCO.ActiveRow.Cells(cDisKo).Text, CDec(GrdCO.ActiveRow.Cells(cqty).Value * GrdCO.ActiveRow.Cells(chglux).Value), "Harga")) * GrdCO.ActiveRow.Cells(cdisNmon).Value
                            GrdCO.ActiveRow.Cells(cDisNominal).Value = (mcn.F_Harga(GrdCO.ActiveRow.Cells(cDisKo).Text, CDec(GrdCO.ActiveRow.Cells(cqty).Value * GrdCO.ActiveRow.Cells(chglux).Value), "Nominal"))
                        End If
                    Catch ex As Exception

                    End Try
                ' Each of these columns only delegates to phitung1 with its own mode string.
                Case cDisper
                    phitung1("Tambah")
                Case cKBrgKmsSat
                    phitung1("Persen")
                Case cKBrgKmsnPPn
                    phitung1("PPn")
            End Select
        End If
    End Sub
End Class
