Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient.MySqlCommand

Public Class FrmAlert
    Dim Cfg As New WELTEVIK
    Dim DFile As New WELTEVIKTra
    Dim FUser As New WELTEVIKUser
    Dim conn As New MySql.Data.MySqlClient.MySqlConnection
    Dim sSql As String
    Dim cmd As MySql.Data.MySqlClient.MySqlCommand
    Dim X As String
    Dim iRow As Integer
    Dim bFlag As Boolean

    ''' <summary>
    ''' PStok runs first because the emptiness check below reads the rows it fills into DtStok.
    ''' </summary>
    Private Sub FrmAlert_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PStok()
        ' The window closes when no material qualifies.
        If DtStok.Rows.Count = 0 Then Me.Close()
    End Sub
    Sub PStok()
        Dim Myconn As New MySql.Data.MySqlClient.MySqlConnection

        Me.Cursor = Cursors.WaitCursor
        Dim A As String = ""
        Myconn = Cfg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Dim iRow As Integer
            Dim StokFisik, StokMinimal As Decimal

            Myconn.Open()
            A = "select *, "
            ' The subquery sums saldoakhir for each material over the server's current month and
            ' year; a material with no saldo rows for that month gets NULL here.
            A = A & "(select sum(ifnull(saldoakhir,0)) from " & SvrDB_ & ".saldo where bahankode=A.bahankode and bulan=month(now()) and tahun=year(now())) as Fisik from bahan A "
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(A, Myconn)
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader
            ' The table is cleared only after the query has run, so a failed query leaves the
            ' previous rows shown.
            DtStok.Rows.Clear()
            Do While dr.Read
                ' A NULL Fisik, as for a material with no saldo rows this month, counts as 0, so
                ' such a material is listed whenever its minimum is positive.
                StokFisik = IIf(IsDBNull(dr("fisik")), 0, dr("fisik"))
                StokMinimal = IIf(IsDBNull(dr("stokminimal")), 0, dr("stokminimal"))
                ' Strictly less: stock equal to the minimum is not listed. Fisik 8 and minimum
                ' 10 give Selisih -2.
                If StokFisik < StokMinimal Then
                    ' This local iRow hides the form's field of the same name and starts at 0, so
                    ' the first listed row is numbered 1.
                    iRow = iRow + 1
                    Dim dta As DataRow = DtStok.NewRow
                    ' No counts only the listed materials, not all materials read.
                    dta.Item(0) = iRow
                    dta.Item(1) = IIf(IsDBNull(dr("bahannama")), "", dr("bahannama"))
                    dta.Item(2) = IIf(IsDBNull(dr("Satuan")), "", dr("Satuan"))
                    dta.Item(3) = StokFisik
                    dta.Item(4) = StokMinimal
                    dta.Item(5) = StokFisik - StokMinimal
                    DtStok.Rows.Add(dta)
                End If
            Loop
            dr.Close()

        Catch ex As Exception
            MessageBox.Show("Proses Salah.." & ex.Message)
        End Try
        Myconn.Close()
        Me.Cursor = Cursors.Default
    End Sub

End Class
