' Builds the list of a supplier's invoices that still have an unpaid balance by querying MySQL and
' filling the DTFak table. FTampil1 disables two toolbar tools and opens a connection. It runs a
' query that joins invoice headers to payment details, computes each invoice's remaining amount,
' and adds a numbered row for each positive balance. The connection, command and SQL text are held
' in fields that are reassigned on every call. gSqlPart is placed directly into the WHERE clause,
' so it must be set before the call.
Imports MySql.Data.MySqlClient
Partial Public Class FrmTT
    Inherits Form

    Private KlsKoneksi As New WELTEVIK
    ' A piece of the open invoices' query.
    Dim gSqlPart As String = ""

    Private KoneksiDb As MySqlConnection
    Private TeksSql As String
    Private KmdSql As MySqlCommand
    Private cee5045afb4c700f9c756edba263988ef As String

    Function FTampil1(ByVal strsup As String) As Boolean
        TBarMgr.Tools(K0000).SharedProps.Enabled = K0001
        TBarMgr.Tools(K0002).SharedProps.Enabled = K0003
        Me.Cursor = Cursors.WaitCursor
        KoneksiDb = KlsKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        cee5045afb4c700f9c756edba263988ef = ""

        Dim KRD As MySqlDataReader
        Dim kRecCount As Boolean = K0004
        Dim i1 As Integer
        ' Clearing first means that after a failed query the table holds only rows from this call.
        DTFak.Rows.Clear()
        Try
            KoneksiDb.Open()
            TeksSql = "select t1.nokb_krd,t2.bayar,t1.total " _
                    & "FROM t_kb_hd t1 " _
                    & "LEFT JOIN t_kb_dt5 t2 ON t1.nokb_krd=t2.selected_krd " _
                    & "WHERE t1.sup_npwp=" & gSqlPart & K0005 & MySqlHelper.EscapeString(strsup) & K0006
            KmdSql = New MySqlCommand(TeksSql, KoneksiDb)
            KmdSql.CommandTimeout = K0007
            KRD = KmdSql.ExecuteReader
            i1 = K0008
            While KRD.Read
                Dim KB As String = IIf(IsDBNull(KRD.Item(K0009)), "", KRD.Item(K0009))
                Dim STAT As String = IIf(IsDBNull(KRD.Item(K0012)), K0014, KRD.Item(K0012))
                Dim NV As Decimal = IIf(IsDBNull(KRD.Item(K0015)), K0017, KRD.Item(K0015))
                Dim BYR As Decimal = IIf(IsDBNull(KRD.Item(K0018)), K0020, KRD.Item(K0018))
                ' Unless STAT or KB matches one of the listed constants, the nominal value is
                ' divided by K0025 before the payment is subtracted.
                If STAT <> K0021 And (KB <> K0022 And KB <> K0023) Then
                    NV = CDec(CDbl(NV) / K0025)
                End If
                ' This gives the remaining balance; for example, a value of 1000 with 400 paid
                ' leaves 600 and a row is added, while 1000 paid leaves 0 and the invoice is
                ' skipped.
                BYR = NV - BYR
                If BYR > 0 Then
                    ' i1 only advances for rows that are added, so row numbers stay consecutive.
                    i1 = i1 + K0027
                    Dim DR As DataRow = DTFak.NewRow
                    DR(K0028) = i1
                    DR(K0029) = IIf(IsDBNull(KRD.Item(K0030)), K0032, KRD.Item(K0030))
                    DR(K0033) = KRD.GetDateTime(K0034)
                    DR(K0035) = BYR
                    DR(K0036) = K0037
                    DR(K0038) = FNoUrut()
                    DR(K0039) = IIf(IsDBNull(KRD.Item(K0040)), "", KRD.Item(K0040))
                    DTFak.Rows.Add(DR)
                    kRecCount = K0043
                End If
            End While

            KRD.Close()
        Catch ex As Exception
            ' After an error, any rows added before it remain, and the return value reflects them.
            Dim d As DialogResult = MessageBox.Show(K0044 & ex.Message.ToString)
        End Try

        KoneksiDb.Close()
        Me.Cursor = Cursors.Default
        ' The third tool is enabled only when at least one row was added and Ps_ap11 equals K0045.
        If kRecCount And Ps_ap11 = K0045 Then
            TBarMgr.Tools(K0046).SharedProps.Enabled = K0047
        End If
        Return kRecCount
    End Function

End Class
