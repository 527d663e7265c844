Imports System.Data.SqlClient
Imports System.IO.Path
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports MySql.Data.MySqlClient

Partial Public Class FrmClosing
    ''' <summary>
    ''' Builds opening balances from every stock movement type into DtLaporanGudang, writes the
    ''' positive ones to tbhistoribarang as ADJ rows dated DttglAwalPeriode, then moves the branch's
    ''' closing from Ready to Running. It always returns True; a failure only shows a message box.
    ''' </summary>
    Function Chk_Saldo_Awal(ByVal strdtfrom As String, ByVal strdtto As String, ByVal DttglAwalPeriode As Date) As Boolean
        ' DtLaporanGudang is used as an in-memory accumulator. Each row is one key of GdgCode,
        ' BrgType, BrgCode and BrgLocation, and Qty1, Qty2 and Qty3 hold running totals for that
        ' key.
        Dim CrReport As New DsLapGudang
        ' Only F_con is called on this instance. It builds the connection from Ps_Server,
        ' Ps_User_A, Ps_Pass_S and SvrDB_, and nothing else from the library is used in this
        ' method.
        Dim LibWELTEVIK As New WELTEVIK
        Dim vbConnect As MySqlConnection
        ' SQL is reassigned for each movement section and passed to BukaReader. SvrDB_ is spliced
        ' into every statement as a schema prefix, so every table and view is read from that
        ' database whatever the connection's default schema is.
        Dim SQL As String = ""
        ' Totals are added onto existing rows, so the table must start empty on every call or a
        ' second run would count everything twice.
        CrReport.Tables("DtLaporanGudang").Rows.Clear()

        ' This fresh connection object is replaced at once by the one F_con returns, and that
        ' returned object is the one opened, shared by every reader and closed at the end.
        vbConnect = New MySqlConnection
        ' All readers and commands below share this one connection.
        vbConnect = LibWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' The outer Try covers opening the connection and every movement read. The writes further
        ' down each sit in their own inner Try, so a failed write never reaches the outer Catch,
        ' while a failed read skips every later step.
        Try
            ' Connector/NET allows only one open reader per connection, so each section must close
            ' its reader before the next BukaReader call.
            vbConnect.Open()

            ' Every query gets the same three parameters, bound from the branch text box and the
            ' two date strings, with a 100-second timeout. A query that does not mention a
            ' parameter simply ignores it.
            Dim BukaReader As Func(Of String, MySqlDataReader) =
                Function(TeksSQL As String)
                    ' A new command is built on each call, but all of them share vbConnect. The
                    ' caller owns the returned reader and must close it, which every section below
                    ' does right after its While loop.
                    Dim CmdBaca As New MySqlCommand(TeksSQL, vbConnect)
                    ' CommandTimeout is in seconds, so each query may run for up to 100 seconds.
                    ' If it runs longer, Connector/NET throws, and because no section read has its
                    ' own Try, that exception goes to the outer Catch.
                    CmdBaca.CommandTimeout = 100
                    ' @Cabang is used as LIKE '%' + branch + '%' on DocNo, so any document number
                    ' that contains the branch code anywhere is counted.
                    CmdBaca.Parameters.AddWithValue("@Cabang", KodeCabang.Trim)
                    ' The period is half-open for most sections: Dtdocdate >= @DtFrom AND < @DtTo.
                    ' A document dated exactly @DtTo belongs to the next period.
                    CmdBaca.Parameters.AddWithValue("@DtFrom", strdtfrom)
                    ' Both dates are bound as plain strings, exactly as the caller passed them, so
                    ' MySQL compares Dtdocdate against that text. The caller has to supply a form
                    ' MySQL reads as a date, such as yyyy-MM-dd.
                    CmdBaca.Parameters.AddWithValue("@DtTo", strdtto)
                    ' ExecuteReader with no CommandBehavior leaves the connection open when the
                    ' reader closes, which lets the next section reuse vbConnect without reopening
                    ' it.
                    Return CmdBaca.ExecuteReader
                End Function

            '1. Pemasukan
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetildo AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND A.Dtdocdate <@DtFrom GROUP BY GdgCode,BrgCode,DocNo ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 1 is the only one that reads dates before @DtFrom (Dtdocdate < @DtFrom), not
            ' dates inside the period. GROUP BY includes DocNo, so the same key arrives once per
            ' document and is summed here.
            Dim SqCmd2 As MySqlDataReader = BukaReader(SQL)

            ' These working variables are shared by every section and overwritten on each reader
            ' row. A table row's key is the four values KolGdg, KolNama2, KolBrg and KolNama,
            ' matched against GdgCode, BrgType, BrgCode and BrgLocation.
            Dim KolGdg As String = ""
            Dim KolBrg As String
            Dim KolNama As String
            Dim KolNama2 As String = ""

            ' VB names are case-insensitive, so the later For Each dtrow loops over the whole
            ' table reuse this same variable rather than declaring a new one.
            Dim dtRow As DataRow
            Dim dtRow2 As DataRow
            ' BolDtGet is a Boolean but is set with 0 and 1. VB converts 0 to False and 1 to True,
            ' so the test BolDtGet = 0 holds only while no existing row has taken the current
            ' quantity.
            Dim BolDtGet As Boolean

            Dim KolQty1 As Decimal
            Dim KolQty2 As Decimal

            ' Column mapping used by every section: the reader's AcuanDcmNo goes into the table's
            ' BrgCode column, and the reader's BrgCode goes into BrgLocation. Later steps rely on
            ' this layout.
            While SqCmd2.Read
                ' A null warehouse code becomes an empty string, so such reader rows still group
                ' under a key of their own instead of being dropped.
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                ' KolBrg holds AcuanDcmNo, not the item code; KolNama holds the item code.
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                ' Qty arrives as DECIMAL(18,4) because of the CONVERT in the query, so four
                ' decimal places carry through into the Decimal values and the row counters.
                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                ' The flag is reset for each reader row, so a key is either updated once or added
                ' once.
                BolDtGet = 0

                ' Rows are only added when no match exists, so there is at most one row per key,
                ' and Exit For stops at that row.
                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    ' IIf evaluates both of its arguments, so the reader's Qty is read even when
                    ' it is null. Reading a DBNull item does not throw, and IIf then picks 0. The
                    ' += works on the row's Object value through late binding.
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    ' SaldoAwal is recomputed after every addition, so it stays current without a
                    ' final pass. Example: Qty1 4 + 6 = 10 and Qty2 -3 with Qty3 0 gives SaldoAwal
                    ' 7.
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                ' A new key starts its unused counters at 0 so the SaldoAwal formula never meets
                ' DBNull.
                If BolDtGet = 0 Then
                    ' NewRow only builds a detached row with the table's columns. The row takes
                    ' part in later Select lookups only after Rows.Add below attaches it, which is
                    ' what lets the next reader row with the same key find and update it.
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    ' Worked example: the first document for a new key with Qty 12 leaves Qty1 12,
                    ' Qty2 0, Qty3 0 and SaldoAwal 12. A second document for that key with Qty 8
                    ' goes through the Select branch instead and brings Qty1 and SaldoAwal to 20.
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    ' Every row this method adds carries StatusData 'AWAL'.
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            ' Closed before the next section reuses SqCmd2 on the same connection.
            SqCmd2.Close()

            '2. Pengeluaran
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilsj AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Sections marked (-) add their Qty into Qty2, and SaldoAwal adds Qty2 rather than
            ' subtracting it. A row therefore lowers the balance only when its Qty is negative.
            ' This query does not negate its Qty.
            SqCmd2 = BukaReader(SQL)
            ' Section 2 reads tbdetilsj inside the period, with Dtdocdate from @DtFrom up to but
            ' not including @DtTo. Section 1, by contrast, reads everything before @DtFrom.
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                ' This lookup also finds rows created by section 1, because the key does not
                ' record which section added a row. Only the counter being increased differs
                ' between sections.
                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    ' Worked example: a key at Qty1 10 that meets a section-2 row with Qty -4 ends
                    ' at Qty2 -4 and SaldoAwal 6. A Qty of 4 would raise SaldoAwal to 14 instead.
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    ' A key first seen in this section starts Qty1 at 0, so its balance is just
                    ' its Qty2 total until a later Qty1 section adds to it.
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '3. Selisih OPNAME - (+)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetiladj AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='0' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' tbdetiladj is read twice and split on DtlCNA: '0' rows go to Qty1 here, and '1' rows
            ' go to Qty2 in the next section.
            SqCmd2 = BukaReader(SQL)
            ' Section 3 reads the tbdetiladj lines with DtlCNA '0' inside the period and adds
            ' their per-document totals to Qty1.
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                BolDtGet = 0
                ' For example, a section-1 key at Qty1 10 whose adjustment document totals 2 here
                ' ends at Qty1 12, and at SaldoAwal 12 if its Qty2 is still 0.
                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    ' Qty3 is set to 0 here as in every section, and no section ever adds to it,
                    ' so throughout this method SaldoAwal equals Qty1 + Qty2.
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '4. Selisih OPNAME - (-)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetiladj AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='1' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 4 reads the tbdetiladj lines with DtlCNA '1'. A line whose DtlCNA is neither
            ' '0' nor '1' is picked up by neither section 3 nor section 4.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    ' Qty2 gathers every Qty2 section into one running total. Once a quantity is
                    ' added, the row keeps no record of which source table it came from.
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '5. Sales Return - (+)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilsr AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='0' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' The sales return, purchase return, non-CNA, CNA and ditolak toko tables use the same
            ' DtlCNA split: '0' into Qty1 and '1' into Qty2.
            SqCmd2 = BukaReader(SQL)
            ' Section 5 reads sales returns from tbdetilsr with DtlCNA '0' into Qty1. Like every
            ' grouped section it requires AcuanDcmNo to be not null, so lines without one never
            ' reach the table.
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '6. Sales Return - (-)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilsr AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='1' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 6 reads the tbdetilsr sales-return lines with DtlCNA '1' and adds them to
            ' Qty2 with the sign they are stored with.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '7. Purchase Return - (+)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilpr AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='0' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 7 reads purchase returns from tbdetilpr with DtlCNA '0' into Qty1, keeping
            ' each returned quantity's sign as stored.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '8. Purchase Return - (-)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilpr AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='1' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 8 reads the tbdetilpr purchase-return lines with DtlCNA '1' into Qty2.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '9. Transfer Stock IN (From Other Warehouse) - (+)
            SQL = "SELECT A.AcuanDcmNo AS AcuanDcmNo,A.GdgCode AS GdgCode,BrgCode,BrgType,BrgLocation,(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM (SELECT A.* FROM " & SvrDB_ & ".tbdetiltsttotgdg AS A INNER JOIN " & SvrDB_ & ".tbhdrtsttogdg AS B ON A.DocNo=B.DocNo WHERE " & _
                  "DtlDiskon='" & DocLock & "' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo AND A.GdgCode like 'GU-%') AS A JOIN " & SvrDB_ & ".tbdetiltsttotgdgx AS C ON A.AcuanDcmNo=C.AcuanDcmNo JOIN " & SvrDB_ & ".tbmasterbarang2 AS D ON A.BrgCode=D.BrgDocNo WHERE " & _
                  "DtlDiskon='" & DocLock & "' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo AND C.GdgCode like '%GU-%' ORDER BY GdgCode,BrgCode,DocNo"

            ' The transfer queries have no SUM or GROUP BY, so each detail line is a separate
            ' reader row and is summed here. They do not use @Cabang. IN keeps detail lines whose
            ' own GdgCode starts with 'GU-' and that have a tbdetiltsttotgdgx row whose GdgCode
            ' contains 'GU-'.
            SqCmd2 = BukaReader(SQL)
            ' The DtlDiskon and period filters appear inside derived table A and again in the
            ' outer WHERE. Each tbdetiltsttotgdgx row that shares a line's AcuanDcmNo produces its
            ' own reader row, and each reader row is added separately.
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    ' Each reader row here is one transfer line, so two lines of 3 for the same
                    ' key bring that key's Qty1 up by 6.
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '10. Transfer Stock OUT (To Other Warehouse) - (-)
            SQL = "SELECT A.AcuanDcmNo AS AcuanDcmNo,A.GdgCode AS GdgCode,BrgCode,BrgType,BrgLocation,(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM (SELECT A.* FROM " & SvrDB_ & ".tbdetiltsttotgdg AS A INNER JOIN " & SvrDB_ & ".tbhdrtsttogdg AS B ON A.DocNo=B.DocNo WHERE " & _
                  "DtlDiskon='" & DocLock & "' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo AND B.GdgCode like 'GU-%') AS A JOIN " & SvrDB_ & ".tbdetiltsttotgdgx AS C ON A.AcuanDcmNo=C.AcuanDcmNo JOIN " & SvrDB_ & ".tbmasterbarang2 AS D ON A.BrgCode=D.BrgDocNo WHERE " & _
                  "DtlDiskon='" & DocLock & "' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo AND C.GdgCode like '%GU-%'"

            ' OUT filters on the header's GdgCode instead of the detail's. It has no ORDER BY,
            ' which does not change the totals because accumulation is keyed, not sequential.
            SqCmd2 = BukaReader(SQL)
            ' Section 10 still outputs the derived table's own GdgCode, so the quantity is booked
            ' to the detail line's warehouse even though the filter tests the header's warehouse.
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "'", "")
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '11. Non CNA - (+)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilnca AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='0' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 11 reads tbdetilnca lines with DtlCNA '0' into Qty1. From this section on,
            ' the lookup filter also tests StatusData.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                ' Every row in the table was created with StatusData 'AWAL', so the extra filter
                ' term matches the same rows as the filters in sections 1 to 10.
                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '12. Non CNA - (-)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilnca AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='1' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 12 reads the tbdetilnca lines with DtlCNA '1' into Qty2.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '13. CNA - (+)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilcna AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='0' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 13 reads tbdetilcna lines with DtlCNA '0' into Qty1, with the same grouping
            ' and branch substring match as the earlier grouped sections.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '14. CNA - (-)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilcna AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='1' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 14 reads the tbdetilcna lines with DtlCNA '1' into Qty2.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '15. DItolak Toko - (+)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilditolaktoko AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='0' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 15 reads tbdetilditolaktoko lines with DtlCNA '0' into Qty1.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '16. DItolak Toko - (-)
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,B.BrgType,BrgLocation,SUM(CONVERT(DtlDOQty,DECIMAL(18,4))) AS Qty FROM " & SvrDB_ & ".tbdetilditolaktoko AS A JOIN " & SvrDB_ & ".tbmasterbarang2 AS B ON A.BrgCode=B.BrgDocNo WHERE AcuanDcmNo is not null AND A.DocNo Like CONCAT('%',@Cabang,'%') AND " & _
                                                            "DtlDiskon='" & DocLock & "' AND DtlCNA='1' AND A.Dtdocdate >=@DtFrom AND A.DtDocDate < @DtTo GROUP BY GdgCode,BrgCode,DocNo  ORDER BY GdgCode,BrgCode,DocNo"

            ' Section 16 reads the tbdetilditolaktoko lines with DtlCNA '1' into Qty2.
            SqCmd2 = BukaReader(SQL)
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '17. Konversi Barang - (+)
            SQL = "SELECT Convert(AcuanDcmNo,char(50)) as AcuanDcmNo,GdgCode,BrgCode,`BrgType`, `BrgLocation`,(Qty) as Qty FROM (SELECT * FROM `" & SvrDB_ & "`.`vwkonversikeluar` WHERE Dtdocdate >=@DtFrom AND Dtdocdate <@DtTo AND DocNo Like CONCAT('%',@Cabang,'%') UNION ALL " & _
                  "SELECT * FROM `" & SvrDB_ & "`.`vwkonversimasuk` WHERE Dtdocdate >=@DtFrom AND Dtdocdate <@DtTo AND DocNo Like CONCAT('%',@Cabang,'%')) AS K ORDER BY GdgCode,BrgCode,DocNo"

            ' Both conversion views are added to Qty1 with their Qty as stored. These queries have
            ' no DtlDiskon filter. AcuanDcmNo is converted to char(50) so it reads as a string
            ' like the other sections.
            SqCmd2 = BukaReader(SQL)
            ' UNION ALL keeps every row of vwkonversikeluar and vwkonversimasuk, identical rows
            ' included. Both SELECT * branches must return the same number of columns for the
            ' union to run. The outer query then picks its columns by name from the derived table
            ' K.
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty1 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    ' Worked example: two conversion rows of 5 and -2 for one key add 3 to that
                    ' key's Qty1.
                    dtRow("Qty1") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next

                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty2") = 0
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '18. Konversi Barang - (-)
            SQL = "SELECT Convert(AcuanDcmNo,char(50)) as AcuanDcmNo,GdgCode,BrgCode,`BrgType`, `BrgLocation`,(Qty)*-1 as Qty FROM (SELECT * FROM `" & SvrDB_ & "`.`vwkonversimasukx` WHERE Dtdocdate >=@DtFrom AND Dtdocdate <@DtTo AND DocNo Like CONCAT('%',@Cabang,'%') UNION ALL " & _
                  "SELECT * FROM `" & SvrDB_ & "`.`vwkonversikeluarx` WHERE Dtdocdate >=@DtFrom AND Dtdocdate <@DtTo AND DocNo Like CONCAT('%',@Cabang,'%')) AS K ORDER BY GdgCode,BrgCode,DocNo"

            ' Qty is negated in SQL (*-1) before it goes into Qty2. A stored 5 arrives as -5, and
            ' SaldoAwal drops by 5.
            SqCmd2 = BukaReader(SQL)
            ' Section 18 reads the vwkonversimasukx and vwkonversikeluarx views, not the two views
            ' read in section 17.
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            '18. Memerahkan Barang
            SQL = "SELECT AcuanDcmNo,GdgCode,BrgCode,BrgType,BrgLocation,(CONVERT(DtlDOQty,DECIMAL(18,4)))*-1 AS Qty FROM " & SvrDB_ & ".tbdetilmemerahkanbarang WHERE " & _
                  "DtlDiskon='" & DocLock & "' AND Dtdocdate >=@DtFrom AND Dtdocdate <@DtTo AND DocNo Like CONCAT('%',@Cabang,'%') ORDER BY GdgCode,BrgCode,DocNo"

            ' Also negated in SQL and added to Qty2, so each line lowers SaldoAwal by its stored
            ' quantity.
            SqCmd2 = BukaReader(SQL)
            ' This query has no join to tbmasterbarang2 and no test that AcuanDcmNo is not null.
            ' BrgType and BrgLocation therefore come from the detail table itself, and a null
            ' AcuanDcmNo becomes an empty BrgCode in the key.
            While SqCmd2.Read
                KolGdg = IIf(IsDBNull(SqCmd2.Item("GdgCode")) = True, "", SqCmd2.Item("GdgCode"))
                KolNama2 = IIf(IsDBNull(SqCmd2.Item("BrgType")) = True, "", SqCmd2.Item("BrgType"))
                KolBrg = IIf(IsDBNull(SqCmd2.Item("AcuanDcmNo")) = True, "", SqCmd2.Item("AcuanDcmNo"))
                KolNama = IIf(IsDBNull(SqCmd2.Item("BrgCode")) = True, "", SqCmd2.Item("BrgCode"))

                KolQty2 = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))

                BolDtGet = 0

                For Each dtRow In CrReport.Tables("DtLaporanGudang").Select("GdgCode = '" & KolGdg.Trim & "' AND BrgType='" & KolNama2.Trim & "' AND BrgCode ='" & KolBrg & "' AND BrgLocation = '" & KolNama & "' AND StatusData = 'AWAL'", "")
                    ' Worked example: a stored line of 7 arrives as -7, so a key at SaldoAwal 10
                    ' falls to 3.
                    dtRow("Qty2") += IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow("SaldoAwal") = dtRow("Qty1") + dtRow("Qty2") - dtRow("Qty3")
                    BolDtGet = 1
                    Exit For
                Next
                If BolDtGet = 0 Then
                    dtRow2 = CrReport.Tables("DtLaporanGudang").NewRow
                    dtRow2("GdgCode") = KolGdg
                    dtRow2("BrgType") = KolNama2
                    dtRow2("BrgCode") = KolBrg
                    dtRow2("BrgLocation") = KolNama
                    dtRow2("Qty1") = 0
                    dtRow2("Qty2") = IIf(IsDBNull(SqCmd2.Item("Qty")) = True, 0, SqCmd2.Item("Qty"))
                    dtRow2("Qty3") = 0
                    dtRow2("SaldoAwal") = dtRow2("Qty1") + dtRow2("Qty2") - dtRow2("Qty3")
                    dtRow2("StatusData") = "AWAL"
                    CrReport.Tables("DtLaporanGudang").Rows.Add(dtRow2)
                End If
            End While
            SqCmd2.Close()

            ' Sqcmd gets its real command only at the status update at the end of the method.
            Dim Sqcmd As New MySqlCommand

            ' These RichTextBox instances are never added to a form; their Text holds the batched
            ' SQL.
            Dim RichEditControl1 As New RichTextBox
            Dim RichEditControl2 As New RichTextBox
            ' RowCount is shared by both write loops and by the flush tests inside them.
            Dim RowCount As Integer = 0

            RichEditControl1.Text = ""
            RichEditControl2.Text = ""
            ' KolQty3 receives SaldoAwal as a Decimal, and the & operator turns it into text for
            ' the INSERT literal.
            Dim KolQty3 As Decimal = 0
            ' Parameters accumulate on this one command for as long as the batch text keeps
            ' growing.
            Dim CmdHistori As New MySqlCommand("", vbConnect)
            ' This loop visits every table row, including keys whose SaldoAwal is zero or
            ' negative, unlike the positive-only loop further down.
            For Each dtrow In CrReport.Tables("DtLaporanGudang").Rows
                KolNama = dtrow("BrgLocation").ToString().Trim
                ' This is the table's BrgCode column, which holds AcuanDcmNo, and it is written to
                ' tbhistoribarang.BrgCode.
                KolBrg = dtrow("BrgCode").ToString().Trim
                ' The warehouse code is written to HisDocCode, not to a warehouse column.
                KolGdg = dtrow("GdgCode")
                KolQty1 = dtrow("Qty1")
                ' SaldoAwal is read exactly as the accumulation left it. It is not recomputed
                ' here.
                KolQty3 = dtrow("SaldoAwal")
                ' Parameter names take their suffix from the current count, and each row adds two
                ' parameters. The first row uses @hb0/@hg0, the second @hb2/@hg2, so names never
                ' collide within a batch.
                Dim IdxHis As Integer = CmdHistori.Parameters.Count
                ' The two codes are bound as parameters on CmdHistori, so their values go to the
                ' server separately from the statement text.
                CmdHistori.Parameters.AddWithValue("@hb" & IdxHis, KolBrg)
                CmdHistori.Parameters.AddWithValue("@hg" & IdxHis, KolGdg)
                ' The quantity and date are concatenated as literals and only the codes are bound.
                ' SaldoAwal is written to both HisQty and HisUnit.
                RichEditControl2.AppendText("INSERT INTO " & SvrDB_ & ".tbhistoribarang (BrgCode,HisType,HisCode,HisDocCode,HisDate,HisQty,HisUnit,HisQtyUsed,HisQtyUnused,HisQtyUnusedII)" +
                                            " VALUES(@hb" & IdxHis & ",'','ADJ',@hg" & IdxHis & ",'" & DttglAwalPeriode.ToString("yyyy-MM-dd") & "'," & KolQty3 & "," & KolQty3 & ",0,0,0);" & vbNewLine)
                ' RowCount is not reset after this loop, so the next loop starts from the row
                ' count mod 100. With 250 table rows it starts at 50, and its first flush comes
                ' after 50 positive rows.
                RowCount += 1
                ' The batch is considered for sending every 100 table rows, and RowCount is reset
                ' whether or not a send happens.
                If RowCount = 100 Then
                    RowCount = 0
                    If RichEditControl1.Text.Trim <> "" Then
                        Try
                            ' When the gate passes, RichEditControl2's INSERT batch runs first
                            ' with CmdHistori's parameters, and then RichEditControl1's text runs
                            ' as a separate command on the same connection.
                            CmdHistori.CommandText = RichEditControl2.Text
                            Dim row As Integer = CmdHistori.ExecuteNonQuery
                            Dim rowsAffected As Integer = New MySqlCommand(RichEditControl1.Text, vbConnect).ExecuteNonQuery
                        Catch ex As Exception
                        End Try
                        RichEditControl2.Text = ""
                        RichEditControl1.Text = ""
                        ' Clearing the parameters brings Parameters.Count back to 0, so the next
                        ' row's suffix starts at 0 again, matching the new empty text.
                        CmdHistori.Parameters.Clear()
                    End If
                End If
            Next
            ' The last batch is sent after the loop under the same gate and in the same order as
            ' the in-loop flush. Errors are absorbed by the empty Catch.
            If RichEditControl1.Text.Trim <> "" Then
                Try
                    CmdHistori.CommandText = RichEditControl2.Text
                    Dim row As Integer = CmdHistori.ExecuteNonQuery
                    Dim rowsAffected As Integer = New MySqlCommand(RichEditControl1.Text, vbConnect).ExecuteNonQuery
                Catch ex As Exception
                End Try
            End If

            ' The delete has its own Try, so a failed delete is ignored and the positive-balance
            ' inserts still run.
            Try
                ' This runs between the two loops. Every ADJ row dated DttglAwalPeriode is removed
                ' before the positive balances below are inserted, so rerunning the close for the
                ' same date does not stack them. The delete is not limited to a branch or
                ' warehouse.
                Dim rowsAffected As Integer = New MySqlCommand("Delete from " & SvrDB_ & ".tbhistoribarang WHERE HisCode='ADJ' AND HisDate='" & DttglAwalPeriode.ToString("yyyy-MM-dd") & "'", vbConnect).ExecuteNonQuery
            Catch ex As Exception
            End Try

            '=============================================================================================================================================================================
            PgrBar.Value += 1
            ' The whole method runs on the UI thread, so Refresh forces the bar to repaint now
            ' instead of after the method returns.
            PgrBar.Refresh()
            ' The text is cleared so that the first positive row below opens a new INSERT instead
            ' of appending to leftover text.
            RichEditControl1.Text = ""
            ' CmdSaldo collects the @sb, @sg and @sq parameters for the current batch. Its
            ' CommandText is set only at flush time.
            Dim CmdSaldo As New MySqlCommand("", vbConnect)

            ' Only keys with a positive SaldoAwal get an ADJ row. Zero and negative balances are
            ' not written.
            For Each dtrow In CrReport.Tables("DtLaporanGudang").Rows
                ' SaldoAwal is an Object here, so > 0 is a late-bound comparison. A row at 0.0001
                ' qualifies, and one at 0 does not.
                If dtrow("SaldoAwal") > 0 Then
                    ' Each row adds three parameters, so the suffixes go 0, 3, 6. The second row
                    ' uses @sb3, @sg3 and @sq3.
                    Dim IdxSaldo As Integer = CmdSaldo.Parameters.Count
                    ' The table's BrgCode column holds AcuanDcmNo, so that value is what goes to
                    ' tbhistoribarang.BrgCode, and GdgCode goes to HisDocCode.
                    CmdSaldo.Parameters.AddWithValue("@sb" & IdxSaldo, dtrow("BrgCode").ToString())
                    CmdSaldo.Parameters.AddWithValue("@sg" & IdxSaldo, dtrow("GdgCode").ToString())
                    ' Unlike the first loop, the balance is bound as a parameter. @sq appears
                    ' twice in the row text, so HisQty and HisUnit receive the same value.
                    CmdSaldo.Parameters.AddWithValue("@sq" & IdxSaldo, dtrow("SaldoAwal"))
                    ' The first row opens a multi-row INSERT ... VALUES(...), and later rows
                    ' append ,(...) to the same statement.
                    If RichEditControl1.Text = "" Then
                        ' Worked example: with positive rows at suffixes 0 and 3, the text becomes
                        ' INSERT ... VALUES(@sb0,'','ADJ',@sg0,date,@sq0,@sq0,0,0,0) followed by
                        ' ,(@sb3,'','ADJ',@sg3,date,@sq3,@sq3,0,0,0). HisType is empty, and
                        ' HisQtyUsed, HisQtyUnused and HisQtyUnusedII are 0.
                        RichEditControl1.AppendText("INSERT INTO " & SvrDB_ & ".tbhistoribarang (BrgCode,HisType,HisCode,HisDocCode,HisDate,HisQty,HisUnit,HisQtyUsed,HisQtyUnused,HisQtyUnusedII)" +
                                                    " VALUES(@sb" & IdxSaldo & ",'','ADJ',@sg" & IdxSaldo & ",'" + DttglAwalPeriode.ToString("yyyy-MM-dd") + "',@sq" & IdxSaldo & ",@sq" & IdxSaldo & ",0,0,0)" & vbNewLine)
                    Else
                        RichEditControl1.AppendText(",(@sb" & IdxSaldo & ",'','ADJ',@sg" & IdxSaldo & ",'" + DttglAwalPeriode.ToString("yyyy-MM-dd") + "',@sq" & IdxSaldo & ",@sq" & IdxSaldo & ",0,0,0)" & vbNewLine)
                    End If

                    ' Worked example: if RowCount starts at 0 and there are 230 positive rows,
                    ' flushes happen after rows 100 and 200, and the last 30 rows go out after the
                    ' loop.
                    RowCount += 1
                    ' A batch is sent once 100 positive rows have been counted, which keeps the
                    ' statement and its parameter list bounded.
                    If RowCount = 100 Then
                        RowCount = 0
                        If RichEditControl1.Text.Trim <> "" Then
                            ' A failing batch is dropped silently and the loop goes on with the
                            ' next batch. No transaction is opened, so batches already sent stay
                            ' written.
                            Try
                                ' The terminator is added only at flush time, so rows can keep
                                ' being appended with a leading comma until then.
                                RichEditControl1.AppendText(";")
                                CmdSaldo.CommandText = RichEditControl1.Text
                                ' The whole multi-row INSERT goes to the server as one statement,
                                ' so a single bad row makes the entire batch fail, and that batch
                                ' is skipped.
                                Dim rowsAffected As Integer = CmdSaldo.ExecuteNonQuery
                            Catch ex As Exception
                            End Try
                            RichEditControl1.Text = ""
                            ' The text and parameters are cleared together, so the next batch's
                            ' suffixes restart at 0 and still match its text.
                            CmdSaldo.Parameters.Clear()
                        End If
                    End If
                End If
            Next
            ' Sends the last partial batch of fewer than 100 rows.
            If RichEditControl1.Text.Trim <> "" Then
                Try
                    ' The final partial batch gets its terminating semicolon here, just as each
                    ' in-loop batch does at flush time.
                    RichEditControl1.AppendText(";")
                    CmdSaldo.CommandText = RichEditControl1.Text
                    Dim rowsAffected As Integer = CmdSaldo.ExecuteNonQuery
                    ' The text is cleared only when the send succeeds. Either way, nothing later
                    ' reads it.
                    RichEditControl1.Text = ""
                Catch ex As Exception
                End Try
            End If

            ' This update is the method's last database step. It is reached only if every read
            ' finished, because a read failure jumps straight to the outer Catch.
            Try
                ' The WHERE clause requires StsClosing='Ready', so a closing already Running or in
                ' any other state is left unchanged. KodeGdg must equal the branch text exactly,
                ' unlike the substring match on DocNo.
                Sqcmd = New MySqlCommand(String.Concat("Update `", SvrDB_, "`.`tbddoclosing` SET `StsClosing`='Running' WHERE `StsClosing`='Ready' AND `KodeGdg` = @Cabang AND `DttglTo` ='" + DttglAwalPeriode.ToString + "'"), vbConnect)
                Sqcmd.Parameters.AddWithValue("@Cabang", KodeCabang.Trim)
                ' The update uses the same 100-second timeout as the reads. A timeout here is
                ' absorbed by the empty Catch, and the status stays at Ready.
                Sqcmd.CommandTimeout = 100
                Sqcmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        Catch ex As Exception
            ' Any exception outside the inner Try blocks skips all remaining steps, including the
            ' status update.
            MessageBox.Show("Con Database Failed" + ex.Message)
        End Try

        ' This is reached after both success and the outer Catch. Closing the connection also
        ' releases any reader left open by an exception.
        vbConnect.Close()
        ' Callers cannot detect a failure from the return value.
        Return True
    End Function
End Class
