' Moves entry focus around the GridFak grid when a key is released, and works out the next line
' number from DTFak. The key handler reads the active cell's column, activates a target cell, then
' uses SendKeys to queue Enter for the focused control. It relies on columns named Amount,
' Quantity and po1 and on GridFak's row order.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.Common
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.ReportSource

Partial Public Class FrmTT
    Inherits System.Windows.Forms.Form

    Private Sub GridFak_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridFak.KeyUp
        ' KeyData includes modifier keys, so a bare Up or Down stops here. The Up and Down cases
        ' below run only while a modifier such as Shift is held. A missing active cell also stops
        ' here, since every branch reads it.
        If e.KeyData = Keys.Up Or e.KeyData = Keys.Down Or IsNothing(GridFak.ActiveCell) = True Then
            Exit Sub
        End If
        Select Case e.KeyCode
            Case Keys.Enter
                ' The column's text form, lowercased, picks the target: desc, quantity, puom or
                ' po1 go to Amount on the same row, price goes to the next row, and any other
                ' column does nothing.
                Dim str3 = ((Me.GridFak.ActiveCell.Column).ToString).ToLower
                If str3 <> "desc" Then
                    If str3 <> "quantity" Then
                        If str3 <> "puom" Then
                            If str3 <> "po1" Then
                                If str3 = "price" Then
                                    GoTo L1
                                Else
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
                Me.GridFak.ActiveRow.Cells("Amount").Activate()
                SendKeys.Send("{ENTER}")
                Exit Sub
L1:
                Dim n As Integer = Me.GridFak.ActiveCell.Column.Index


                ' On the last row nothing moves; otherwise focus goes to column 0 of the next row,
                ' e.g. price on row 2 of 5 lands on the first cell of row 3.
                If Me.GridFak.ActiveRow.Index < Me.GridFak.Rows.Count - 1 Then
                    Me.GridFak.Rows(Me.GridFak.ActiveRow.Index + 1).Activate()
                    Me.GridFak.ActiveRow.Cells(0).Activate()
                Else : Exit Sub
                End If
                SendKeys.Send("{ENTER}")
                SendKeys.Send("{ENTER}")
                SendKeys.Send("{ENTER}")
            Case Keys.Down
                Dim n As Integer = Me.GridFak.ActiveCell.Column.Index
                ' Keeping column index n makes the cell directly below become active.
                If Me.GridFak.ActiveRow.Index < Me.GridFak.Rows.Count - 1 Then
                    Dim aa = Me.GridFak.Rows(Me.GridFak.ActiveRow.Index + 1).Activate
                    Dim bb = Me.GridFak.ActiveRow.Cells(n).Activate
                Else : Exit Sub
                End If
                SendKeys.Send("{ENTER}")
            Case Keys.Up
                Dim n As Integer = Me.GridFak.ActiveCell.Column.Index
                ' Row 0 has no row above, so nothing happens.
                If Me.GridFak.ActiveRow.Index <= 0 Then Exit Sub
                Dim aa = Me.GridFak.Rows(Me.GridFak.ActiveRow.Index - 1).Activate
                Dim bb = Me.GridFak.ActiveRow.Cells(n).Activate
                SendKeys.Send("{ENTER}")
            Case Keys.Left
                Dim str3 = ((Me.GridFak.ActiveCell.Column).ToString).ToLower
                ' Left from price goes back to Quantity on the same row; Left from desc goes to
                ' po1 of the previous row, except on row 0.
                If str3 <> "desc" Then
                    If str3 <> "price" Then
                    Else
                        Dim bb = Me.GridFak.ActiveRow.Cells("Quantity").Activate
                        SendKeys.Send("{ENTER}")
                    End If
                Else
                    If Me.GridFak.ActiveRow.Index > 0 Then
                        Dim aa = Me.GridFak.Rows(Me.GridFak.ActiveRow.Index - 1).Activate
                        Dim bb = Me.GridFak.ActiveRow.Cells("po1").Activate
                        SendKeys.Send("{ENTER}")
                    Else
                        Exit Sub
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Next line number: the highest line number (CusKode, column 0) in DTFak plus one, e.g. 1, 2,
    ''' 5 gives 6; an empty grid gives 1.
    ''' </summary>
    Function FNoUrut() As Integer
        Dim resUrut As Integer = 0
        ' The check uses GridFak's row count, not DTFak's, so an empty grid yields 1 whatever
        ' DTFak holds.
        If Me.GridFak.Rows.Count > 0 Then


            ' Sorted descending, so the first row holds the highest line number.
            Dim rowus As DataRow() = Me.DTFak.Select("", "CusKode DESC ")
            ' Only the first row is read; if the selection is empty, resUrut stays 0 and the
            ' result is 1.
            For Each dr As DataRow In rowus
                resUrut = dr("CusKode")
                Exit For
            Next
        End If
        resUrut += 1
        Return resUrut


    End Function

End Class
