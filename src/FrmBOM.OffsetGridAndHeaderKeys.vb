' Handles edits to the offset grid GrdOffsetW, whose rows live in DtOffset, and to the date and
' number inputs of the form. Key and mouse handlers move between rows and add a new DtOffset row
' when the user goes past the end. Deleting a row asks for confirmation, and a row with a nonzero
' Dept also runs an UPDATE on that department's table. Edits are detected by comparing current
' values with the stored NoMC and TglMC, and SdhCekEntry decides which toolbar tool an edit
' enables.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

#Region "Class Variable"
    ''' <summary>
    ''' Supplies the MySQL connection through F_con when a row with a nonzero Dept is deleted.
    ''' </summary>
    Dim cnb As WELTEVIK
#End Region
#Region "Class Property"
    ''' <summary>
    ''' When True, an edit enables tool 31258 if TDaftar matches; when False, it enables tool 15514
    ''' if TAktif matches.
    ''' </summary>
    Dim SdhCekEntry As Boolean
    Dim WSQL As String
    Dim WCmd As MySqlCommand
    ''' <summary>
    ''' NoMC and TglMC are the stored values that TBoxNoMC and DtpTgl are compared with to decide
    ''' whether anything changed.
    ''' </summary>
    Dim NoMC As String
    Dim TglMC As Date
    ''' <summary>
    ''' Written as the CusBOM value in the UPDATE run when a row is deleted.
    ''' </summary>
    Dim KdCus As String
#End Region

