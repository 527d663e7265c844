' Keeps the order lines in the GrdCO grid consistent and handles deleting them. phitung1
' recomputes derived cells of the active row and the form total. A dropdown closing on column 7
' fills price cells. Deleting a row can ask for confirmation, then remove the row from two tables
' named with the Periode_ suffix, and call PSet and PsimpanHeader. Option Compare Text makes every
' string comparison below ignore case, including the empty-string checks and the strProv test.
Option Compare Text

Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    Private ObjKon As New WELTEVIK
    Private ObjKonT As New WELTEVIKTra
    ''' <summary>
    ''' When True, BeforeRowsDeleted lets the grid delete rows with no prompt and no database work.
    ''' </summary>
    Dim IsetAuOt As Boolean = False
    Private SqlKonT As String
    Private CmdTeksT As MySqlCommand
    Dim UCRkmbgn As New Infragistics.Win.UltraWinGrid.UltraCombo

    ''' <summary>
    ''' strbaris picks which cell to recompute, and any unmatched value falls to Case Else. Every
    ''' case then sets cell 11 to cell 3 minus cell 2 and rebuilds the total. The empty Catch means
    ''' an error at any step silently skips the steps after it, including the total.
    ''' </summary>
    Public Sub phitung1(ByVal strbaris As String)
        Dim jmlTOTAL As Decimal
        ' Commits any pending cell edit so the values read below match what was typed.
        GrdCO.UpdateData()
        Try
            Select Case strbaris
                Case "GrdCO"
                    If GrdCO.ActiveRow.Cells(4).Value > 0 And GrdCO.ActiveRow.Cells(5).Value > 0 Then
                        ' For example, 3 and 2.5 give 7.5. If either value is not positive, the
                        ' cell is blanked instead.
                        GrdCO.ActiveRow.Cells(6).Value = GrdCO.ActiveRow.Cells(4).Value * GrdCO.ActiveRow.Cells(5).Value
                    Else
                        GrdCO.ActiveRow.Cells(6).Value = ""
                    End If
                Case "CEdtJumPjg"
                    If GrdCO.ActiveRow.Cells(4).Value > 0 And GrdCO.ActiveRow.Cells(6).Value > 0 Then
                        GrdCO.ActiveRow.Cells(5).Value = GrdCO.ActiveRow.Cells(7).Value * GrdCO.ActiveRow.Cells(6).Value / GrdCO.ActiveRow.Cells(4).Value
                    Else
                        GrdCO.ActiveRow.Cells(5).Value = ""
                    End If
                Case "CEdtJumlah"
                    If GrdCO.ActiveRow.Cells(6).Value > 0 And GrdCO.ActiveRow.Cells(7).Value > 0 Then
                        GrdCO.ActiveRow.Cells(5).Value = GrdCO.ActiveRow.Cells(4).Value * GrdCO.ActiveRow.Cells(7).Value / GrdCO.ActiveRow.Cells(6).Value
                    Else
                        GrdCO.ActiveRow.Cells(5).Value = ""
                    End If
                Case Else
                    If GrdCO.ActiveRow.Cells(9).Value = 0 Then
                        GrdCO.ActiveRow.Cells(8).Value = ""
                    Else
                        ' For example, cell 7 = 10, cell 9 = 4 and cell 10 = 2 give (10 / 4) * 2 =
                        ' 5. A zero in cell 9 blanks the cell rather than dividing.
                        GrdCO.ActiveRow.Cells(8).Value = (GrdCO.ActiveRow.Cells(7).Value / GrdCO.ActiveRow.Cells(9).Value) * GrdCO.ActiveRow.Cells(10).Value
                    End If
            End Select
            GrdCO.ActiveRow.Cells(11).Value = GrdCO.ActiveRow.Cells(3).Value - GrdCO.ActiveRow.Cells(2).Value
            ' Rows whose cell 1 is empty add nothing to the total.
            For Each baris In GrdCO.Rows
                If baris.Cells(1).Value <> "" Then
                    jmlTOTAL = jmlTOTAL + baris.Cells(8).Value
                End If
            Next
            CEdtTotal.Value = jmlTOTAL
        Catch ex As Exception

        End Try

    End Sub

    Private Sub GrdCO_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdCO.AfterCellListCloseUp
        ' Only column 7's list fills cells here. Cell 8 comes from the combo's selected row. Cells
        ' 11 and 12 come from F_Harga with quantity cell 5 × cell 10 and different code arguments.
        If e.Cell.Column.Index = 7 Then
            Try
                GrdCO.ActiveRow.Cells(8).Value = UCRkmbgn.ActiveRow.Cells(2).Text
                GrdCO.ActiveRow.Cells(11).Value = ObjKonT.F_Harga(GrdCO.ActiveRow.Cells(4).Text, GrdCO.ActiveRow.Cells(5).Value * GrdCO.ActiveRow.Cells(10).Value, "PRPJ") * GrdCO.ActiveRow.Cells(5).Value
                GrdCO.ActiveRow.Cells(12).Value = ObjKonT.F_Harga(GrdCO.ActiveRow.Cells(4).Text, GrdCO.ActiveRow.Cells(5).Value * GrdCO.ActiveRow.Cells(10).Value, "PRRPH")
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub GrdCO_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdCO.BeforeRowsDeleted
        ' The grid's own prompt is suppressed because a MessageBox is shown instead.
        e.DisplayPromptMsg = False
        ' This reads as (strProv = "FrmWHS") = False, so rows outside "FrmWHS" are deleted with no
        ' prompt.
        If IsetAuOt = True Or strProv = "FrmWHS" = False Then
            e.Cancel = False
            Exit Sub
        End If
        Dim KONT As New WELTEVIKTra
        Dim jawab As DialogResult
        jawab = MessageBox.Show("Yakin akan Menghapus " & GrdCO.ActiveRow.Cells(1).Value & " ?", "PERHATIAN", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If jawab = vbNo Then
            e.Cancel = True
            Exit Sub
        End If
        ' If cell 10 is not empty, the row leaves only the grid and the database is untouched.
        If GrdCO.ActiveRow.Cells(10).Value = "" Then
            Dim Cek As Boolean
            Dim Conn As MySqlConnection = New MySqlConnection
            Dim NOMER As Integer = Integer.Parse(TBoxNo.Text)
            Dim BARIS As Integer = GrdCO.ActiveRow.Cells(0).Value
            Conn = ObjKon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                Conn.Open()
                ' Both DELETE statements run as one batch through a single ExecuteNonQuery, keyed
                ' by the number in TBoxNo and the row's cell 0.
                SqlKonT = "DELETE FROM `KMBGNCO" & Periode_ & "` WHERE No = " & NOMER & " and Baris = " & BARIS & ";"
                SqlKonT = SqlKonT & "DELETE FROM `GRDCO" & Periode_ & "` WHERE No = " & NOMER & " and Baris = " & BARIS & ";"
                CmdTeksT = New MySqlCommand(SqlKonT, Conn)
                Dim existComm As Integer = CmdTeksT.ExecuteNonQuery
                ' Cek becomes True only when the batch raised no exception, and it gates the stock
                ' and header calls below.
                Cek = True
            Catch ex As Exception
                MessageBox.Show("Proses penyimpanan gagal." & ex.Message)
            End Try
            Conn.Close()
            If Cek = True And GrdCO.ActiveRow.Cells(9).Value = "" Then
                ' The quantity passed is cell 6 × cell 10, and the call happens only when cell 9
                ' is empty.
                PSet("tblstok", NOMER, GrdCO.ActiveRow.Cells(4).Text, GrdCO.ActiveRow.Cells(6).Value * GrdCO.ActiveRow.Cells(10).Value, BARIS)
            End If

            If Cek = True Then
                PsimpanHeader(NOMER)
            End If
            TBarMgr.Tools("Del").SharedProps.Enabled = True
        End If
    End Sub

End Class
