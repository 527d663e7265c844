Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    Dim S_Mast As New WELTEVIK
    Dim SQLString As String
    Dim Commands As MySqlCommand

    ''' <summary>
    ''' Grid's own delete prompt is suppressed; only the active row is checked. With TestYN nonzero
    ''' the user must confirm, and a row whose Current is nonzero is deleted from the database
    ''' first, so a failed delete cancels the grid removal and the row stays.
    ''' </summary>
    Private Sub GridAddr_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridAddr.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        If OpnMast.TestYN = 0 Then
            e.Cancel = False
        Else
            Dim selection As DialogResult
            selection = MessageBox.Show(ID_LNG(37389) & GridAddr.ActiveRow.Cells("Line").Value & ID_LNG(37412), ID_LNG(37437), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If selection = DialogResult.Yes Then
                ' Rows with Current equal to 0 are removed from the grid only, with no database
                ' call.
                If GridAddr.ActiveRow.Cells("Current").Value = 0 Then
                    e.Cancel = False
                Else
                    Dim oCon As New MySqlConnection
                    Dim ss As String = GrdCus.ActiveRow.Cells("Kode").Text
                    Dim ii As Integer = CInt(GridAddr.ActiveRow.Cells("Line").Value)

                    oCon = S_Mast.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    Try
                        oCon.Open()
                        ' The statement joins resource texts with the address table, the active
                        ' customer's Kode and the row's Line number.
                        SQLString = ID_LNG(143532) & OpnMast.TbleCust & ID_LNG(143631) & ss & ID_LNG(35433) & CStr(ii)
                        Commands = New MySqlCommand(SQLString, oCon)
                        Dim i As Integer = Commands.ExecuteNonQuery

                    Catch ex As Exception
                        MessageBox.Show(ID_LNG(2316) & ex.Message)
                        e.Cancel = True
                    End Try

                    ' Reached after both success and a caught failure.
                    oCon.Close()
                End If
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub GrdCus_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GrdCus.InitializeRow
        ' Index Mod 4 = 1 shades rows 1, 5, 9 and so on with a khaki-to-white diagonal gradient;
        ' other rows keep the default look.
        If (e.Row.Index Mod 4 = 1) Then
            e.Row.CellAppearance.BackColor = Color.Khaki
            e.Row.CellAppearance.BackColor2 = Color.White
            e.Row.CellAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalRight
        End If
    End Sub

    Private Sub GridAddr_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAddr.MouseClick
        ' Acts only on an empty grid: one row is seeded into DtAddr, its Line cell is activated,
        ' and the queued keystrokes reach that cell after this handler returns.
        If GridAddr.Rows.Count = 0 Then
            Dim nwRow As DataRow
            nwRow = DtAddr.NewRow()
            nwRow(ID_LNG(11708)) = 1
            nwRow(ID_LNG(10145)) = ID_LNG(11772)
            DtAddr.Rows.Add(nwRow)
            GridAddr.Refresh()
            Dim dummy As Boolean
            dummy = GridAddr.Rows(0).Activate
            dummy = GridAddr.ActiveRow.Cells("Line").Activate
            System.Windows.Forms.SendKeys.Send(ID_LNG(37156))
        End If
    End Sub

    Private Sub GridAddr_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridAddr.CellChange
        If e.Cell.DataChanged Then
            ' TestCrnt is 1, so any data change enables the tool; a row whose Current is nonzero
            ' is also set back to 0 first.
            If GridAddr.ActiveRow.Cells("Current").Value = 0 Then
                If OpnSal.TestCrnt = 1 Then TBarM.Tools(ID_LNG(143026)).SharedProps.Enabled = True
            Else
                If OpnSal.TestCrnt = 1 Then
                    GridAddr.ActiveRow.Cells("Current").Value = 0
                    TBarM.Tools(ID_LNG(143026)).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    ' Whether an address delete asks first, and the address table it deletes from; whether a
    ' changed address row is taken off "Current".
    Private Class OpnMast
        Public Const TestYN As Integer = 1
        Public Const TbleCust As String = "appia_cust_addr"
    End Class
    Private Class OpnSal
        Public Const TestCrnt As Integer = 1
    End Class

    ' Hidden lookup: these texts are named only by number; they are read by name from the
    ' program's resources, none of which is shipped here, so each reads as Nothing.
    Private Function ID_LNG(ByVal n As Integer) As String
        ' The resource name is "ID_LNG" followed by the number, so 37389 looks up "ID_LNG37389".
        Return My.Resources.ResourceManager.GetString("ID_LNG" & n)
    End Function
End Class
