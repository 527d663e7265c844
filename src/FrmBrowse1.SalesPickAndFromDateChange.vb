' Refreshes the browse grid when a salesperson is picked or the start date changes, choosing the
' loader from the transaction code held in strtransaksi. Both handlers run the same dispatch and
' then move focus to the grid's first row.
Partial Public Class FrmBrowse1
Inherits System.Windows.Forms.Form

    Private Sub CboSales_RowSelected(sender As Object, e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CboSales.RowSelected
        ' A selection only triggers a reload while the sales list holds at least one row.
        If CboSales.Rows.Count > 0 Then
            'Menampilkan Laporan PO
            Select Case strtransaksi
                Case "PO"
                    PviewPO()
                Case "POR"
                    PviewPOR()
                Case "POB"
                    PviewPOB()
                Case "SK"
                    PviewSK()
                Case "Srn"
                    PviewSrn()
                Case "Sin"
                    PviewSin()
                ' Codes are matched case-sensitively, and only CO is accepted in both cases, so an
                ' unmatched code reloads nothing.
                Case "CO", "co"
                    PviewCO()
                ' Pby and PAH call loaders whose names differ from their codes, PviewSJ and
                ' PviewFAB.
                Case "Pby"
                    PviewSJ()
                Case "Fak"
                    PviewFak()
                Case "PAH"
                    PviewFAB()
                Case "Ttf"
                    PviewTtf()
                Case "Ttp"
                    PviewTtp()
                Case "SP" : PviewSP()
                Case "SPK" : PviewSPK()
                Case "PBB" : PviewPBB()
                Case "PH" : PviewPH()
            End Select

            ' Activating row 0 is skipped on an empty grid, where there is no first row.
            If DtGrid.Rows.Count > 0 Then
                DtGrid.Rows(0).Activated = True
                DtGrid.Focus()
            End If
        End If
    End Sub

    Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles DtpFrom.ValueChanged
        ' Unlike the sales handler, this runs on every date change with no row-count check.
        Select Case strtransaksi
            Case "PO"
                PviewPO()
            Case "POR"
                PviewPOR()
            Case "POB"
                PviewPOB()
            Case "SK"
                PviewSK()
            Case "Srn"
                PviewSrn()
            Case "Sin"
                PviewSin()
            Case "CO", "co"
                PviewCO()
            Case "Pby"
                PviewSJ()
            Case "Fak"
                PviewFak()
            Case "PAH"
                PviewFAB()
            Case "Ttf"
                PviewTtf()
            Case "Ttp"
                PviewTtp()
            Case "SP" : PviewSP()
            Case "SPK" : PviewSPK()
            Case "PBB" : PviewPBB()
            Case "PH" : PviewPH()
        End Select

        If DtGrid.Rows.Count > 0 Then
            DtGrid.Rows(0).Activated = True
            DtGrid.Focus()
        End If
    End Sub

End Class
