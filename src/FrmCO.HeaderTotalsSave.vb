' Recalculates a transaction's totals and saves them to the header, keeping the form's amount
' fields in step. PsimpanHeader first sums the grid rows into CEdtTotal and calls phitung. It then
' opens a MySQL connection and reads the stored address, discount and down payment through
' sp_CONTROLPCL. If that call returns no rows and M_RUTINGAMBILOB is True, it rebuilds the total
' from TCOO lines through sp_COO and fills in the discount, payable and tax fields. It always
' finishes by sending the discount amount, payable and down payment to sp_MGCRYHROCRD, and showing
' any error in a message box.
Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    Dim nWELTEVIK As New WELTEVIK
    ' The header procedures' settings and parameters.
    Dim M_RUTINGAMBILOB As Boolean = True
    Dim M_PPNENABLE As Integer = 1
    ''' <summary>
    ''' Compared as a yyyyMMdd string with the form date to choose between the 11 and 10 percent tax
    ''' rates.
    ''' </summary>
    Dim M_PPNDATE As String = "20220401"
    Dim trcO As String = "CO"
    Dim vertt As String = ""
    Dim NamePC As String = Environment.MachineName
    Dim pKosong As String = ""
    ' Hidden lookup: the error message is named only (none shipped, so it reads as Nothing).
    Private ReadOnly Property pMsg12 As String = My.Resources.ResourceManager.GetString("pMsg12")
    Dim kon As MySql.Data.MySqlClient.MySqlConnection
    Dim Sjson As String
    ''' <summary>
    ''' Customer rows that CboAddr_GotFocus searches by cID; they must hold cID and cAddr columns.
    ''' </summary>
    Dim DtTemp As New DataTable

    Public Sub PsimpanHeader(ByVal strtrno As String)
        Cursor = Cursors.WaitCursor
        Dim NRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim M_Total As Decimal
        Dim NCheck As Boolean
        For Each NRow In GrdCO.Rows
            ' Rows with an empty cnoh are left out of the grid total.
            If NRow.Cells("cnoh").Value <> "" Then
                M_Total += NRow.Cells("cTotal").Value
            End If
        Next
        Dim M_BRCPH, M_DISCE, M_DISCH, M_DP, M_PPN As Decimal
        Dim M_Addr As String
        Dim NReader As MySql.Data.MySqlClient.MySqlDataReader
        CEdtTotal.Value = M_Total
        phitung("cTotal")
        kon = nWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Sjson = "call sp_CONTROLPCL(@ppnenable, @trno, @trc, @pc)"
        ' Any row from sp_CONTROLPCL clears this flag, which skips the recomputation below.
        NCheck = M_RUTINGAMBILOB
        M_Addr = ""
        M_DISCE = 0
        M_DISCH = 0
        M_BRCPH = 0
        ' Reset after it is shown so that the line-based recomputation starts from zero.
        M_Total = 0
        M_DP = 0
        Try
            kon.Open()
            sqlcmd = New MySql.Data.MySqlClient.MySqlCommand(Sjson, kon)
            sqlcmd.Parameters.AddWithValue("@ppnenable", CStr(M_PPNENABLE))
            sqlcmd.Parameters.AddWithValue("@trno", strtrno)
            sqlcmd.Parameters.AddWithValue("@trc", trcO)
            sqlcmd.Parameters.AddWithValue("@pc", NamePC)
            NReader = sqlcmd.ExecuteReader()
            ' If several rows come back, the last row's values are the ones kept.
            While NReader.Read
                NCheck = False
                M_Addr = IIf(IsDBNull(NReader("cAddr")), "", NReader("cAddr"))
                M_DISCE = IIf(IsDBNull(NReader("cdisce")), 0, NReader("cdisce"))
                M_DP = IIf(IsDBNull(NReader("cDP")), 0, NReader("cDP"))
            End While
            NReader.Close()
            If NCheck = True Then
                Sjson = "call sp_COO(@vert, '', @trc, @query, @pc)"
                sqlcmd = New MySql.Data.MySqlClient.MySqlCommand(Sjson, kon)
                sqlcmd.Parameters.AddWithValue("@vert", vertt)
                sqlcmd.Parameters.AddWithValue("@trc", trcO)
                sqlcmd.Parameters.AddWithValue("@query", "select * FROM TCOO WHERE txnO='" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(strtrno) & "' ORDER BY cIDA;")
                sqlcmd.Parameters.AddWithValue("@pc", NamePC)
                NReader = sqlcmd.ExecuteReader()
                ' Each line adds cTotal minus cDisc, with nulls counted as 0; lines (500, 50) and
                ' (300, 0) give 750.
                While NReader.Read
                    M_BRCPH = IIf(IsDBNull(NReader("cTotal")), 0, NReader("cTotal"))
                    Dim M_DiskPeMBli As Decimal = IIf(IsDBNull(NReader("cDisc")), 0, NReader("cDisc"))
                    Dim N_Diskon2 As Decimal = M_BRCPH - M_DiskPeMBli
                    M_Total += N_Diskon2
                End While
                NReader.Close()
                CEdtTotal.Value = M_Total
                CEdtDP.Value = M_DP
                If M_DISCE > 0 And M_Total > 0 Then
                    M_DISCH = M_Total * (M_DISCE / 100)
                    CEdtDisc.Value = M_DISCE
                    CEdtDiscA.Value = M_DISCH
                    M_Total = M_Total - M_DISCH
                    CEdtGTotal.Value = M_Total
                End If
                ' Payable is the total less the down payment, before any tax.
                M_BRCPH = M_Total - M_DP
                CEdtBayar.Value = M_BRCPH
                If M_Addr = pKosong Then
                    ' Fixed-width yyyyMMdd strings sort in date order, so a plain string
                    ' comparison picks the rate: a total of 1000 gives 110 tax on or after
                    ' M_PPNDATE, and 100 before it.
                    If DtpTgl.Value.ToString("yyyyMMdd") >= M_PPNDATE Then
                        M_PPN = CDbl(M_Total) * (11 / 100)
                    Else
                        M_PPN = CDbl(M_Total) * (10 / 100)
                    End If
                    CEdtPPN.Value = M_PPN
                    M_BRCPH = M_BRCPH + M_PPN
                    CEdtBayar.Value = M_BRCPH
                End If
            End If
            ' Runs whether or not the recomputation ran; when sp_CONTROLPCL returned a row, the
            ' discount and payable go out as 0 along with the stored down payment.
            Sjson = "call sp_MGCRYHROCRD(@disch, @brcph, @dp, 'BRTCO', @pc, @trno)"
            sqlcmd = New MySql.Data.MySqlClient.MySqlCommand(Sjson, kon)
            ' The invariant culture keeps a dot as the decimal separator, whatever the machine's
            ' locale.
            sqlcmd.Parameters.AddWithValue("@disch", M_DISCH.ToString(System.Globalization.CultureInfo.InvariantCulture))
            sqlcmd.Parameters.AddWithValue("@brcph", M_BRCPH.ToString(System.Globalization.CultureInfo.InvariantCulture))
            sqlcmd.Parameters.AddWithValue("@dp", M_DP.ToString(System.Globalization.CultureInfo.InvariantCulture))
            sqlcmd.Parameters.AddWithValue("@pc", NamePC)
            sqlcmd.Parameters.AddWithValue("@trno", strtrno)
            Dim N_Rec As Integer = sqlcmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim nres As DialogResult = MessageBox.Show(pMsg12 & ex.Message)
        End Try
        ' Reached both after success and after a caught error; the wait cursor is then restored.
        kon.Close()
        Cursor = Cursors.Default
    End Sub

    Private Sub CboAddr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboAddr.GotFocus
        If CboCus.Text <> "" Then
            ' Stops at the first row whose trimmed cID matches the trimmed combo text and passes
            ' that row's cAddr to pAddr.
            For Each NRw In DtTemp.Rows
                If NRw("cID").ToString.Trim = CboCus.Text.Trim Then
                    pAddr(NRw("cAddr"))
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub DtpTgl_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpTgl.ValueChanged
        ' Runs phitung on every date change, with an empty argument where PsimpanHeader passes
        ' "cTotal".
        phitung("")
    End Sub
End Class
