' Fills pricing cells on GridSJ's active row from joined header and detail tables, and computes
' the next line sequence number. PTampilCO_harga filters on the TBoxCO text, WSTR2, a product code
' and a line number, then derives a unit price from the fetched values. FNoUrut reads DTSJ to
' number a new line.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    Private cls As New WELTEVIK
    Dim WSTR2 As String = ""
    Dim STR As String

    Sub PTampilCO_harga(ByVal strkdprod As String, ByVal Intlnco As Integer)
        ' Commits pending grid edits first, so the liter value checked below is current.
        GridSJ.UpdateData()
        Cursor = Cursors.WaitCursor
        cn = cls.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            cn.Open()
            STR = "select format(PERDETAIL.c5f273305e5f6c72cfa0a6773fd157fcf,0) , " & _
                                               "  PERHEADER.ce3066890319e6dcb0993ed2a34b31e84  , " & _
                                               "  PERHEADER.cd0e8468abe7884113b410c5b563d5029 " & _
                                               "  from PERHEADER , PERDETAIL " & _
                                               "  where PERHEADER.c8ffe93c074ca08b04b794b826a97f2d5=PERDETAIL.c8ffe93c074ca08b04b794b826a97f2d5 " & _
                                               "  and PERHEADER.c7a6c13b4688b182323e0841d306a02ce=@co " & _
                                               "  and PERHEADER.c4e8e72f5314d8bb13387ebdc889483ca=@wstr " & _
                                               "  and PERDETAIL.c4f2584d4c8ed93b6b379cb393318211e=@kdprod " & _
                                               "  and PERDETAIL.ce92c76f4bcde38be19c05cf3b36846dd=" & Intlnco & ""
            cmd = New MySqlCommand(STR, cn)
            cmd.Parameters.AddWithValue("@co", TBoxCO.Text.Trim)
            cmd.Parameters.AddWithValue("@wstr", WSTR2)
            cmd.Parameters.AddWithValue("@kdprod", strkdprod)
            Dim sdr As MySqlDataReader = cmd.ExecuteReader

            Dim dblTotaldijual As Decimal = 0.0
            ' Only the first matching row is used because Exit While stops the loop; with no match
            ' the active row keeps its values.
            While sdr.Read
                dblTotaldijual = If(sdr.IsDBNull(0), 0, sdr.GetDecimal(0))
                GridSJ.ActiveRow.Cells("co_panen").Value = If(sdr.IsDBNull(1), 0, sdr.GetDecimal(1))
                GridSJ.ActiveRow.Cells("co_periode").Value = If(sdr.IsDBNull(2), 0, sdr.GetDecimal(2))
                GridSJ.ActiveRow.Cells("hrg_rata_rata").Value = IIf(IsDBNull(sdr.GetDecimal(3)) = True, 0, sdr.GetDecimal(3))

                ' The price is set only when both the sold total and liter are positive, so the
                ' division below never divides by zero.
                If dblTotaldijual > 0 And GridSJ.ActiveRow.Cells("liter").Value > 0 Then
                    ' For example, hrg_rata_rata 150000 over a sold total of 50 gives hrg 3000.
                    GridSJ.ActiveRow.Cells("hrg").Value = GridSJ.ActiveRow.Cells("hrg_rata_rata").Value / dblTotaldijual
                End If
                Exit While

            End While
            sdr.Close()

        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Error pada prosedur Menampilkan Asset Tetap Berdasarkan Musim, Hubungi administrator. " & ex.Message.ToString)
        End Try
        ' Runs after success or a handled error, so the connection is closed and the cursor
        ' restored either way.
        cn.Close()
        Cursor = Cursors.Default
    End Sub

    Function FNoUrut() As Integer
        Dim intHitung As Integer = 0
        ' With no grid rows the lookup is skipped and the result is 1.
        If GridSJ.Rows.Count > 0 Then
            ' Takes no_urut from the row with the highest nomor, not the highest no_urut; if that
            ' row has no_urut 7, the function returns 8.
            Dim sdrDT As DataRow() = DTSJ.Select("", "nomor desc")
            For i As Integer = 0 To sdrDT.Length - 1 Step 1
                intHitung = sdrDT(i).Item("no_urut")
                Exit For
            Next
        End If
        intHitung = intHitung + 1
        Return intHitung
    End Function
End Class
