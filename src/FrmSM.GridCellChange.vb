' Reacts to edits in the GridSM grid. When a cell's data changes, it enables the Simpan tool in
' Add or Edit mode and zeroes Nominal on unchecked rows. It then dispatches by column index to the
' PUnit, P_total and PValStok helpers, or fills Kode and NmStok from the Dsm table or from CmbClu.
' Dsm, fmod and CmbClu are form-level fields, and fmod starts as "Add".
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports WIN
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports System.Math

Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    Dim Dsm As New DataTable
    Dim fmod As String = "Add"
    Dim Criteria As String
    Dim CmbClu As New Infragistics.Win.UltraWinGrid.UltraCombo

    Private Sub GridSM_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridSM.CellChange

        ' Only edits that actually changed the cell's data run the steps below.
        If e.Cell.DataChanged = True Then


            If GridSM.ActiveRow.Cells("Check").Value = True Then
                If fmod = "Add" Or fmod = "Edit" Then

                    Me.TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            Else
                ' Unchecking a row resets its Nominal to 0, so an unselected row carries no
                ' amount.
                If fmod = "Add" Or fmod = "Edit" Then


                    GridSM.ActiveRow.Cells("Nominal").Value = 0

                    Me.TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If



            End If


            ' Columns 1, 11, 13 and 17 pass the Qty cell text to PUnit.
            If e.Cell.Column.Index = 1 Or e.Cell.Column.Index = 11 Or e.Cell.Column.Index = 13 Or e.Cell.Column.Index = 17 Then
                PUnit(GridSM.ActiveRow.Cells("Qty").Text)
            End If


            If e.Cell.Column.Index = 1 Or e.Cell.Column.Index = 3 Then
                ' Any exception in the lookup is swallowed, so whichever cells were already set
                ' stay as they are.
                Try
                    If GridSM.ActiveRow.Cells("DaftarStok").Text.Trim = "" Then
                        If Dsm.Rows.Count > 0 Then
                            GridSM.ActiveRow.Cells("Kode").Value = Dsm.Rows(0)("Kode")
                            GridSM.ActiveRow.Cells("NmStok").Value = Dsm.Rows(0)("NmStok")
                        End If

                    Else
                        If Dsm.Rows.Count > 0 Then

                            Dim kurs As Boolean = False
                            ' DaftarStok text is matched as a substring of Kode, with single
                            ' quotes doubled to keep the filter valid, and matches are sorted
                            ' ascending. For example, "A1" matching "A10" and "BA1" picks "A10".
                            Dim dr() As DataRow = Dsm.Select("Kode like '%" & GridSM.ActiveRow.Cells("DaftarStok").Text.Trim.Replace("'", "''") & "%'", "Kode asc")
                            Dim i As Integer = 0
                            ' The loop exits on its first pass, so it only copies dr(0) when there
                            ' is at least one match.
                            While i < dr.Length
                                Dim rsd As DataRow = dr(i)
                                GridSM.ActiveRow.Cells("Kode").Value = rsd("Kode")
                                GridSM.ActiveRow.Cells("NmStok").Value = rsd("NmStok")
                                kurs = True
                                Exit While
                            End While

                            ' With no match, Kode and NmStok fall back to the first row of Dsm, as
                            ' they do when DaftarStok is blank.
                            If kurs = False Then
                                If Dsm.Rows.Count > 0 Then
                                    GridSM.ActiveRow.Cells("Kode").Value = Dsm.Rows(0)("Kode")
                                    GridSM.ActiveRow.Cells("NmStok").Value = Dsm.Rows(0)("NmStok")
                                End If

                            End If

                        End If

                    End If
                Catch ex As Exception
                End Try

            End If


            ' Column 20 recomputes totals in "Add" mode, and column 21 does so in "Ready" mode.
            If e.Cell.Column.Index = 20 Then
                P_total("Add")
            End If


            If e.Cell.Column.Index = 21 Then


                P_total("Ready")
            End If

            If e.Cell.Column.Index = 4 Then


                Try
                    ' NmStok is copied from the row selected in CmbClu, and the error is ignored
                    ' when that combo has no active row.
                    GridSM.ActiveRow.Cells("NmStok").Value = CmbClu.ActiveRow.Cells("NmStok").Text


                Catch ex As Exception

                End Try


            End If
            ' Stock values are recomputed last, after the lookups and totals above have updated
            ' the row.
            If e.Cell.Column.Index = 1 Or e.Cell.Column.Index = 11 Or e.Cell.Column.Index = 13 Or e.Cell.Column.Index = 17 Or e.Cell.Column.Index = 18 Or e.Cell.Column.Index = 19 Then
                PValStok()

            End If

        End If



    End Sub

End Class
