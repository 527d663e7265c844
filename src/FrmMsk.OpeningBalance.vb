Imports MySql.Data.MySqlClient

Partial Public Class FrmMsk
    Inherits Form

    ''' <summary>
    ''' Builds opening balances up to strdtfrom for the current location. Each source below is read
    ''' into table Tbl_103, with one row per document and item key. The collected Jumlah values are
    ''' then written back in batches. The function always returns True, also after the outer Catch
    ''' has shown an error.
    ''' </summary>
    ' The opening-balance table of DsLapGudang, and the insert prefix (hidden, see HiddenText), the
    ' location type and the batch size of the opname; the price list name written with each row.
    Const Tbl_103 As String = "Tbl_103"
    ''' <summary>
    ''' Class_Admin is nested and private to FrmMsk, and its fields are Shared. One copy therefore
    ''' serves every FrmMsk instance, and each field keeps its value between calls of
    ''' Chk_Saldo_Awal.
    ''' </summary>
    Private Class Class_Admin
        Friend Shared SAL_App As String = HiddenText("SAL_App"), Loc_Type As String = "", ttl_add_std As Integer = 500
    End Class
    ''' <summary>
    ''' FPHP starts empty and nothing in Chk_Saldo_Awal assigns it. Each tuple carries, escaped,
    ''' whatever text it holds when the write loop runs, as the fifth value.
    ''' </summary>
    Dim FPHP As String = ""

    Public Function Chk_Saldo_Awal(strdtfrom As String, strdtto As String) As Boolean
        ' x is the index of every merge loop. Each loop exits on its first pass when a match
        ' exists, so a row is only ever updated with x = 0.
        Dim x As Integer
        ' A fresh DsLapGudang is created on each call. Everything below reads and writes only its
        ' Tbl_103 table, and nothing from it is returned to the caller.
        Dim dt As New DsLapGudang
        ' Sis is used only for its F_con call, which returns the connection that every read and
        ' write below goes through.
        Dim Sis As New WELTEVIK
        ' Rows are cleared so that totals build up only from the reads made in this call.
        dt.Tables(Tbl_103).Rows.Clear()
        ' Saldo_Awal holds one row's Jumlah at a time during the write loop and is concatenated
        ' into the tuple text as a number.
        Dim Saldo_Awal As Decimal
        Dim cn As New MySqlConnection
        ' Str holds one SQL text at a time. Each MySqlCommand takes the text when it is
        ' constructed, so reassigning Str for the next source does not change a command already
        ' built.
        Dim Str As String = ""
        ' One connection serves every read and every batched write below.
        cn = Sis.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' Any exception raised while reading or building rows ends all the remaining steps.
        ' Batches already sent before that point stay written.
        Try
            ' Because the open happens inside the Try, a connection failure goes to the outer
            ' Catch and shows the message. It still reaches cn.Close and Return True.
            cn.Open()


            'Saldo Obat Awal

            Str = "select TRINVOICE.reinvdt,TRITEM.reinvnmb,MBARANG.reffnmio, SUM(TRITEM.reinviqt*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL,MSUPPLIER.nameABREV, " & _
                        "TRINVOICE.reinvsyb FROM TRINVOICE INNER JOIN TRITEM ON TRINVOICE.reinvkey = TRITEM.reinvkey INNER JOIN MBARANG ON TRITEM.reinvitm = MBARANG.reitmnmb " & _
                        "INNER JOIN MSUPPLIER ON TRINVOICE.reinvspl = MSUPPLIER.refmnumb INNER JOIN MFSAT ON TRITEM.reinvsat = MFSAT.reonvkey WHERE LEFT(TRINVOICE.reinvkey,1) <> '$' AND " & _
                        "LEFT(TRINVOICE.reinvkey,1) <> '#' AND TRINVOICE.reinvidt <= @dtfrom AND LEFT(MBARANG.reffnmio,2)=@loc GROUP BY TRINVOICE.reinvdt,TRITEM.reinvnmb, " & _
                        "TRINVOICE.reinvsyb, MBARANG.reffnmio, MSUPPLIER.nameABREV ORDER BY TRINVOICE.reinvnmb DESC"

            ' This first source reads receipts from TRINVOICE dated on or before @dtfrom. Keys
            ' that start with '$' or '#' are left out. Unlike every later source, the item filter
            ' compares only the first two characters of reffnmio with @loc, so any item whose
            ' reffnmio begins with the location code counts here. Quantity is summed in converted
            ' units as reinviqt × reonvunt × reonvqty, for example 3 × 12 × 1 = 36 for one line.
            ' Rows are grouped by date, document number, symbol, item code and supplier short
            ' name.
            Dim Cmd As New MySqlCommand(Str, cn)
            ' A timeout of 0 lets the command run with no time limit, so a long history cannot
            ' stop the read partway through.
            Cmd.CommandTimeout = 0
            ' The String value gives @dtfrom a text parameter, which MySQL converts when comparing
            ' it with the date column. The text therefore needs a form MySQL reads as a date, such
            ' as year-month-day. The same value is bound in every later query.
            Cmd.Parameters.AddWithValue("@dtfrom", strdtfrom)
            ' Loc_Type is trimmed so that surrounding spaces do not make the location comparison
            ' fail.
            Cmd.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            ' dbd and objRd below refer to one and the same reader. objRd is the name used by the
            ' loop and by Close.
            Dim dbd As MySqlDataReader

            ' ExecuteReader returns a forward-only reader. The loop takes rows one at a time as
            ' they arrive rather than loading the whole result first.
            dbd = Cmd.ExecuteReader
            Dim objRd As MySqlDataReader = dbd
            ' These key variables are shared by all sources and are overwritten on every read.
            Dim por_nomor As String = ""
            ' por_nomor2 holds the item code reffnmio, compared with MAK and stored there for new
            ' rows.
            Dim por_nomor2 As String = ""
            ' por_asal holds the supplier or location short name and becomes NoSigma. In the usage
            ' and issue sources further down it holds reffnmio instead.
            Dim por_asal As String = ""
            ' kode_bpb holds the symbol compared with No_SR. It is placed in the filter without
            ' trimming.
            Dim kode_bpb As String = ""
            ' STOK_awal records whether the current reader row was merged into an existing row. It
            ' is reset for every row.
            Dim STOK_awal As Boolean
            ' SQTY_AWAL is the group's summed quantity and seeds Jumlah, QTYAKHIR and Total of a
            ' new row. A matched row instead re-reads QTY_AWAL from the reader, which gives the
            ' same number.
            Dim SQTY_AWAL As Decimal
            ' Each reader row is merged into Tbl_103 on four keys: the document number (No_SRD),
            ' the item code (MAK), the name compared against NoSigma, and the symbol (No_SR).
            ' Null text columns become empty strings, and a null sum becomes 0.
            While objRd.Read
                ' IIf evaluates both of its branches before choosing, so objRd("reinvnmb") is read
                ' even when the column is null. The reader then returns DBNull, which IIf discards
                ' in favour of the empty string.
                por_nomor = IIf(IsDBNull(objRd("reinvnmb")), "", objRd("reinvnmb"))
                por_asal = IIf(IsDBNull(objRd("nameABREV")), "", objRd("nameABREV"))
                kode_bpb = IIf(IsDBNull(objRd("reinvsyb")), "", objRd("reinvsyb"))
                por_nomor2 = IIf(IsDBNull(objRd("reffnmio")), "", objRd("reffnmio"))
                ' For the line in the example above, the group sum 3 × 12 × 1 = 36 gives SQTY_AWAL
                ' = 36. A group whose products are all null has a null SUM and becomes 0 here.
                SQTY_AWAL = IIf(IsDBNull(objRd("QTY_AWAL")), 0, objRd("QTY_AWAL"))
                STOK_awal = False

                ' Inside this With block, .Select runs against Tbl_103 of this call's dataset.
                With dt.Tables(Tbl_103)

                    ' view_det_PO1 receives the rows whose four keys equal this reader row's keys.
                    ' An empty array means no row with these keys exists yet, and the For loop
                    ' below then does not run.
                    Dim view_det_PO1() As DataRow
                    ' The keys are placed inside single quotes in a DataTable filter expression.
                    ' No_SRD and MAK are trimmed here, while the name and the symbol are compared
                    ' as read.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                      " AND [No_SR]='" & kode_bpb & "'", "")
                    ' Only the first matching row is updated. Exit For leaves any further matches
                    ' unchanged.
                    For x = 0 To view_det_PO1.Length - 1
                        ' The addition is done late-bound on Object values. As a trace, a row
                        ' created with Jumlah 36 that meets a later group of 12 becomes 48, and
                        ' the next line then gives QTYAKHIR 48 + 36 − 36 = 48.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd("QTY_AWAL")), 0, objRd("QTY_AWAL"))
                        ' QTYAKHIR is recomputed from the running Jumlah. A row created by this
                        ' code holds the same first quantity in QTYAWAL and in Total, so those two
                        ' cancel. With QTYAWAL = Total = 36 and Jumlah = 20 after this add,
                        ' QTYAKHIR = 20 + 36 − 36 = 20.
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        ' Setting STOK_awal here is what stops the If below from adding a second
                        ' row for the same keys.
                        STOK_awal = True
                        Exit For
                    Next

                    ' No row with these keys exists yet, so one is added. Its quantity goes into
                    ' NoBarcode, QTYAWAL, QTYAKHIR, Total and Jumlah.
                    If STOK_awal = False Then
                        ' A separate DataRow is made for each reader row that found no match.
                        Dim nd As DataRow
                        ' NewRow gives a detached row with Tbl_103's columns. A Select on the
                        ' table does not return it until the Rows.Add below.
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' tglrtr keeps the date of the group that created the row. A later match
                        ' from a group with another date adds to Jumlah but leaves this date as it
                        ' is.
                        nd("tglrtr") = objRd("reinvdt")
                        ' Jumlah starts at the group quantity. It is the column that every later
                        ' match increments with +=.
                        nd("Jumlah") = SQTY_AWAL
                        ' No_SRD is stored as read, while the lookup trims por_nomor before
                        ' comparing it with this column.
                        nd("No_SRD") = por_nomor
                        ' NoSigma receives por_asal, in which any null has already become an empty
                        ' string. This is the value the lookup escapes and compares.
                        nd("NoSigma") = por_asal
                        ' nameABREV takes the raw reader value, so a null supplier name is stored
                        ' here as DBNull while NoSigma holds the empty string.
                        nd("nameABREV") = objRd("nameABREV")
                        ' MAK keeps the item code as read. The write loop later trims it and sends
                        ' it as the second value of the tuple.
                        nd("MAK") = por_nomor2
                        ' NoBarcode is set from QTY_AWAL again rather than from SQTY_AWAL. Both
                        ' hold the same group quantity, and NoBarcode is later written as a quoted
                        ' text value.
                        nd("NoBarcode") = IIf(IsDBNull(objRd("QTY_AWAL")), 0, objRd("QTY_AWAL"))
                        ' QTYAWAL copies the value just placed in NoBarcode, so both hold the
                        ' summed quantity.
                        nd("QTYAWAL") = nd("NoBarcode")
                        ' QTYAKHIR starts equal to Jumlah. Because QTYAWAL and Total both start at
                        ' this same quantity, the merge formula keeps QTYAKHIR equal to Jumlah for
                        ' rows made here.
                        nd("QTYAKHIR") = SQTY_AWAL
                        ' No_SR takes the raw symbol, so a null reinvsyb is stored as DBNull even
                        ' though the lookup compared the empty string. The write loop later
                        ' converts this value to String.
                        nd("No_SR") = objRd("reinvsyb")
                        ' Total is set only here. No merge writes it, so it keeps the first
                        ' group's quantity.
                        nd("Total") = SQTY_AWAL
                        ' Once added, the row is part of Tbl_103, and a later reader row or source
                        ' with the same keys finds it through Select.
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' MySQL Connector/NET allows only one open data reader per connection, so each reader
            ' is closed before the next command runs on cn.
            objRd.Close()

            'Penerimaan Reguler
            Str = "select TRINVOICEB.reinvdt,TRITEMB.reinvnmb,MBARANG.reffnmio, SUM(TRITEMB.reinviqt*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL,MSUPPLIER.nameABREV, " & _
                        "TRINVOICEB.reinvsyb FROM TRINVOICEB INNER JOIN TRITEMB ON TRINVOICEB.reinvkey = TRITEMB.reinvkey INNER JOIN MBARANG ON TRITEMB.reinvitm = MBARANG.reitmnmb " & _
                        "INNER JOIN MSUPPLIER ON TRINVOICEB.reinvspl = MSUPPLIER.refmnumb INNER JOIN MFSAT ON TRITEMB.reinvsat = MFSAT.reonvkey WHERE LEFT(TRINVOICEB.reinvkey,1) <> '$' AND " & _
                        "LEFT(TRINVOICEB.reinvkey,1) <> '#' AND TRINVOICEB.reinvidt <= @dtfrom AND MBARANG.reffnmio=@loc GROUP BY TRINVOICEB.reinvdt,TRITEMB.reinvnmb, " & _
                        "TRINVOICEB.reinvsyb, MBARANG.reffnmio, MSUPPLIER.nameABREV ORDER BY TRINVOICEB.reinvnmb DESC"

            ' Regular receipts are read from TRINVOICEB and TRITEMB. The '$' and '#' exclusions
            ' and the date cut-off are the same as above, but reffnmio must equal @loc exactly.
            Dim Cmd1 As New MySqlCommand(Str, cn)
            ' The timeout and both parameters are set on each command separately. Parameters added
            ' to Cmd do not carry over to Cmd1.
            Cmd1.CommandTimeout = 0
            ' The same strdtfrom text is bound here, so every source uses one cut-off.
            Cmd1.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd1.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd1 As MySqlDataReader

            ' objRd was closed before this call, so cn is free to serve the new reader.
            dbd1 = Cmd1.ExecuteReader
            Dim objRd1 As MySqlDataReader = dbd1
            ' Rows from TRINVOICEB merge into the same Tbl_103 as the first source. A group with
            ' the same document number, item code, supplier name and symbol as a row created there
            ' adds to that row's Jumlah.
            While objRd1.Read
                ' reinvnmb is read from TRITEMB here, the column the query groups on.
                por_nomor = IIf(IsDBNull(objRd1("reinvnmb")), "", objRd1("reinvnmb"))
                por_asal = IIf(IsDBNull(objRd1("nameABREV")), "", objRd1("nameABREV"))
                kode_bpb = IIf(IsDBNull(objRd1("reinvsyb")), "", objRd1("reinvsyb"))
                por_nomor2 = IIf(IsDBNull(objRd1("reffnmio")), "", objRd1("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd1("QTY_AWAL")), 0, objRd1("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' This is the same four-key match as in the first source, so rows created by
                    ' either source can satisfy it.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' A matched row gains this group's quantity. For example, 36 from the
                        ' first source plus 24 from here gives Jumlah 60.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd1("QTY_AWAL")), 0, objRd1("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    ' A new row from this source gets the same column layout as rows from the
                    ' first source.
                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' tglrtr takes TRINVOICEB.reinvdt, the grouped date, not the reinvidt used
                        ' in the date filter.
                        nd("tglrtr") = objRd1("reinvdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd1("nameABREV")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd1("QTY_AWAL")), 0, objRd1("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd1("reinvsyb")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closing here, before Str is reassigned, lets Cmd2 open its own reader on cn.
            objRd1.Close()

            'Penerimaan Reguler Ant BTNIDAK TU, PB PENDAH BRG REGULER INTERNAL ok

            Str = "select TRINVOICEM.reinvdt,TRITEMM.reinvnmb,MBARANG.reffnmio, SUM(TRITEMM.reinviqt*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL,MSUPPLIER.nameABREV, " & _
                        "TRINVOICEM.reinvsyb FROM TRINVOICEM INNER JOIN TRITEMM ON TRINVOICEM.reinvkey = TRITEMM.reinvkey INNER JOIN MBARANG ON TRITEMM.reinvitm = MBARANG.reitmnmb " & _
                        "INNER JOIN MSUPPLIER ON TRINVOICEM.reinvspl = MSUPPLIER.refmnumb INNER JOIN MFSAT ON TRITEMM.reinvsat = MFSAT.reonvkey WHERE LEFT(TRINVOICEM.reinvkey,1)='$' AND " & _
                        " (left(TRINVOICEM.reinvnmb,2)<>'BT' and left(TRINVOICEM.reinvnmb,2)<>'TU' and " & _
                        " left(TRINVOICEM.reinvnmb,2)<>'LT') AND TRINVOICEM.reinvidt <= @dtfrom AND mBARANG.reffnmio=@loc GROUP BY TRINVOICEM.reinvdt,TRITEMM.reinvnmb, " & _
                        "TRINVOICEM.reinvsyb, MBARANG.reffnmio, MSUPPLIER.nameABREV ORDER BY TRINVOICEM.reinvnmb DESC"

            ' Receipts are read from TRINVOICEM and TRITEMM. Only keys starting with '$' are taken
            ' here, the reverse of the first two sources. Document numbers starting with 'BT',
            ' 'TU' or 'LT' are left out.
            Dim Cmd2 As New MySqlCommand(Str, cn)
            ' A timeout of 0 applies to this command too, so the TRINVOICEM read has no time
            ' limit.
            Cmd2.CommandTimeout = 0
            Cmd2.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd2.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd2 As MySqlDataReader

            ' The reader opens only after the previous one is closed, which keeps one reader at a
            ' time on cn.
            dbd2 = Cmd2.ExecuteReader
            Dim objRd2 As MySqlDataReader = dbd2
            ' This source reads the reinv columns of TRINVOICEM. The donation-issue source further
            ' down reads the reout columns of the same table.
            While objRd2.Read
                ' reinvnmb of TRITEMM fills the document role and becomes No_SRD.
                por_nomor = IIf(IsDBNull(objRd2("reinvnmb")), "", objRd2("reinvnmb"))
                por_asal = IIf(IsDBNull(objRd2("nameABREV")), "", objRd2("nameABREV"))
                kode_bpb = IIf(IsDBNull(objRd2("reinvsyb")), "", objRd2("reinvsyb"))
                por_nomor2 = IIf(IsDBNull(objRd2("reffnmio")), "", objRd2("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd2("QTY_AWAL")), 0, objRd2("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' Receipts from this source can merge into rows from the two earlier receipt
                    ' sources when all four keys coincide.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The group quantity is added to Jumlah and QTYAKHIR is recomputed, as in
                        ' the earlier sources.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd2("QTY_AWAL")), 0, objRd2("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()
                        ' tglrtr takes TRINVOICEM.reinvdt, while the filter compared reinvidt.
                        nd("tglrtr") = objRd2("reinvdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd2("nameABREV")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd2("QTY_AWAL")), 0, objRd2("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd2("reinvsyb")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the internal return source opens its reader.
            objRd2.Close()


            'Penerimaan Retur Mutasi Internal
            Str = "select TRINVOICERM.reinvdt,TRITEMRM.reinvnmb,MBARANG.reffnmio, SUM(TRITEMRM.reinviqt*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL,MSUPPLIER.nameABREV, " & _
                        "TRINVOICERM.reinvsyb FROM TRINVOICERM INNER JOIN TRITEMRM ON TRINVOICERM.reinvkey = TRITEMRM.reinvkey INNER JOIN MBARANG ON TRITEMRM.reinvitm = MBARANG.reitmnmb " & _
                        "INNER JOIN MSUPPLIER ON TRINVOICERM.reinvspl = MSUPPLIER.refmnumb INNER JOIN MFSAT ON TRITEMRM.reinvsat = MFSAT.reonvkey WHERE LEFT(TRINVOICERM.reinvkey,1) <> '#' AND " & _
                        "TRINVOICERM.reinvidt <= @dtfrom AND MBARANG.reffnmio=@loc GROUP BY TRINVOICERM.reinvdt,TRITEMRM.reinvnmb, " & _
                        "TRINVOICERM.reinvsyb, MBARANG.reffnmio, MSUPPLIER.nameABREV ORDER BY TRINVOICERM.reinvnmb DESC"

            ' Internal transfer returns are read from TRINVOICERM and TRITEMRM. Only keys with the
            ' '#' prefix are excluded.
            Dim Cmd3 As New MySqlCommand(Str, cn)
            ' The time limit is removed for the TRINVOICERM read as well.
            Cmd3.CommandTimeout = 0
            Cmd3.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd3.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd3 As MySqlDataReader

            ' This reader is opened on the same connection after objRd2 was closed.
            dbd3 = Cmd3.ExecuteReader
            Dim objRd3 As MySqlDataReader = dbd3
            ' Because only '#' is excluded, keys starting with '$' pass here, although the first
            ' two sources drop them.
            While objRd3.Read
                por_nomor = IIf(IsDBNull(objRd3("reinvnmb")), "", objRd3("reinvnmb"))
                por_asal = IIf(IsDBNull(objRd3("nameABREV")), "", objRd3("nameABREV"))
                kode_bpb = IIf(IsDBNull(objRd3("reinvsyb")), "", objRd3("reinvsyb"))
                por_nomor2 = IIf(IsDBNull(objRd3("reffnmio")), "", objRd3("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd3("QTY_AWAL")), 0, objRd3("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The lookup keys come from TRITEMRM.reinvnmb, the reffnmio, the supplier
                    ' short name and reinvsyb.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' Quantities from internal returns add into Jumlah in the same way as
                        ' receipts.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd3("QTY_AWAL")), 0, objRd3("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' The stored date is TRINVOICERM.reinvdt.
                        nd("tglrtr") = objRd3("reinvdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd3("nameABREV")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd3("QTY_AWAL")), 0, objRd3("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd3("reinvsyb")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closing this reader lets the purchase-return command run next.
            objRd3.Close()

            'pembelian retur
            Str = "select TRRETPURN.rerempdt,TRRETPURN.rereknmb,MBARANG.reffnmio, SUM(TRRETPURD.rereqty*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL,MSUPPLIER.nameABREV, " & _
                        "TRRETPURN.rereksyb FROM TRRETPURN INNER JOIN TRRETPURD ON TRRETPURN.rerekkey = TRRETPURD.rerekkey INNER JOIN MBARANG ON TRRETPURD.rereitem = MBARANG.reitmnmb " & _
                        "INNER JOIN MSUPPLIER ON TRRETPURN.rerempsp = MSUPPLIER.refmnumb INNER JOIN MFSAT ON TRRETPURD.rereunit = MFSAT.reonvkey WHERE LEFT(TRRETPURN.rerekkey,1) <> '#' AND " & _
                        "TRRETPURN.rerempdt <= @dtfrom AND MBARANG.reffnmio=@loc GROUP BY TRRETPURN.rerempdt,TRRETPURN.rereknmb, " & _
                        "TRRETPURN.rereksyb, MBARANG.reffnmio, MSUPPLIER.nameABREV ORDER BY TRRETPURN.rereknmb DESC"

            ' Purchase returns are read from TRRETPURN and TRRETPURD. The date, document number
            ' and symbol come from the rerempdt, rereknmb and rereksyb columns, and are read below
            ' under those names.
            Dim Cmd4 As New MySqlCommand(Str, cn)
            ' The purchase-return read also runs with no time limit.
            Cmd4.CommandTimeout = 0
            Cmd4.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd4.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd4 As MySqlDataReader

            ' The reader opens on cn once the internal-return reader is closed.
            dbd4 = Cmd4.ExecuteReader
            Dim objRd4 As MySqlDataReader = dbd4
            ' Quantities come from TRRETPURD.rereqty converted by the same MFSAT factors. They are
            ' grouped by rerempdt, rereknmb, rereksyb, the item code and the supplier name.
            While objRd4.Read
                ' rereknmb fills the document-number role that reinvnmb plays in the receipt
                ' sources.
                por_nomor = IIf(IsDBNull(objRd4("rereknmb")), "", objRd4("rereknmb"))
                por_asal = IIf(IsDBNull(objRd4("nameABREV")), "", objRd4("nameABREV"))
                kode_bpb = IIf(IsDBNull(objRd4("rereksyb")), "", objRd4("rereksyb"))
                por_nomor2 = IIf(IsDBNull(objRd4("reffnmio")), "", objRd4("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd4("QTY_AWAL")), 0, objRd4("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' A purchase return matches an existing row only if its rereknmb and rereksyb
                    ' equal that row's No_SRD and No_SR.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The return quantity is added to Jumlah with +=, in the same way as
                        ' receipts.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd4("QTY_AWAL")), 0, objRd4("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' rerempdt is both the date filter column and the stored date here. The
                        ' receipt sources filter on reinvidt but store reinvdt.
                        nd("tglrtr") = objRd4("rerempdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd4("nameABREV")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd4("QTY_AWAL")), 0, objRd4("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        ' No_SR takes rereksyb raw, so a null symbol is stored as DBNull.
                        nd("No_SR") = objRd4("rereksyb")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the distribution-return query runs.
            objRd4.Close()

            'retur distribusi

            Str = "select t2.rereqdt,t2.rerenmbr,MBARANG.reffnmio,SUM(TRRETREQD.rereqty*MFSAT.reonvunt*MFSAT.reonvqty) as QTY_AWAL, " & _
                 "MLOKASI.reoutnam,'DIST' as RESyb FROM TRRETREQD INNER JOIN MFSAT ON TRRETREQD.rereunit = MFSAT.reonvkey INNER JOIN " & _
                 "(select * from TRRETREQJ where rereqdt<=@dtfrom) t2 inner join MLOKASI on t2.rerewhto = MLOKASI.reoutloc ON TRRETREQD.rerekkey = t2.rerekkey " & _
                 "INNER JOIN MBARANG ON TRRETREQD.reqditem = MBARANG.reitmnmb WHERE MBARANG.reffnmio=@loc and t2.rerekjns<>'KB' GROUP BY t2.rereqdt, " & _
                 "t2.rerenmbr,MBARANG.reffnmio,MLOKASI.reoutnam ORDER BY t2.rerenmbr desc"



            ' Distribution returns are read here. The derived table t2 takes returns dated on or
            ' before @dtfrom, as in the other sources. Headers of type 'KB' are excluded. The symbol
            ' is the literal 'DIST', so every row from this source has No_SR = 'DIST'. The
            ' location name from MLOKASI takes the place of the supplier name.
            Dim Cmd5 As New MySqlCommand(Str, cn)
            ' This read also has no time limit.
            Cmd5.CommandTimeout = 0
            Cmd5.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd5.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd5 As MySqlDataReader

            ' The reader opens after objRd4 is closed.
            dbd5 = Cmd5.ExecuteReader
            Dim objRd5 As MySqlDataReader = dbd5
            ' Rows are grouped by date, return number, item code and location name. Because the
            ' symbol is constant, two returns from this source differ in the lookup only by
            ' number, item or location name.
            While objRd5.Read
                ' rerenmbr comes from the derived table t2 and becomes No_SRD.
                por_nomor = IIf(IsDBNull(objRd5("rerenmbr")), "", objRd5("rerenmbr"))
                ' por_asal takes the MLOKASI name, so NoSigma holds a location name for these
                ' rows.
                por_asal = IIf(IsDBNull(objRd5("reoutnam")), "", objRd5("reoutnam"))
                ' The RESyb alias holds the literal, so its value is never null and the
                ' empty-string branch is not used.
                kode_bpb = IIf(IsDBNull(objRd5("RESYb")), "", objRd5("RESYb"))
                por_nomor2 = IIf(IsDBNull(objRd5("reffnmio")), "", objRd5("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd5("QTY_AWAL")), 0, objRd5("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The location name is escaped for the filter, so a quote in it cannot end the
                    ' string early.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The return quantity is added to Jumlah when the four keys match.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd5("QTY_AWAL")), 0, objRd5("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' rereqdt is the t2 column that the derived table filters by @dtfrom.
                        nd("tglrtr") = objRd5("rereqdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        ' For this source, nameABREV holds the MLOKASI location name.
                        nd("nameABREV") = objRd5("reoutnam")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd5("QTY_AWAL")), 0, objRd5("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        ' No_SR stores the literal symbol read from the alias.
                        nd("No_SR") = objRd5("RESYb")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the procurement query opens its reader.
            objRd5.Close()



            'pengadaan distribusi
            Str = "select TRINVOICET.reinvdt,TRITEMT.reinvnmb,MBARANG.reffnmio, SUM(TRITEMT.reinviqt*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL,MSUPPLIER.nameABREV, " & _
                        "TRINVOICET.reinvsyb FROM TRINVOICET INNER JOIN TRITEMT ON TRINVOICET.reinvkey = TRITEMT.reinvkey INNER JOIN MBARANG ON TRITEMT.reinvitm = MBARANG.reitmnmb " & _
                        "INNER JOIN MSUPPLIER ON TRINVOICET.reinvspl = MSUPPLIER.refmnumb INNER JOIN MFSAT ON TRITEMT.reinvsat = MFSAT.reonvkey WHERE LEFT(TRINVOICET.reinvkey,1) <> '#' AND " & _
                        "TRINVOICET.reinvidt <= @dtfrom AND MBARANG.reffnmio=@loc GROUP BY TRINVOICET.reinvdt,TRITEMT.reinvnmb, " & _
                        "TRINVOICET.reinvsyb, MBARANG.reffnmio, MSUPPLIER.nameABREV ORDER BY TRINVOICET.reinvnmb DESC"

            ' Distribution procurement is read from TRINVOICET and TRITEMT, excluding keys that
            ' start with '#'.
            Dim Cmd6 As New MySqlCommand(Str, cn)
            ' The distribution procurement read also has no time limit.
            Cmd6.CommandTimeout = 0
            Cmd6.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd6.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd6 As MySqlDataReader

            ' The reader opens after objRd5 is closed.
            dbd6 = Cmd6.ExecuteReader
            Dim objRd6 As MySqlDataReader = dbd6
            ' Groups here are keyed by TRITEMT.reinvnmb, the item code, the supplier name and
            ' reinvsyb.
            While objRd6.Read
                por_nomor = IIf(IsDBNull(objRd6("reinvnmb")), "", objRd6("reinvnmb"))
                por_asal = IIf(IsDBNull(objRd6("nameABREV")), "", objRd6("nameABREV"))
                kode_bpb = IIf(IsDBNull(objRd6("reinvsyb")), "", objRd6("reinvsyb"))
                por_nomor2 = IIf(IsDBNull(objRd6("reffnmio")), "", objRd6("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd6("QTY_AWAL")), 0, objRd6("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The match uses the same four keys as the receipt sources, so procurement and
                    ' receipt rows merge when those keys coincide.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' A matched row gains this group's quantity.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd6("QTY_AWAL")), 0, objRd6("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' tglrtr takes TRINVOICET.reinvdt.
                        nd("tglrtr") = objRd6("reinvdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd6("nameABREV")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd6("QTY_AWAL")), 0, objRd6("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd6("reinvsyb")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the donation procurement query runs.
            objRd6.Close()


            'pengadaan sumbangan
            Str = "select TRINVOICET.reinvdt,TRITEMT.reinvnmb,MBARANG.reffnmio, SUM(TRITEMT.reinviqt*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL,MSUPPLIER.nameABREV, " & _
                        "TRINVOICET.reinvsyb FROM TRINVOICET INNER JOIN TRITEMT ON TRINVOICET.reinvkey = TRITEMT.reinvkey INNER JOIN MBARANG ON TRITEMT.reinvitm = MBARANG.reitmnmb " & _
                        "INNER JOIN MSUPPLIER ON TRINVOICET.reinvspl = MSUPPLIER.refmnumb INNER JOIN MFSAT ON TRITEMT.reinvsat = MFSAT.reonvkey WHERE LEFT(TRINVOICET.reinvkey,1) <> '#' AND " & _
                        "TRINVOICET.reinvidt <= @dtfrom AND MBARANG.reffnmio=@loc GROUP BY TRINVOICET.reinvdt,TRITEMT.reinvnmb, " & _
                        "TRINVOICET.reinvsyb, MBARANG.reffnmio, MSUPPLIER.nameABREV ORDER BY TRINVOICET.reinvnmb DESC"

            ' Donation procurement reads TRINVOICET and TRITEMT with the same conditions as the
            ' distribution procurement above.
            Dim Cmd7 As New MySqlCommand(Str, cn)
            ' The donation procurement read has no time limit either.
            Cmd7.CommandTimeout = 0
            Cmd7.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd7.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd7 As MySqlDataReader

            ' The reader opens after objRd6 is closed.
            dbd7 = Cmd7.ExecuteReader
            Dim objRd7 As MySqlDataReader = dbd7
            ' The SQL text is identical to the distribution procurement query, so this reader
            ' returns the same groups. Each group whose four keys match a row created there adds
            ' into it, for example Jumlah 10 becomes 20.
            While objRd7.Read
                por_nomor = IIf(IsDBNull(objRd7("reinvnmb")), "", objRd7("reinvnmb"))
                por_asal = IIf(IsDBNull(objRd7("nameABREV")), "", objRd7("nameABREV"))
                kode_bpb = IIf(IsDBNull(objRd7("reinvsyb")), "", objRd7("reinvsyb"))
                por_nomor2 = IIf(IsDBNull(objRd7("reffnmio")), "", objRd7("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd7("QTY_AWAL")), 0, objRd7("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The filter is built exactly as in the block above, from the same reader
                    ' columns.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' On a match, the quantity is added and QTYAKHIR recomputed.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd7("QTY_AWAL")), 0, objRd7("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' A row created here takes TRINVOICET.reinvdt as its date.
                        nd("tglrtr") = objRd7("reinvdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd7("nameABREV")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd7("QTY_AWAL")), 0, objRd7("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd7("reinvsyb")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the central-aid query runs.
            objRd7.Close()

            'Bantuan Pusat/Non Sigma
            Str = "select TRINVOICENP.reinvdt,TRITEMNP.reinvnmb,MBARANG.reffnmio, SUM(TRITEMNP.reinviqt*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL,MSUPPLIER.nameABREV, " & _
                        "TRINVOICENP.reinvsyb FROM TRINVOICENP INNER JOIN TRITEMNP ON TRINVOICENP.reinvkey = TRITEMNP.reinvkey INNER JOIN MBARANG ON TRITEMNP.reinvitm = MBARANG.reitmnmb " & _
                        "INNER JOIN MSUPPLIER ON TRINVOICENP.reinvspl = MSUPPLIER.refmnumb INNER JOIN MFSAT ON TRITEMNP.reinvsat = MFSAT.reonvkey WHERE LEFT(TRINVOICENP.reinvkey,1) <> '#' AND " & _
                        "TRINVOICENP.reinvidt <= @dtfrom AND MBARANG.reffnmio=@loc GROUP BY TRINVOICENP.reinvdt,TRITEMNP.reinvnmb, " & _
                        "TRINVOICENP.reinvsyb, MBARANG.reffnmio, MSUPPLIER.nameABREV ORDER BY TRINVOICENP.reinvnmb DESC"

            ' Central aid is read from TRINVOICENP and TRITEMNP, excluding keys that start with
            ' '#'.
            Dim Cmd8 As New MySqlCommand(Str, cn)
            ' The central-aid read has no time limit.
            Cmd8.CommandTimeout = 0
            Cmd8.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd8.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd8 As MySqlDataReader

            ' The reader opens after objRd7 is closed.
            dbd8 = Cmd8.ExecuteReader
            Dim objRd8 As MySqlDataReader = dbd8
            ' Keys come from TRITEMNP.reinvnmb, the item code, the supplier name and
            ' TRINVOICENP.reinvsyb.
            While objRd8.Read
                por_nomor = IIf(IsDBNull(objRd8("reinvnmb")), "", objRd8("reinvnmb"))
                por_asal = IIf(IsDBNull(objRd8("nameABREV")), "", objRd8("nameABREV"))
                kode_bpb = IIf(IsDBNull(objRd8("reinvsyb")), "", objRd8("reinvsyb"))
                por_nomor2 = IIf(IsDBNull(objRd8("reffnmio")), "", objRd8("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd8("QTY_AWAL")), 0, objRd8("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' Central-aid rows merge with rows from the other receipt-style sources
                    ' whenever all four keys coincide.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The group quantity is added to Jumlah.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd8("QTY_AWAL")), 0, objRd8("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' The stored date is TRINVOICENP.reinvdt.
                        nd("tglrtr") = objRd8("reinvdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd8("nameABREV")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd8("QTY_AWAL")), 0, objRd8("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd8("reinvsyb")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the medical usage query runs.
            objRd8.Close()

            'Pemakaian Medik
            Str = "select TRHUSEM.rusedat,TRHUSEM.ruseknm,TRITMUSEM.ruseitm,MBARANG.reffnmio, SUM(TRITMUSEM.rusekwn*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL " & _
                        "FROM TRHUSEM INNER JOIN TRITMUSEM ON " & _
                        "TRHUSEM.ruseknm = TRITMUSEM.ruseknm INNER JOIN MBARANG ON TRITMUSEM.ruseitm = MBARANG.reitmnmb " & _
                        " INNER JOIN MFSAT ON TRITMUSEM.ruseunt = MFSAT.reonvkey WHERE LEFT(TRHUSEM.ruseknm,1) <> '#' AND " & _
                        "TRHUSEM.rusenik=@loc and TRHUSEM.rusetyp<>'PS' and  TRHUSEM.rusedat <= @dtfrom AND " & _
                        "MBARANG.reffnmio=@loc GROUP BY TRHUSEM.rusedat, " & _
                        "TRHUSEM.ruseknm, MBARANG.reffnmio ORDER BY TRHUSEM.ruseknm DESC"

            ' Medical usage is read from TRHUSEM and TRITMUSEM. The header's rusenik and the
            ' item's reffnmio must both equal @loc, and headers of type 'PS' are left out. Usage
            ' has no supplier, so ruseknm serves as the document key and reffnmio fills the name
            ' position.
            Dim Cmd9 As New MySqlCommand(Str, cn)
            ' The medical usage read has no time limit.
            Cmd9.CommandTimeout = 0
            Cmd9.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd9.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd9 As MySqlDataReader

            ' The reader is named objRd10 although its command is Cmd9. The two belong together.
            dbd9 = Cmd9.ExecuteReader
            Dim objRd10 As MySqlDataReader = dbd9
            ' Each reader row is one usage document, date and item code group.
            While objRd10.Read
                ' ruseknm takes the document-number role and becomes No_SRD.
                por_nomor = IIf(IsDBNull(objRd10("ruseknm")), "", objRd10("ruseknm"))
                ' por_asal takes reffnmio, so NoSigma holds the item code for usage rows.
                por_asal = IIf(IsDBNull(objRd10("reffnmio")), "", objRd10("reffnmio"))
                ' kode_bpb takes reffnmio whenever ruseknm is not null. This matches the reffnmio
                ' later stored in No_SR, so MAK, NoSigma and No_SR all compare the item code.
                kode_bpb = IIf(IsDBNull(objRd10("ruseknm")), "", objRd10("reffnmio"))
                por_nomor2 = IIf(IsDBNull(objRd10("reffnmio")), "", objRd10("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd10("QTY_AWAL")), 0, objRd10("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' With three keys holding the item code, the match comes down to document key
                    ' and item code. Two dates for the same ruseknm and item therefore merge into
                    ' one row.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The usage quantity is added to Jumlah with +=.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd10("QTY_AWAL")), 0, objRd10("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' rusedat is both the filtered and the stored date.
                        nd("tglrtr") = objRd10("rusedat")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        ' For usage rows, nameABREV holds the document key ruseknm, while NoSigma
                        ' holds the item code.
                        nd("nameABREV") = objRd10("ruseknm")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd10("QTY_AWAL")), 0, objRd10("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        ' No_SR stores reffnmio, the value kode_bpb was compared with.
                        nd("No_SR") = objRd10("reffnmio")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the supporting usage query runs.
            objRd10.Close()


            'Pemakaian Penunjang
            Str = "select TRHUSEM.rusedat,TRHUSEM.ruseknm,TRITMUSEM.ruseitm,MBARANG.reffnmio, SUM(TRITMUSEM.rusekwn*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL " & _
                        "FROM TRHUSEM INNER JOIN TRITMUSEM ON " & _
                        "TRHUSEM.ruseknm = TRITMUSEM.ruseknm INNER JOIN MBARANG ON TRITMUSEM.ruseitm = MBARANG.reitmnmb" & _
                        " INNER JOIN MFSAT ON TRITMUSEM.ruseunt = MFSAT.reonvkey WHERE LEFT(TRHUSEM.ruseknm,1) <> '#' AND " & _
                        "TRHUSEM.rusenik=@loc and TRHUSEM.rusetyp<>'M' and TRHUSEM.rusedat <= @dtfrom AND " & _
                        "MBARANG.reffnmio=@loc GROUP BY TRHUSEM.rusedat, " & _
                        "TRHUSEM.ruseknm, MBARANG.reffnmio ORDER BY TRHUSEM.ruseknm DESC"

            ' Supporting usage reads the same tables as medical usage, but excludes type 'M'
            ' instead of 'PS'. A header of any type other than 'PS' and 'M' therefore matches both
            ' queries.
            Dim Cmd9b As New MySqlCommand(Str, cn)
            ' The supporting usage read has no time limit.
            Cmd9b.CommandTimeout = 0
            Cmd9b.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd9b.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd9b As MySqlDataReader

            ' The reader opens after objRd10 is closed.
            dbd9b = Cmd9b.ExecuteReader
            Dim objRd11 As MySqlDataReader = dbd9b
            ' A header whose type is neither 'PS' nor 'M' was already read by the medical query.
            ' Its groups find the rows made there and add their quantity again, for example Jumlah
            ' 5 becomes 10.
            While objRd11.Read
                por_nomor = IIf(IsDBNull(objRd11("ruseknm")), "", objRd11("ruseknm"))
                por_asal = IIf(IsDBNull(objRd11("reffnmio")), "", objRd11("reffnmio"))
                ' As in medical usage, kode_bpb ends up as the item code.
                kode_bpb = IIf(IsDBNull(objRd11("ruseknm")), "", objRd11("reffnmio"))
                por_nomor2 = IIf(IsDBNull(objRd11("reffnmio")), "", objRd11("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd11("QTY_AWAL")), 0, objRd11("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The key values here are built from the same columns as in medical usage, so
                    ' the two sources share rows when ruseknm and the item code agree.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' On a match, the quantity is added to the existing row.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd11("QTY_AWAL")), 0, objRd11("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' The stored date is TRHUSEM.rusedat.
                        nd("tglrtr") = objRd11("rusedat")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd11("ruseknm")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd11("QTY_AWAL")), 0, objRd11("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd11("reffnmio")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the treatment usage query runs.
            objRd11.Close()


            'Pemakaian perawatan
            Str = "select TRHUSR.rusedat,TRHUSR.ruseknm,TRITEMR.ruseitm,MBARANG.reffnmio, SUM(TRITEMR.rusekwn*MFSAT.reonvunt*MFSAT.reonvqty) AS QTY_AWAL" & _
                        " FROM TRHUSR INNER JOIN TRITEMR ON " & _
                        "TRHUSR.ruseknm = TRITEMR.ruseknm INNER JOIN MBARANG ON TRITEMR.ruseitm = MBARANG.reitmnmb " & _
                        " INNER JOIN MFSAT ON TRITEMR.ruseunt = MFSAT.reonvkey WHERE LEFT(TRHUSR.ruseknm,1) <> '#' AND " & _
                        "TRHUSR.rusenik=@loc and TRHUSR.rusedat <= @dtfrom AND " & _
                        "mbarang.reffnmio=@loc GROUP BY TRHUSR.rusedat, " & _
                        "TRHUSR.ruseknm, mbarang.reffnmio ORDER BY TRHUSR.ruseknm DESC"

            ' Treatment usage is read from TRHUSR and TRITEMR. It filters on rusenik and reffnmio
            ' and applies no type filter.
            Dim Cmd10 As New MySqlCommand(Str, cn)
            ' The treatment usage read has no time limit.
            Cmd10.CommandTimeout = 0
            Cmd10.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd10.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd10 As MySqlDataReader

            ' The reader opens after objRd11 is closed.
            dbd10 = Cmd10.ExecuteReader
            Dim objRd12 As MySqlDataReader = dbd10
            ' TRHUSR and TRITEMR use the same column names as the medical tables. A row from here
            ' merges with a medical or supporting row only when ruseknm and the item code
            ' coincide.
            While objRd12.Read
                por_nomor = IIf(IsDBNull(objRd12("ruseknm")), "", objRd12("ruseknm"))
                por_asal = IIf(IsDBNull(objRd12("reffnmio")), "", objRd12("reffnmio"))
                ' kode_bpb again takes reffnmio, so No_SR compares item codes.
                kode_bpb = IIf(IsDBNull(objRd12("ruseknm")), "", objRd12("reffnmio"))
                por_nomor2 = IIf(IsDBNull(objRd12("reffnmio")), "", objRd12("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd12("QTY_AWAL")), 0, objRd12("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The lookup uses ruseknm and the item code, the same way as the other usage
                    ' sources.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The treatment quantity is added to Jumlah.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd12("QTY_AWAL")), 0, objRd12("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' The stored date is TRHUSR.rusedat.
                        nd("tglrtr") = objRd12("rusedat")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd12("ruseknm")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd12("QTY_AWAL")), 0, objRd12("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd12("reffnmio")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the usage-return query runs.
            objRd12.Close()


            'Mutasi Retur Pemakaian
            Str = "select TRMTRRJURN.rerejdat,TRMTRRJURN.rerejknm,TRMTRRJURD.rerejitm,MBARANG.reffnmio, SUM(TRMTRRJURD.rerejkwn*MFSAT.reonvunt*MFSAT.reonvqty) " & _
                        "AS QTY_AWAL FROM TRMTRRJURN INNER JOIN TRMTRRJURD ON " & _
                        "TRMTRRJURN.rerejknm = TRMTRRJURD.rerejknm INNER JOIN MBARANG ON TRMTRRJURD.rerejitm = MBARANG.reitmnmb " & _
                        " INNER JOIN MFSAT ON TRMTRRJURD.rerejunt = MFSAT.reonvkey WHERE LEFT(TRMTRRJURN.rerejknm,1) <> '#' AND " & _
                        "TRMTRRJURN.rerejnik=@loc and TRMTRRJURN.rerejdat <= @dtfrom AND " & _
                        "MBARANG.reffnmio=@loc GROUP BY TRMTRRJURN.rerejdat, " & _
                        "TRMTRRJURN.rerejknm, MBARANG.reffnmio ORDER BY TRMTRRJURN.rerejknm DESC"

            ' Usage-return transfers are read from TRMTRRJURN and TRMTRRJURD. Both rerejnik and
            ' reffnmio must equal @loc.
            Dim Cmd11 As New MySqlCommand(Str, cn)
            ' The usage-return read has no time limit.
            Cmd11.CommandTimeout = 0
            Cmd11.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd11.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd11 As MySqlDataReader

            ' The reader opens after objRd12 is closed.
            dbd11 = Cmd11.ExecuteReader
            Dim objRd13 As MySqlDataReader = dbd11
            ' rerejknm fills the document role and reffnmio fills the other three keys, as in the
            ' usage sources.
            While objRd13.Read
                por_nomor = IIf(IsDBNull(objRd13("rerejknm")), "", objRd13("rerejknm"))
                por_asal = IIf(IsDBNull(objRd13("reffnmio")), "", objRd13("reffnmio"))
                ' kode_bpb takes reffnmio whenever rerejknm is not null.
                kode_bpb = IIf(IsDBNull(objRd13("rerejknm")), "", objRd13("reffnmio"))
                por_nomor2 = IIf(IsDBNull(objRd13("reffnmio")), "", objRd13("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd13("QTY_AWAL")), 0, objRd13("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The match is in effect on rerejknm and the item code.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The returned quantity is added with +=, like every other source.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd13("QTY_AWAL")), 0, objRd13("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' rerejdat is both the filtered and the stored date.
                        nd("tglrtr") = objRd13("rerejdat")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        ' nameABREV stores the return document key rerejknm.
                        nd("nameABREV") = objRd13("rerejknm")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd13("QTY_AWAL")), 0, objRd13("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        ' No_SR stores the item code, matching kode_bpb.
                        nd("No_SR") = objRd13("reffnmio")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the distribution-issue query runs.
            objRd13.Close()



            'pengeluaran distribusi
            Str = "select TRINVOICEK.reoutdt,TRITEMK.reoutitm,MBARANG.reffnmio, SUM(TRITEMK.reoutiqt*MFSAT.reonvunt*MFSAT.reonvqty) " & _
                        "AS QTY_AWAL,TRINVOICEK.reoutknm,TRINVOICEK.reoutvno " & _
                        "FROM TRINVOICEK INNER JOIN TRITEMK ON " & _
                        "TRINVOICEK.reoutkey = TRITEMK.reoutkey INNER JOIN MBARANG ON TRITEMK.reoutitm = MBARANG.reitmnmb " & _
                        " INNER JOIN MFSAT ON TRITEMK.reoutsat = MFSAT.reonvkey WHERE LEFT(TRINVOICEK.reoutvno,1) <> '#' AND " & _
                        "LEFT(TRINVOICEK.reoutvno,2) <> 'KB' AND LEFT(TRINVOICEK.reoutvno,2) <> 'KE' AND TRINVOICEK.reoutidt <= @dtfrom AND " & _
                        "MBARANG.reffnmio=@loc GROUP BY TRINVOICEK.reoutdt, " & _
                        "TRITEMK.reoutitm, MBARANG.reffnmio, TRINVOICEK.reoutknm ORDER BY TRINVOICEK.reoutitm DESC"

            ' Distribution issues are read from TRINVOICEK and TRITEMK. Vouchers starting with
            ' '#', 'KB' or 'KE' are excluded. Grouping is by item rather than by document, and
            ' reoutknm serves as the document key.
            Dim Cmd12 As New MySqlCommand(Str, cn)
            ' The distribution-issue read has no time limit.
            Cmd12.CommandTimeout = 0
            Cmd12.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd12.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd12 As MySqlDataReader

            ' The reader opens after objRd13 is closed.
            dbd12 = Cmd12.ExecuteReader
            Dim objRd14 As MySqlDataReader = dbd12
            While objRd14.Read
                ' reoutknm fills the document role and becomes No_SRD.
                por_nomor = IIf(IsDBNull(objRd14("reoutknm")), "", objRd14("reoutknm"))
                ' por_asal takes reffnmio, so NoSigma holds the item code for issue rows.
                por_asal = IIf(IsDBNull(objRd14("reffnmio")), "", objRd14("reffnmio"))
                ' kode_bpb takes the voucher number reoutvno, the same column the '#', 'KB' and
                ' 'KE' prefix tests apply to.
                kode_bpb = IIf(IsDBNull(objRd14("reoutvno")), "", objRd14("reoutvno"))
                por_nomor2 = IIf(IsDBNull(objRd14("reffnmio")), "", objRd14("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd14("QTY_AWAL")), 0, objRd14("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The match is on reoutknm, the item code and the voucher number.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The issued quantity is added to Jumlah with +=, in the same way as
                        ' receipts.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd14("QTY_AWAL")), 0, objRd14("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' reoutdt is stored, while the filter compares reoutidt.
                        nd("tglrtr") = objRd14("reoutdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        ' For issue rows, nameABREV holds reoutknm.
                        nd("nameABREV") = objRd14("reoutknm")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd14("QTY_AWAL")), 0, objRd14("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        ' No_SR holds the voucher number for issue rows.
                        nd("No_SR") = objRd14("reoutvno")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the donation-issue query runs.
            objRd14.Close()


            'pengeluaran sumbangan
            Str = "select TRINVOICEM.reoutdt,TRITEMM.reoutitm,MBARANG.reffnmio, SUM(TRITEMM.reoutiqt*MFSAT.reonvunt*MFSAT.reonvqty) " & _
                        "AS QTY_AWAL,TRINVOICEM.reoutknm,TRINVOICEM.reoutvno " & _
                        "FROM TRINVOICEM INNER JOIN TRITEMM ON " & _
                        "TRINVOICEM.reoutkey = TRITEMM.reoutkey INNER JOIN MBARANG ON TRITEMM.reoutitm = MBARANG.reitmnmb " & _
                        " INNER JOIN MFSAT ON TRITEMM.reoutsat = MFSAT.reonvkey WHERE LEFT(TRINVOICEM.reoutvno,1) <> '#' AND TRINVOICEM.reoutidt <= @dtfrom AND " & _
                        "MBARANG.reffnmio=@loc GROUP BY TRINVOICEM.reoutdt, " & _
                        "TRITEMM.reoutitm, MBARANG.reffnmio, TRINVOICEM.reoutknm ORDER BY TRINVOICEM.reoutitm DESC"

            ' Donation issues are read from TRINVOICEM and TRITEMM, excluding vouchers that start
            ' with '#'.
            Dim Cmd13 As New MySqlCommand(Str, cn)
            ' The donation-issue read has no time limit.
            Cmd13.CommandTimeout = 0
            Cmd13.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd13.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd13 As MySqlDataReader

            ' The reader opens after objRd14 is closed.
            dbd13 = Cmd13.ExecuteReader
            Dim objRd15 As MySqlDataReader = dbd13
            ' These rows use reoutknm and reoutvno as keys. They merge only with rows whose No_SRD
            ' and No_SR hold those same values.
            While objRd15.Read
                por_nomor = IIf(IsDBNull(objRd15("reoutknm")), "", objRd15("reoutknm"))
                por_asal = IIf(IsDBNull(objRd15("reffnmio")), "", objRd15("reffnmio"))
                kode_bpb = IIf(IsDBNull(objRd15("reoutvno")), "", objRd15("reoutvno"))
                por_nomor2 = IIf(IsDBNull(objRd15("reffnmio")), "", objRd15("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd15("QTY_AWAL")), 0, objRd15("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The lookup uses the same issue keys as the distribution issues above.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The issued quantity is added to the matched row.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd15("QTY_AWAL")), 0, objRd15("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' The stored date is TRINVOICEM.reoutdt.
                        nd("tglrtr") = objRd15("reoutdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd15("reoutknm")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd15("QTY_AWAL")), 0, objRd15("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        ' No_SR holds TRINVOICEM.reoutvno.
                        nd("No_SR") = objRd15("reoutvno")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the regular request issue query runs.
            objRd15.Close()

            'Pengeluaran Permintaan Barang Reguler
            Str = "select TRINVOICEB.reoutdt,TRITEMB.reoutitm,MBARANG.reffnmio, SUM(TRITEMB.reoutiqt*MFSAT.reonvunt*MFSAT.reonvqty) " & _
                        "AS QTY_AWAL,TRINVOICEB.reoutknm,TRINVOICEB.reoutvno " & _
                        "FROM TRINVOICEB INNER JOIN TRITEMB ON " & _
                        "TRINVOICEB.reoutkey = TRITEMB.reoutkey INNER JOIN MBARANG ON TRITEMB.reoutitm = MBARANG.reitmnmb " & _
                        " INNER JOIN MFSAT ON TRITEMB.reoutsat = MFSAT.reonvkey WHERE TRINVOICEB.reoutidt <= @dtfrom AND " & _
                        "MBARANG.reffnmio=@loc GROUP BY TRINVOICEB.reoutdt, " & _
                        "TRITEMB.reoutitm, MBARANG.reffnmio, TRINVOICEB.reoutknm ORDER BY TRINVOICEB.reoutitm DESC"

            ' Regular request issues are read from TRINVOICEB and TRITEMB. This source applies no
            ' prefix exclusion, only the date and location conditions.
            Dim Cmd14 As New MySqlCommand(Str, cn)
            ' The regular request issue read has no time limit.
            Cmd14.CommandTimeout = 0
            Cmd14.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd14.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd14 As MySqlDataReader

            ' The reader opens after objRd15 is closed.
            dbd14 = Cmd14.ExecuteReader
            Dim objRd16 As MySqlDataReader = dbd14
            ' With no prefix tests, vouchers beginning with '#', 'KB' or 'KE' are read here,
            ' although the distribution-issue source drops them.
            While objRd16.Read
                por_nomor = IIf(IsDBNull(objRd16("reoutknm")), "", objRd16("reoutknm"))
                por_asal = IIf(IsDBNull(objRd16("reffnmio")), "", objRd16("reffnmio"))
                kode_bpb = IIf(IsDBNull(objRd16("reoutvno")), "", objRd16("reoutvno"))
                por_nomor2 = IIf(IsDBNull(objRd16("reffnmio")), "", objRd16("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd16("QTY_AWAL")), 0, objRd16("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The match is on reoutknm, the item code and reoutvno.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The issued quantity is added to Jumlah.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd16("QTY_AWAL")), 0, objRd16("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' The stored date is TRINVOICEB.reoutdt.
                        nd("tglrtr") = objRd16("reoutdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd16("reoutknm")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd16("QTY_AWAL")), 0, objRd16("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd16("reoutvno")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' Closed before the central-aid issue query runs.
            objRd16.Close()

            'pengeluaran bantuan pusat
            Str = "select TRINVOICENP.reoutdt,TRITEMNP.reoutitm,MBARANG.reffnmio, SUM(TRITEMNP.reoutiqt*MFSAT.reonvunt*MFSAT.reonvqty) " & _
                        "AS QTY_AWAL,TRINVOICENP.reoutknm,TRINVOICENP.reoutvno " & _
                        "FROM TRINVOICENP INNER JOIN TRITEMNP ON " & _
                        "TRINVOICENP.reoutkey = TRITEMNP.reoutkey INNER JOIN MBARANG ON TRITEMNP.reoutitm = MBARANG.reitmnmb " & _
                        " INNER JOIN MFSAT ON TRITEMNP.reoutsat = MFSAT.reonvkey WHERE LEFT(TRINVOICENP.reoutvno,1) <> '#' AND TRINVOICENP.reoutidt <= @dtfrom AND " & _
                        "MBARANG.reffnmio=@loc GROUP BY TRINVOICENP.reoutdt, " & _
                        "TRITEMNP.reoutitm, MBARANG.reffnmio, TRINVOICENP.reoutknm ORDER BY TRINVOICENP.reoutitm DESC"

            ' Central aid issues are read from TRINVOICENP and TRITEMNP, excluding vouchers that
            ' start with '#'.
            Dim Cmd15 As New MySqlCommand(Str, cn)
            ' The central-aid issue read has no time limit.
            Cmd15.CommandTimeout = 0
            Cmd15.Parameters.AddWithValue("@dtfrom", strdtfrom)
            Cmd15.Parameters.AddWithValue("@loc", Class_Admin.Loc_Type.Trim)
            Dim dbd15 As MySqlDataReader

            ' The reader opens after objRd16 is closed.
            dbd15 = Cmd15.ExecuteReader
            Dim objRd17 As MySqlDataReader = dbd15
            ' Keys come from reoutknm, the item code and reoutvno of TRINVOICENP.
            While objRd17.Read
                por_nomor = IIf(IsDBNull(objRd17("reoutknm")), "", objRd17("reoutknm"))
                por_asal = IIf(IsDBNull(objRd17("reffnmio")), "", objRd17("reffnmio"))
                kode_bpb = IIf(IsDBNull(objRd17("reoutvno")), "", objRd17("reoutvno"))
                por_nomor2 = IIf(IsDBNull(objRd17("reffnmio")), "", objRd17("reffnmio"))
                SQTY_AWAL = IIf(IsDBNull(objRd17("QTY_AWAL")), 0, objRd17("QTY_AWAL"))
                STOK_awal = False

                With dt.Tables(Tbl_103)

                    Dim view_det_PO1() As DataRow
                    ' The issue lookup is built the same way as for the other issue sources.
                    view_det_PO1 = .Select("[No_SRD]='" & por_nomor.Trim & "' AND [MAK]='" & por_nomor2.Trim & "' AND [NoSigma]='" & por_asal.Replace("'", "''") & "'" & _
                                         " AND [No_SR]='" & kode_bpb & "'", "")
                    For x = 0 To view_det_PO1.Length - 1
                        ' The quantity is added to the matched row.
                        view_det_PO1(x).Item("Jumlah") += IIf(IsDBNull(objRd17("QTY_AWAL")), 0, objRd17("QTY_AWAL"))
                        view_det_PO1(x).Item("QTYAKHIR") = view_det_PO1(x).Item("Jumlah") + view_det_PO1(x).Item("QTYAWAL") - view_det_PO1(x).Item("Total")
                        STOK_awal = True
                        Exit For
                    Next

                    If STOK_awal = False Then
                        Dim nd As DataRow
                        nd = dt.Tables(Tbl_103).NewRow()

                        ' The stored date is TRINVOICENP.reoutdt.
                        nd("tglrtr") = objRd17("reoutdt")
                        nd("Jumlah") = SQTY_AWAL
                        nd("No_SRD") = por_nomor
                        nd("NoSigma") = por_asal
                        nd("nameABREV") = objRd17("reoutknm")
                        nd("MAK") = por_nomor2
                        nd("NoBarcode") = IIf(IsDBNull(objRd17("QTY_AWAL")), 0, objRd17("QTY_AWAL"))
                        nd("QTYAWAL") = nd("NoBarcode")
                        nd("QTYAKHIR") = SQTY_AWAL
                        nd("No_SR") = objRd17("reoutvno")
                        nd("Total") = SQTY_AWAL
                        dt.Tables(Tbl_103).Rows.Add(nd)
                    End If

                End With

            End While
            ' This is the last read. From here on the connection serves only the batch writes.
            objRd17.Close()


            ' The two RichTextBox controls serve only as text buffers for the insert statements.
            ' They are never placed on a form.
            Dim v_update_hp As System.Windows.Forms.RichTextBox
            ' v2_update_hp is cleared together with the main buffer. When it is not blank, it is
            ' sent before the main buffer.
            Dim v2_update_hp As System.Windows.Forms.RichTextBox

            ' Both buffers are created anew on each call, and AppendText adds to the end of their
            ' current Text.
            v_update_hp = New System.Windows.Forms.RichTextBox
            v2_update_hp = New System.Windows.Forms.RichTextBox

            ' Counts the rows appended since the last send.
            Dim tempampun_hp As Integer = 0

            v_update_hp.Text = ""
            v2_update_hp.Text = ""

            With dt.Tables(Tbl_103)

                ' Saldo_Awal is reused for each row and is reset here.
                Saldo_Awal = 0

                ' FETCH_DATA_STOK is an array of the table's rows, so the loop reads the rows
                ' through it without changing Tbl_103.
                Dim FETCH_DATA_STOK() As DataRow

                ' An empty filter and an empty sort return every row of Tbl_103.
                FETCH_DATA_STOK = .Select("", "")

                ' The loop index runs from 0 to the last row. With no rows the body never runs,
                ' the buffer stays empty and nothing is sent.
                For total_fetch_study = 0 To FETCH_DATA_STOK.Length - 1
                    ' These locals are reassigned on every pass before they are used.
                    Dim no_srd As String
                    Dim MAK As String
                    Dim No_Barcode As String
                    Dim No_SR As String

                    ' No_SRD and MAK are trimmed before writing. The other keys are written as
                    ' stored.
                    no_srd = FETCH_DATA_STOK(total_fetch_study).Item("No_SRD").ToString.Trim
                    MAK = FETCH_DATA_STOK(total_fetch_study).Item("MAK").ToString.Trim
                    ' NoBarcode and No_SR are converted to String by assignment. For rows created
                    ' above, NoBarcode holds the quantity.
                    No_Barcode = FETCH_DATA_STOK(total_fetch_study).Item("NoBarcode")
                    ' Converting DBNull to String raises InvalidCastException. A row whose symbol
                    ' was stored as DBNull therefore ends the loop, and the outer Catch reports
                    ' it.
                    No_SR = FETCH_DATA_STOK(total_fetch_study).Item("No_SR")
                    ' The balance written is Jumlah, not QTYAKHIR.
                    Saldo_Awal = FETCH_DATA_STOK(total_fetch_study).Item("Jumlah")

                    ' Each row becomes one value tuple after the Class_Admin.SAL_App prefix, and
                    ' the tuple ends with the cut-off date. Text values pass through
                    ' MySqlHelper.EscapeString, while Saldo_Awal is appended unquoted as a number.
                    v_update_hp.AppendText(Class_Admin.SAL_App & "('" & MySqlHelper.EscapeString(no_srd) & "','" & MySqlHelper.EscapeString(MAK) & "','" & _
                                            MySqlHelper.EscapeString(No_Barcode) & "'" & "," & Saldo_Awal & _
                                            ",'" & MySqlHelper.EscapeString(FPHP) & "'" & ",'" & MySqlHelper.EscapeString(SP) & "','" & _
                                            MySqlHelper.EscapeString(No_SR) & "','" & MySqlHelper.EscapeString(strdtfrom) & "')" & vbCrLf)

                    ' The counter goes up by one per appended tuple. After the 500th tuple it
                    ' equals 500, so the batch test below passes.
                    tempampun_hp += 1

                    ' Once ttl_add_std rows have been appended, the buffer is sent and emptied.
                    ' With ttl_add_std = 500 and 1,203 rows, two batches of 500 go out here and
                    ' the last 203 go out after the loop. If ttl_add_std is zero or negative, the
                    ' counter never matches and every row waits for the final send.
                    If tempampun_hp = Class_Admin.ttl_add_std Then
                        ' The counter is reset before the send, so the count restarts even if the
                        ' send fails.
                        tempampun_hp = 0

                        ' Every append adds non-blank text, so whenever the counter matched, this
                        ' test passes and the batch is sent.
                        If v_update_hp.Text.Trim <> "" Then
                            ' A failing batch is caught and ignored. Both buffers are still
                            ' cleared below, so the batch's rows are not retried and later batches
                            ' continue.
                            Try
                                If v2_update_hp.Text.Trim <> "" Then
                                    ' The second buffer goes out as its own command on cn, ahead
                                    ' of the main one.
                                    Dim cmdstoc_hp As New MySqlCommand(v2_update_hp.Text, cn)
                                    cmdstoc_hp.CommandTimeout = 0

                                    Dim hasil_stockhp As Integer = cmdstoc_hp.ExecuteNonQuery
                                End If

                                ' The whole buffer goes out as one command text, with the SAL_App
                                ' prefix before each tuple and CrLf between lines. The shape of
                                ' the statement comes entirely from that prefix.
                                Dim cmdstoc2_hp As New MySqlCommand(v_update_hp.Text, cn)
                                cmdstoc2_hp.CommandTimeout = 0

                                ' ExecuteNonQuery runs on cn, the same connection the readers
                                ' used. Every reader is closed by now, so none is open during the
                                ' write.
                                Dim hasil_stockhp2 As Integer = cmdstoc2_hp.ExecuteNonQuery
                            Catch ex As Exception
                            End Try
                            v2_update_hp.Text = ""
                            v_update_hp.Text = ""
                        End If

                    End If

                Next

            End With

            ' Sends the rows left over after the last full batch. An error here is also caught and
            ' ignored.
            If v_update_hp.Text.Trim <> "" Then
                ' If the row count is an exact multiple of ttl_add_std, the buffer is empty here
                ' and this block is skipped. Its own empty Catch keeps a failure in the last batch
                ' from reaching the outer Catch, so no message is shown for it.
                Try
                    If v2_update_hp.Text.Trim <> "" Then
                        Dim cmdstoc_hp As New MySqlCommand(v2_update_hp.Text, cn)
                        cmdstoc_hp.CommandTimeout = 0

                        Dim hasil_stockhp As Integer = cmdstoc_hp.ExecuteNonQuery
                    End If

                    ' This command carries the tuples appended since the last full batch.
                    Dim cmdstoc2_hp As New MySqlCommand(v_update_hp.Text, cn)
                    cmdstoc2_hp.CommandTimeout = 0

                    Dim hasil_stockhp2 As Integer = cmdstoc2_hp.ExecuteNonQuery
                Catch ex As Exception
                End Try

            End If

        Catch ex As Exception
            ' The remaining sources and writes are skipped, but rows already sent stay written.
            MessageBox.Show("Error Message retrieving Question from Database Table." & vbNewLine & vbNewLine & ex.Message)
        End Try

        ' Runs on both the normal path and the error path, after the outer Catch.
        cn.Close()
        ' The connection has been closed by this point, whichever path the Try took.
        Return True
    End Function

End Class