#Region "Event Control"

    Private Sub GrdOffsetW_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdOffsetW.BeforeRowsDeleted
        ' Turns off the grid's own delete prompt so that only the MessageBox below is shown.
        e.DisplayPromptMsg = False
        ' When Ps_ID is "0" every delete is cancelled without asking.
        If Ps_ID = "0" Then
            e.Cancel = True
        Else
            Dim Pesan As New WELTEVIKTra
            Dim Jawaban = MessageBox.Show(Pf.cColor(167328) & GrdOffsetW.ActiveRow.Cells("Item").Value & Pf.cColor(167353), Pf.cColor(167374), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Jawaban = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
            ' A row with Dept 0 is only removed from the grid and touches no database table.
            If GrdOffsetW.ActiveRow.Cells("Dept").Value <> 0 Then
                Dim bln As Integer
                Dim Cnn As New MySqlConnection
                bln = GrdOffsetW.ActiveRow.Cells("Dept").Value

                Cnn = cnb.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    Cnn.Open()
                    ' The table name is built from the Dept value; for example, Dept 3 gives
                    ' TblDeptProdL3. Only rows with Flag 'O' for the period Periode_ are updated.
                    WSQL = "UPDATE TblDeptProdL" & Trim(bln) & " SET CusBOM=@CusBOM WHERE YMech=@YMech AND Flag='O'"
                    WCmd = New MySqlCommand(WSQL, Cnn)
                    WCmd.Parameters.AddWithValue("@CusBOM", KdCus)
                    WCmd.Parameters.AddWithValue("@YMech", Periode_)

                    WCmd.ExecuteNonQuery()

                Catch ex As Exception

                    ' A failed update is only reported. e.Cancel stays False, so the row is still
                    ' deleted.
                    MessageBox.Show(Pf.cColor(2316) & ex.Message)

                End Try
                ' Runs after the Try block whether or not the update succeeded.
                Cnn.Close()

                TBarMgr.Tools(Pf.cColor(8852)).SharedProps.Enabled = False
            End If
        End If
    End Sub
    Private Sub GrdOffsetW_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdOffsetW.CellChange
        ' DataChanged makes sure that only real edits, and not mere cell activation, change the
        ' tool states.
        If e.Cell.DataChanged Then
            If GrdOffsetW.ActiveRow.Cells("Dept").Value <> 0 Then
                If clGlobal.TDaftar = Pf.cColor(2879) Then
                    TBarMgr.Tools(Pf.cColor(31258)).SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If clGlobal.TAktif = Pf.cColor(2879) Then
                    ' For a row with Dept 0, an edit sets one cell of the row and enables tool
                    ' 15514, but only when TAktif matches.
                    GrdOffsetW.ActiveRow.Cells(Pf.cColor(41691)).Value = Pf.cColor(10260)
                    TBarMgr.Tools(Pf.cColor(15514)).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves through the grid and adds rows from the keyboard. Right/Enter, Down and Up keep the
    ''' active cell in step with the grid, and F4 fills the cell from a browse.
    ''' </summary>
    Private Sub GrdOffsetW_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GrdOffsetW.KeyUp

        ' Without an active cell no key is handled below, and a first row is added only when the
        ' grid is empty.
        If IsNothing(GrdOffsetW.ActiveCell) Then
            If IsNothing(GrdOffsetW.ActiveCell) And GrdOffsetW.Rows.Count = 0 Then
                ' A seeded first row has Item "", StdQty 0 and Dept 0, the same as in the
                ' MouseClick handler.
                Dim xTabel As DataRow = DtOffset.NewRow
                xTabel("Item") = ""
                xTabel("StdQty") = 0
                xTabel("Dept") = 0
                DtOffset.Rows.Add(xTabel)
                GrdOffsetW.Refresh()
                ' Activating by DtOffset.Rows.Count - 1 relies on the grid rows being in the same
                ' order as DtOffset.
                GrdOffsetW.Rows(DtOffset.Rows.Count - 1).Activate()
                GrdOffsetW.ActiveRow.Cells("Item").Activate()
                SendKeys.Send(Pf.cColor(37156))
            End If
            Exit Sub
        End If
        Select Case e.KeyCode
            Case Keys.Right, Keys.Enter
                Dim BarisSekarang As String = GrdOffsetW.ActiveCell.Column.ToString.ToLower
                ' Right and Enter act only when the active column's lowercased name equals this
                ' value; in any other column they do nothing.
                If BarisSekarang = Pf.cColor(167181) Then
                    Dim ActiveColM As Integer = GrdOffsetW.ActiveCell.Column.Index
                    If GrdOffsetW.ActiveRow.Index < GrdOffsetW.Rows.Count - 1 Then
                        GrdOffsetW.Rows(GrdOffsetW.ActiveRow.Index + 1).Activate()
                        GrdOffsetW.ActiveRow.Cells("Item").Activate()
                        SendKeys.Send(Pf.cColor(37156))
                        SendKeys.Send(Pf.cColor(37156))
                    Else
                        If GrdOffsetW.ActiveRow.Index = GrdOffsetW.Rows.Count - 1 Then
                            Dim xTabel As DataRow = DtOffset.NewRow
                            xTabel("Item") = ""
                            ' A row added with Right/Enter gets its StdQty from FNoUrut and its
                            ' Dept from KdDept. A row added with Down gets Dept 0 instead.
                            xTabel("StdQty") = FNoUrut()
                            xTabel("Dept") = KdDept
                            DtOffset.Rows.Add(xTabel)
                            GrdOffsetW.Refresh()
                            GrdOffsetW.Rows(DtOffset.Rows.Count - 1).Activate()
                            GrdOffsetW.ActiveRow.Cells("Item").Activate()
                            SendKeys.Send(Pf.cColor(37156))
                            SendKeys.Send(Pf.cColor(37156))
                            SendKeys.Send(Pf.cColor(37156))
                        End If
                    End If
                End If
                Exit Sub
            Case Keys.Down
                ' Down keeps the same column index, so the cursor stays in its column when it
                ' moves or when a row is added.
                Dim ActiveColM As Integer = GrdOffsetW.ActiveCell.Column.Index
                If GrdOffsetW.ActiveRow.Index = GrdOffsetW.Rows.Count - 1 Then
                    Dim xTabel As DataRow = DtOffset.NewRow
                    xTabel("Item") = ""
                    xTabel("StdQty") = FNoUrut()
                    xTabel("Dept") = 0
                    DtOffset.Rows.Add(xTabel)
                    GrdOffsetW.Refresh()
                    GrdOffsetW.Rows(DtOffset.Rows.Count - 1).Activate()
                    GrdOffsetW.ActiveRow.Cells(ActiveColM).Activate()
                    SendKeys.Send(Pf.cColor(37156))
                Else
                    If GrdOffsetW.ActiveRow.Index < GrdOffsetW.Rows.Count - 1 Then
                        GrdOffsetW.Rows(GrdOffsetW.ActiveRow.Index + 1).Activate()
                        GrdOffsetW.ActiveRow.Cells(ActiveColM).Activate()
                        SendKeys.Send(Pf.cColor(37156))
                    End If
                End If
                Exit Sub
            Case Keys.Up
                Dim ActiveColM As Integer = GrdOffsetW.ActiveCell.Column.Index
                ' Up does nothing on row 0, so the cursor never moves above the first row.
                If GrdOffsetW.ActiveRow.Index > 0 Then
                    GrdOffsetW.Rows(GrdOffsetW.ActiveRow.Index - 1).Activate()
                    GrdOffsetW.ActiveRow.Cells(ActiveColM).Activate()
                    SendKeys.Send(Pf.cColor(37156))
                End If
                Exit Sub
            Case Keys.F4
                Try
                    Dim ActiveColM As Integer = GrdOffsetW.ActiveCell.Column.Index
                    ' F4 works only in the first column, where the cell's value is replaced by
                    ' what FBrw returns for the cell's current text. Any exception is ignored.
                    If ActiveColM = 0 Then
                        GrdOffsetW.ActiveCell.Value = FBrw(Pf.cColor(692), GrdOffsetW.ActiveCell.Text)
                    End If
                Catch ex As Exception

                End Try
                Exit Sub
        End Select
    End Sub
    Private Sub GrdOffsetW_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrdOffsetW.MouseClick
        ' A click on an empty grid seeds the first row, so the user always has a cell to type in.
        If GrdOffsetW.Rows.Count = 0 Then
            Dim xTabel As DataRow = DtOffset.NewRow
            xTabel("Item") = ""
            xTabel("StdQty") = 0
            xTabel("Dept") = 0
            DtOffset.Rows.Add(xTabel)
            GrdOffsetW.Refresh()
            GrdOffsetW.Rows(0).Activate()
            GrdOffsetW.ActiveRow.Cells("Item").Activate()
            SendKeys.Send(Pf.cColor(37156))
        End If
    End Sub
    Private Sub DtpTgl_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxNoMC.Focus()
                Exit Sub
        End Select
        ' Both dates are formatted with the same format string. Only a change that shows in that
        ' format counts as an edit.
        If DtpTgl.Value.ToString(Pf.cColor(34535)) <> TglMC.ToString(Pf.cColor(34535)) Then
            If SdhCekEntry Then
                If clGlobal.TDaftar = Pf.cColor(2879) Then

                    TBarMgr.Tools(Pf.cColor(31258)).SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If clGlobal.TAktif = Pf.cColor(2879) Then
                    TBarMgr.Tools(Pf.cColor(15514)).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub TBoxNoMC_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxNoMC.KeyUp
        ' Enter moves focus to CboCus. Any other key compares the trimmed text with NoMC, so a
        ' change in spaces alone enables no tool.
        Dim KyV As Integer = e.KeyValue

        Select Case KyV
            Case Keys.Enter
                CboCus.Focus()
                Exit Sub
        End Select

        If TBoxNoMC.Text.Trim <> NoMC.Trim() Then
            If SdhCekEntry Then
                If clGlobal.TDaftar = Pf.cColor(2879) Then

                    TBarMgr.Tools(Pf.cColor(31258)).SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If clGlobal.TAktif = Pf.cColor(2879) Then
                    TBarMgr.Tools(Pf.cColor(15514)).SharedProps.Enabled = True
                End If
            End If

        End If
    End Sub
#End Region
End Class
