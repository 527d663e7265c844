' Two event handlers on the browse form reload the grid for the current transaction kind. The
' string code in strtransaksi picks one of sixteen Pview routines. Both handlers run the same
' dispatch: one when the end date changes, the other when PageDown is pressed in the sales box.
' After a reload, a non-empty grid gets its first row activated and keyboard focus.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Math
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Private Sub DtpTo_ValueChanged(sender As Object, e As EventArgs) Handles DtpTo.ValueChanged
        ' Codes are matched as strings, so a value such as "01" or "17" falls to Case Else and
        ' leaves the grid unreloaded.
        Select Case strtransaksi
            Case "1"
                PviewPO()
            Case "2"
                PviewPOR()
            Case "3"
                PviewPOB()
            Case "4"
                PviewSK()
            Case "5"
                PviewSrn()
            Case "6"
                PviewSin()
            Case "7"
                PviewCO()
            Case "8"
                PviewSJ()
            Case "9"
                PviewFak()
            Case "10"
                PviewFAB()
            Case "11"
                PviewTtf()
            Case "12"
                PviewTtp()
            Case "13"
                PviewSP()
            Case "14"
                PviewSPK()
            Case "15"
                PviewPBB()
            Case "16"
                PviewPH()
            Case Else
        End Select
        ' The count check keeps Rows(0) from being read on an empty grid.
        If DtGrid.Rows.Count > 0 Then
            DtGrid.Rows(0).Activated = True
            DtGrid.Focus()
        End If
    End Sub

    Private Sub CboSales_KeyUp(sender As Object, e As KeyEventArgs) Handles CboSales.KeyUp
        ' Escape closes the form at once, on this key alone.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' PageDown reruns the same dispatch as the date change, so a changed sales choice only
        ' shows after this key.
        If e.KeyCode = Keys.PageDown Then
            Select Case strtransaksi
                Case "1"
                    PviewPO()
                Case "2"
                    PviewPOR()
                Case "3"
                    PviewPOB()
                Case "4"
                    PviewSK()
                Case "5"
                    PviewSrn()
                Case "6"
                    PviewSin()
                Case "7"
                    PviewCO()
                Case "8"
                    PviewSJ()
                Case "9"
                    PviewFak()
                Case "10"
                    PviewFAB()
                Case "11"
                    PviewTtf()
                Case "12"
                    PviewTtp()
                Case "13"
                    PviewSP()
                Case "14"
                    PviewSPK()
                Case "15"
                    PviewPBB()
                Case "16"
                    PviewPH()
                Case Else
            End Select
            If DtGrid.Rows.Count > 0 Then
                DtGrid.Rows(0).Activated = True
                DtGrid.Focus()
            End If
        End If
    End Sub
End Class
