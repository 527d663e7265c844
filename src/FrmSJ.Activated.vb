Partial Public Class FrmSJ

    ' What FrmSJSet hands back for the row it edited (initItem -1: none), and the history write.
    Dim hslitem, fieldharga, totbrt As Decimal
    ''' <summary>
    ''' Minus one means no row has been handed back. The handler's first test still reads
    ''' GridSJ.Rows(initItem), so it only gets past that test after a real row index has been stored
    ''' here.
    ''' </summary>
    Dim initItem As Integer = -1
    ''' <summary>
    ''' Only the exact text "Update" makes the handler scale the recalculated total by 1.1.
    ''' </summary>
    Dim cbxstatupdate As String = ""
    Dim ConNew As MySql.Data.MySqlClient.MySqlConnection
    Dim strquery As String

    ''' <summary>
    ''' Runs on every activation of the form, including the return from a modal dialog. It changes
    ''' data only when hslitem is above zero and the handed-back row's CL-0 cell is 0. It always
    ''' clears the hand-back fields at the end, so one result is applied at most once.
    ''' </summary>
    Private Sub FrmSJ_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Try
            ' VB's And does not short-circuit, so the row is read even when hslitem is 0. With
            ' initItem at -1 that read throws, and the outer empty Catch skips straight to the
            ' reset below.
            If hslitem > 0 And GridSJ.Rows(initItem).Cells("CL-0").Value = 0 Then


                ' Read before any cell is overwritten. A valMTR of 0 chooses the insert into
                ' t_history further down, and any other value chooses the conditional update.
                Dim valMTR As Integer = GridSJ.Rows(initItem).Cells("CL-6").Value
                Dim Def As Integer = GridSJ.Rows(initItem).Cells("CL-7").Value
                ' The handed-back values go into the row first, so the recalculation below already
                ' uses the new CL-11. For example, with CL-8 = 10, CL-10 = 5 and a new CL-11 = 3,
                ' CL-9 becomes 12.
                GridSJ.Rows(initItem).Cells("CL-11").Value = hslitem
                GridSJ.Rows(initItem).Cells("CL-5").Value = fieldharga
                ' If either formula meets a non-numeric cell, the inner Catch stops there. A
                ' failure on the first line leaves both CL-9 and CL-12 unchanged.
                Try
                    GridSJ.Rows(initItem).Cells("CL-9").Value = (GridSJ.Rows(initItem).Cells("CL-8").Value + GridSJ.Rows(initItem).Cells("CL-10").Value) - GridSJ.Rows(initItem).Cells("CL-11").Value
                    GridSJ.Rows(initItem).Cells("CL-12").Value = GridSJ.Rows(initItem).Cells("CL-3").Value * GridSJ.Rows(initItem).Cells("CL-4").Value
                Catch ex As Exception

                End Try

                ' Sums every row whose CL-13 is non-empty as CL-1 × CL-2, less CL-12 percent when
                ' CL-12 is above zero. For example, 4 × 250 = 1000 with CL-12 = 10 adds 900. The
                ' edited row's CL-12 was just set above.
                totbrt = 0
                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In GridSJ.Rows
                    If row.Cells("CL-13").Value <> "" Then
                        Dim subtot As Decimal = 0
                        subtot = row.Cells("CL-1").Value * row.Cells("CL-2").Value
                        If row.Cells("CL-12").Value > 0 Then
                            totbrt = totbrt + (subtot - (subtot * (row.Cells("CL-12").Value / 100)))
                        Else
                            totbrt = totbrt + subtot
                        End If
                    End If
                Next

                ' Both branches multiply by 1.1, so for an "Update" a total of 900 becomes 990. A
                ' zero or negative total is left as is.
                If totbrt > 0 Then
                    If cbxstatupdate = "Update" Then
                        Dim DateTgl = DtpTgl.Value
                        If DateTgl.ToString("") >= "" Then
                            totbrt = totbrt * 1.1
                        Else
                            totbrt = totbrt * 1.1
                        End If
                    End If
                End If


                ' A fresh connection is made on each pass. It is closed after the Try, whether the
                ' write succeeded or its error was shown.
                ConNew = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    ConNew.Open()
                    strquery = ""

                    Dim strsave As String = ""
                    ' A valMTR of 0 inserts. Otherwise an update is built only when CL-34 differs
                    ' from CL-35 or CL-36 differs from CL-37. When both pairs match, strsave stays
                    ' empty and nothing is sent.
                    If valMTR = 0 Then
                        strsave = "INSERT INTO t_history values ( "
                        strsave = strsave & "" & Ps_ID & "" & Ps_User & "" & ModGlobal.KodeCabang & "" & TBoxNo.Text & "" & GridSJ.Rows(initItem).Cells("CL-22").Text & "" & GridSJ.Rows(initItem).Cells("CL-19").Text & "" & hslitem & "" & GridSJ.Rows(initItem).Cells("CL-20").Text & "" & fieldharga & "" & GridSJ.Rows(initItem).Cells("CL-21").Text & "" & GridSJ.Rows(initItem).Cells("CL-15").Value & "" & GridSJ.Rows(initItem).Cells("CL-16").Value & "" & GridSJ.Rows(initItem).Cells("CL-17").Value & "" & GridSJ.Rows(initItem).Cells("CL-24").Value & "" & GridSJ.Rows(initItem).Cells("CL-18").Text & "" & GridSJ.Rows(initItem).Cells("CL-25").Text & "" & GridSJ.Rows(initItem).Cells("CL-26").Text & "" & GridSJ.Rows(initItem).Cells("CL-27").Text & "" & GridSJ.Rows(initItem).Cells("CL-28").Text & "" & GridSJ.Rows(initItem).Cells("CL-29").Value & "" & GridSJ.Rows(initItem).Cells("CL-30").Value & "" & GridSJ.Rows(initItem).Cells("CL-31").Value & " ) "
                        strsave = strsave & "" & Ps_ID & "" & Ps_User & "" & GridSJ.Rows(initItem).Cells("CL-32").Value & "" & ModGlobal.KodeCabang & "" & TBoxCO.Text & "" & GridSJ.Rows(initItem).Cells("CL-33").Value & ""
                        strsave = strsave & "" & Ps_ID & "" & Ps_User & "" & totbrt & "" & ModGlobal.KodeCabang & "" & TBoxNo.Text & ""

                    ElseIf GridSJ.Rows(initItem).Cells("CL-34").Value <> GridSJ.Rows(initItem).Cells("CL-35").Value Or GridSJ.Rows(initItem).Cells("CL-36").Value <> GridSJ.Rows(initItem).Cells("CL-37").Value Then
                        strsave = "UPDATE t_history SET idcustomer= " & Ps_ID & "" & Ps_User & "" & GridSJ.Rows(initItem).Cells("CL-38").Text & "" & GridSJ.Rows(initItem).Cells("CL-39").Text & "" & hslitem & "" & GridSJ.Rows(initItem).Cells("CL-40").Text & "" & fieldharga & "" & GridSJ.Rows(initItem).Cells("CL-41").Text & "" & GridSJ.Rows(initItem).Cells("CL-42").Value & "" & GridSJ.Rows(initItem).Cells("CL-43").Value & "" & GridSJ.Rows(initItem).Cells("CL-44").Value & "" & GridSJ.Rows(initItem).Cells("CL-45").Value & "" & GridSJ.Rows(initItem).Cells("CL-46").Text & "" & GridSJ.Rows(initItem).Cells("CL-47").Text & "" & GridSJ.Rows(initItem).Cells("CL-48").Text & "" & GridSJ.Rows(initItem).Cells("CL-49").Text & "" & GridSJ.Rows(initItem).Cells("CL-50").Text & "" & GridSJ.Rows(initItem).Cells("CL-51").Value & " WHERE id= " & GridSJ.Rows(initItem).Cells("CL-23").Value
                        strsave = "" & strsave & "" & ModGlobal.KodeCabang & "" & TBoxNo.Text & "" & GridSJ.Rows(initItem).Cells("CL-52").Value & ""
                        strsave = strsave & "" & Ps_ID & "" & Ps_User & "" & (GridSJ.Rows(initItem).Cells("CL-53").Value - GridSJ.Rows(initItem).Cells("CL-54").Value) & "" & ModGlobal.KodeCabang & "" & TBoxCO.Text & "" & GridSJ.Rows(initItem).Cells("CL-55").Value & ""
                        strsave = strsave & "" & Ps_ID & "" & Ps_User & "" & totbrt & "" & ModGlobal.KodeCabang & "" & TBoxNo.Text & ""

                    End If
                    If strsave <> "" Then
                        cmd = New MySql.Data.MySqlClient.MySqlCommand(strsave, ConNew)
                        Dim dr = cmd.ExecuteNonQuery
                    End If
                Catch ex As Exception
                    ' The error is only shown. The connection is still closed, and the row's cells
                    ' are still updated below as though the write had happened.
                    Dim ss = MessageBox.Show("" & ex.Message.ToString)
                End Try
                ConNew.Close()

                ' These cell writes run after any write attempt. CL-12-1 and CL-14 are set to 1,
                ' and each listed target cell takes the Value or Text of its partner cell.
                GridSJ.Rows(initItem).Cells("CL-12-1").Value = 1
                GridSJ.Rows(initItem).Cells("CL-14").Value = 1
                GridSJ.Rows(initItem).Cells("CL-56").Value = GridSJ.Rows(initItem).Cells("CL-57").Text
                GridSJ.Rows(initItem).Cells("CL-58").Value = GridSJ.Rows(initItem).Cells("CL-59").Text
                GridSJ.Rows(initItem).Cells("CL-60").Value = GridSJ.Rows(initItem).Cells("CL-61").Value
                GridSJ.Rows(initItem).Cells("CL-62").Value = GridSJ.Rows(initItem).Cells("CL-63").Value
                GridSJ.Rows(initItem).Cells("CL-64").Value = GridSJ.Rows(initItem).Cells("CL-65").Text
                GridSJ.Rows(initItem).Cells("CL-66").Value = GridSJ.Rows(initItem).Cells("CL-67").Text
                GridSJ.Rows(initItem).Cells("CL-68").Value = GridSJ.Rows(initItem).Cells("CL-69").Text
                GridSJ.Rows(initItem).Cells("CL-70").Value = GridSJ.Rows(initItem).Cells("CL-71").Text
                GridSJ.Rows(initItem).Cells("CL-72").Value = GridSJ.Rows(initItem).Cells("CL-73").Text
                GridSJ.Rows(initItem).Cells("CL-74").Value = GridSJ.Rows(initItem).Cells("CL-75").Text
                GridSJ.Rows(initItem).Cells("CL-76").Value = GridSJ.Rows(initItem).Cells("CL-77").Text
                GridSJ.Rows(initItem).Cells("CL-78").Value = GridSJ.Rows(initItem).Cells("CL-79").Text
                GridSJ.Rows(initItem).Cells("CL-80").Value = GridSJ.Rows(initItem).Cells("CL-81").Text
                GridSJ.Rows(initItem).Cells("CL-82").Value = GridSJ.Rows(initItem).Cells("CL-83").Text
                ' UpdateData commits the cell writes to the bound data, and Refresh redraws the
                ' grid with them.
                GridSJ.UpdateData()
                GridSJ.Refresh()

            End If

        Catch ex As Exception

        End Try
        ' Reset on every activation, whatever happened above, so the next activation does nothing
        ' until a new result and row index are handed back.
        hslitem = 0
        fieldharga = 0
        initItem = -1
        TBoxNo.Focus()

    End Sub
End Class
