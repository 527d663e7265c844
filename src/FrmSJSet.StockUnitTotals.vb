' Edits the active row of GridSJ and the two quantity boxes on the form. PValStok limits a row's
' VSTDQ to what F_stok returns and recomputes VMENG from it. P_total derives either VDMBTR or
' VMENG from VRATE. The KeyUp handlers keep TBoxQtySJ and TBoxStdQSJ in step through OldDecfaktor
' and then call PUpdateSet. PUnit refills DTunit with one product's MEINH and UMREZ rows from
' marm, and FNoUrut gives the next NO for DTSJ.
Imports System.Data
Imports System.Data.DataTableExtensions
Imports MySql.Data.MySqlClient
Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    Private Utils As New WELTEVIK

    Private Conn As MySqlConnection
    Private CmDb As MySqlCommand
    ''' <summary>
    ''' PUnit writes MEINH and UMREZ by column name, so DTunit must already have those columns
    ''' before PUnit runs.
    ''' </summary>
    Private DTunit As New DataTable

    Public Sub PValStok()
        Try
            ' Commits the cell being edited so the reads below see the value just typed.
            GridSJ.UpdateData()
            Dim STK As New WELTEVIKTra
            Dim Stok As Decimal = 0
            ' For a DBT row the whole VSTDQ is checked against stock, so VSTDQ 120 with stock 100
            ' becomes 100 and VMENG becomes 100 / VFAKT.
            If GridSJ.ActiveRow.Cells("VPOST").Value = "DBT" Then
                Stok = STK.F_stok(GridSJ.ActiveRow.Cells("VPROD").Text, GridSJ.ActiveRow.Cells("VLOKA").Text, GridSJ.ActiveRow.Cells("VBTCH").Text, GridSJ.ActiveRow.Cells("VSTDU").Text, GridSJ.ActiveRow.Cells("VNILA").Value)
                If GridSJ.ActiveRow.Cells("VSTDQ").Value > Stok Then
                    GridSJ.ActiveRow.Cells("VSTDQ").Value = Stok
                    GridSJ.ActiveRow.Cells("VMENG").Value = GridSJ.ActiveRow.Cells("VSTDQ").Value / GridSJ.ActiveRow.Cells("VFAKT").Value
                    Dim DR As DialogResult
                    DR = MessageBox.Show("Sisa stock " & Format(Stok, "#,##0.#"))
                End If
            ElseIf GridSJ.ActiveRow.Cells("VPOST").Value = "KRD" Then
                ' For a KRD row only the rise over OriginalValue is checked against stock, so
                ' original 50, new 80 and stock 20 give 70.
                If GridSJ.ActiveRow.Cells("VSTDQ").Value > GridSJ.ActiveRow.Cells("VSTDQ").OriginalValue Then
                    Stok = STK.F_stok(GridSJ.ActiveRow.Cells("VPROD").Value, GridSJ.ActiveRow.Cells("VLOKA").Text, GridSJ.ActiveRow.Cells("VBTCH").Text, GridSJ.ActiveRow.Cells("VSTDU").Text, GridSJ.ActiveRow.Cells("VNILA").Value)
                    If GridSJ.ActiveRow.Cells("VSTDQ").Value - GridSJ.ActiveRow.Cells("VSTDQ").OriginalValue > Stok Then
                        GridSJ.ActiveRow.Cells("VSTDQ").Value = GridSJ.ActiveRow.Cells("VSTDQ").OriginalValue + Stok
                        GridSJ.ActiveRow.Cells("VMENG").Value = GridSJ.ActiveRow.Cells("VSTDQ").Value / GridSJ.ActiveRow.Cells("VFAKT").Value
                        Dim DR As DialogResult
                        DR = MessageBox.Show("Sisa stock " & Format(GridSJ.ActiveRow.Cells("VSTDQ").Value, "#,##0.#"))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        ' Sits after the Try block, so the grid is repainted even when an exception was caught
        ' above.
        GridSJ.Refresh()
    End Sub
    Public Sub PUnit(ByVal strprod As String)
        Conn = Utils.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Conn.Open()
            ' OTHER_UNIT is selected but never copied into DTunit.
            StrSql = "SELECT MLPX.MATNR,MLPX.MEINH,MLPX.UMREZ,MLPX.UMREN,MA.OTHER_UNIT " _
                & "FROM " & SvrDB_ & ".marm MLPX LEFT JOIN mara ma ON MLPX.MATNR=MA.MATNR " _
                & "WHERE MLPX.MATNR =@strprod;"
            CmDb = New MySqlCommand(StrSql, Conn)
            CmDb.Parameters.AddWithValue("@strprod", strprod)
            Dim MyDataReader As MySqlDataReader = CmDb.ExecuteReader
            ' Rows are cleared only after the reader opens, so a failed query leaves the previous
            ' product's units in DTunit.
            DTunit.Rows.Clear()
            Do While MyDataReader.Read
                Dim DRow As DataRow = DTunit.NewRow
                DRow.Item("MEINH") = IIf(IsDBNull(MyDataReader("MEINH")) = True, "", MyDataReader("MEINH"))
                ' A null UMREZ is stored as "1", while a null MEINH is stored as an empty string.
                DRow.Item("UMREZ") = IIf(IsDBNull(MyDataReader("UMREZ")) = True, "1", MyDataReader("UMREZ"))
                DTunit.Rows.Add(DRow)
            Loop
            MyDataReader.Close()
        Catch ex As Exception
            MessageBox.Show("Plase Check Connection to Server.." & ex.Message)
        End Try
        ' Closes the connection whether or not the query above succeeded.
        Conn.Close()
    End Sub
    Public Sub P_total(ByVal strjns As String)
        Try
            GridSJ.UpdateData()
            ' When VPROD equals VMATE1 only the rate is touched, and on POST VRATE is taken from
            ' VDMBHW.
            If GridSJ.ActiveRow.Cells("VPROD").Text = GridSJ.ActiveRow.Cells("VMATE1").Text Then
                If strjns = "POST" Then
                    GridSJ.ActiveRow.Cells("VRATE").Value = GridSJ.ActiveRow.Cells("VDMBHW").Value
                Else
                    GridSJ.ActiveRow.Cells("VRATE").Value = GridSJ.ActiveRow.Cells("VRATE").Value
                End If
            Else
                ' POST sets VDMBTR to VMENG × VRATE, for example 4 × 2,500 = 10,000. Any other
                ' strjns sets VMENG to VDMBTR / VRATE.
                If strjns = "POST" Then
                    GridSJ.ActiveRow.Cells("VDMBTR").Value = GridSJ.ActiveRow.Cells("VMENG").Value * GridSJ.ActiveRow.Cells("VRATE").Value
                Else
                    GridSJ.ActiveRow.Cells("VMENG").Value = GridSJ.ActiveRow.Cells("VDMBTR").Value / GridSJ.ActiveRow.Cells("VRATE").Value
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Function FNoUrut() As Integer
        Dim Intx As Integer = 0
        If GridSJ.Rows.Count > 0 Then
            ' With rows sorted by KEYITEM descending, the loop reads NO from the highest KEYITEM
            ' row and exits, which need not be the largest NO.
            Dim RowCount As DataRow() = DTSJ.Select("", "KEYITEM DESC")
            For I As Integer = 0 To RowCount.Length - 1
                Intx = CInt(RowCount(I).Item("NO"))
                Exit For
            Next
        End If

        ' A highest-key NO of 3 yields 4, and an empty grid yields 1.
        Intx = Intx + 1
        Return Intx
    End Function

    Private Sub TBoxQtySJ_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxQtySJ.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxStdQSJ.Focus()
            Case Else
                Try
                    ' Recomputes only when the value differs from OldDecQty, so keys that leave
                    ' the value unchanged do nothing. TBoxStdQSJ becomes quantity × OldDecfaktor,
                    ' for example 5 × 12 = 60.
                    If TBoxQtySJ.Value <> OldDecQty Then
                        If OldDecfaktor = 1 Then
                            TBoxStdQSJ.Value = TBoxQtySJ.Value
                        Else
                            TBoxStdQSJ.Value = TBoxQtySJ.Value * OldDecfaktor
                        End If
                        PUpdateSet()
                    End If
                Catch ex As Exception
                End Try
        End Select
    End Sub

    Private Sub TBoxStdQSJ_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxStdQSJ.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                GridSJ.Focus()
            Case Else
                Try
                    ' This is the reverse of the quantity box, so 60 / 12 gives 5. Enter instead
                    ' moves focus to the grid.
                    If TBoxStdQSJ.Value <> OldDecStdq Then
                        If OldDecfaktor = 1 Then
                            TBoxQtySJ.Value = TBoxStdQSJ.Value
                        Else
                            TBoxQtySJ.Value = TBoxStdQSJ.Value / OldDecfaktor
                        End If
                        PUpdateSet()
                    End If
                Catch ex As Exception

                End Try
        End Select
    End Sub
End Class
