' Reacts to two grid events. A click on an empty grid seeds one row and sends Enter after
' activating its column 3. Leaving edit mode replaces the cell value with an FBrw result, chosen
' by whether the lowercased CBoJenis text equals SoIn or SoOut, and may copy lskirim, lsterima and
' lsnilai into columns 13 to 15. It then marks the row for saving and, for columns 4 and 7,
' refills columns 3 and 5 from RSTemp after PUnit, then calls P_total and PValStok.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form
    Dim RSTemp As New DataTable
    ''' <summary>
    ''' SoIn and SoOut are compared with lowercased combo text, so they must stay lowercase to ever
    ''' match.
    ''' </summary>
    Dim SoIn As String = "so in", SoOut As String = "so out", ProdSo, ProdNonSo, ProdSoName2, ProdNonSoName2, NoSoIn, aaa, lskirim, lsterima, lsnilai As String, lsmode As Boolean
    ''' <summary>
    ''' SoNmPrdk opens a DataTable.Select filter; for a column 1 name O'Ring the built filter is
    ''' Nama='O''Ring'.
    ''' </summary>
    Dim NmAdd As String = "save", SoNmPrdk As String = "Nama='"
    ''' <summary>
    ''' The value "Lihat" stops edits from enabling the save tool.
    ''' </summary>
    Dim StatusForm As String

    Private Sub GridKeluar_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridKeluar.MouseClick
        If GridKeluar.Rows.Count = 0 Then
            Dim DRow As DataRow

            DRow = DTKeluar.NewRow
            ' Columns 4 and 7 start at zero; these are the two columns whose edits trigger the
            ' recalculation below.
            DRow(4) = 0
            DRow(7) = 0
            DTKeluar.Rows.Add(DRow)
            GridKeluar.Refresh()
            GridKeluar.Rows(0).Activate()
            GridKeluar.ActiveRow.Cells(3).Activate()
            SendKeys.Send("{ENTER}")


        End If
    End Sub
    Private Sub GridKeluar_BeforeExitEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridKeluar.BeforeExitEditMode
        Try
            Dim NKolom As Integer
            NKolom = GridKeluar.ActiveCell.Column.Index
            Select Case NKolom
                Case 0
                    If (CBoJenis.Text.ToLower = SoIn) = True Or (CBoJenis.Text.ToLower = SoOut) = True Then
                        GridKeluar.ActiveCell.Value = FBrw(ProdSo, GridKeluar.ActiveCell.Text)
                    Else
                        GridKeluar.ActiveCell.Value = FBrw(ProdNonSo, GridKeluar.ActiveCell.Text)
                    End If
                    ' Columns 0 and 1 copy the shared values only when aaa is non-empty and lsmode
                    ' is True.
                    If aaa <> "" And lsmode = True Then
                        GridKeluar.ActiveRow.Cells(13).Value = lskirim
                        GridKeluar.ActiveRow.Cells(14).Value = lsterima
                    End If
                Case 1
                    If (CBoJenis.Text.ToLower = SoIn) = True Or (CBoJenis.Text.ToLower = SoOut) = True Then
                        GridKeluar.ActiveCell.Value = FBrw(ProdSoName2, GridKeluar.ActiveCell.Text)
                    Else
                        GridKeluar.ActiveCell.Value = FBrw(ProdNonSoName2, GridKeluar.ActiveCell.Text)
                    End If
                    If aaa <> "" And lsmode = True Then
                        GridKeluar.ActiveRow.Cells(13).Value = lskirim
                        GridKeluar.ActiveRow.Cells(14).Value = lsterima
                    End If
                Case 2
                    GridKeluar.ActiveCell.Value = FBrw(NoSoIn, GridKeluar.ActiveCell.Text)
                    ' Column 2 copies when lsmode is False, the reverse of columns 0 and 1, and
                    ' writes column 15 only if lsnilai is numeric.
                    If lsmode = False Then
                        GridKeluar.ActiveRow.Cells(13).Value = lskirim
                        GridKeluar.ActiveRow.Cells(14).Value = lsterima
                        If IsNumeric(lsnilai) Then
                            GridKeluar.ActiveRow.Cells(15).Value = lsnilai
                        End If
                    End If
            End Select
            If GridKeluar.ActiveRow.DataChanged = True Then
                ' Column 16 acts as a flag. A row holding 0 needs the Kadd right, while any other
                ' value needs Kedit and is reset to 0, so later edits to that row take the Kadd
                ' branch.
                If GridKeluar.ActiveRow.Cells(16).Value = 0 Then
                    If RightsVar.Kadd And StatusForm <> "Lihat" Then
                        TBarMgr.Tools.Item(NmAdd).SharedProps.Enabled = True
                    End If
                ElseIf RightsVar.Kedit And StatusForm <> "Lihat" Then
                    GridKeluar.ActiveRow.Cells(16).Value = 0
                    TBarMgr.Tools.Item(NmAdd).SharedProps.Enabled = True
                End If
                If GridKeluar.ActiveCell.Column.Index = 4 Or GridKeluar.ActiveCell.Column.Index = 7 Then
                    PUnit(GridKeluar.ActiveRow.Cells(2).Text)

                    Try
                        If GridKeluar.ActiveRow.Cells(1).Text.Trim = "" Then
                            If RSTemp.Rows.Count > 0 Then
                                GridKeluar.ActiveRow.Cells(3).Value = RSTemp.Rows(0).Item(1)
                                GridKeluar.ActiveRow.Cells(5).Value = RSTemp.Rows(0).Item(2)
                            End If
                        Else
                            If RSTemp.Rows.Count > 0 Then
                                Dim jk As Boolean = False
                                ' Single quotes in the name are doubled so the Select filter
                                ' string stays well formed.
                                Dim CRows() As DataRow = RSTemp.Select(SoNmPrdk & GridKeluar.ActiveRow.Cells(1).Text.Trim.Replace("'", "''") & "'", "")
                                For Each Row As DataRow In CRows
                                    GridKeluar.ActiveRow.Cells(3).Value = Row(1)
                                    jk = True : Exit For
                                Next
                                ' With no name match, row 0 supplies both columns 3 and 5, whereas
                                ' a match sets only column 3.
                                If jk = False Then
                                    If RSTemp.Rows.Count > 0 Then
                                        GridKeluar.ActiveRow.Cells(3).Value = RSTemp.Rows(0).Item(1)
                                        GridKeluar.ActiveRow.Cells(5).Value = RSTemp.Rows(0).Item(2)
                                    End If
                                End If
                            End If


                        End If

                    Catch ex As Exception

                    End Try
                    P_total("Qty")
                    PValStok()
                End If
            End If
        Catch ex As Exception
            ' e.Cancel is never set, so the cell leaves edit mode even after an error.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
