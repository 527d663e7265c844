' Loads one note by its number for the company in Ps_comID into the form: the tr_sj header goes
' into fields and controls, its tr_sjdt lines go into DTSJ, and quantities summed over all notes
' sharing the header's sj_cocd are written back onto the matching DTSJ rows. The header is read
' first because BoxCusID must be set before pAddr runs and BoxCo is the parameter of the third
' query. All three queries share one connection, closed after the Try block. The Boolean result
' and the status left in Tbl then set the toolbar and grid state.
Imports Infragistics.Win
Imports MySql.Data.MySqlClient

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ' The note FTampil1 loads: its header values, totals and status, the form's mode, the
    ' sender addresses pAddr lists, and the user's level.
    Dim SJGtTot, SjTotQty, SjTot, SJGt, SJVat, sJVatAmount As Decimal
    Dim ModeForm As Integer
    ''' <summary>
    ''' Holds the loaded sj_status after FTampil1, or "" when no header row was found; the final
    ''' check compares it with "OPEN".
    ''' </summary>
    Dim Tbl As String = ""
    ''' <summary>
    ''' Set True when a header row is found; FTampil1 never sets it back to False.
    ''' </summary>
    Dim Upd As Boolean
    Dim sjno, BoxCusID, BoxCo, BoxNopol, BoxKet, SJInvoiceID As String
    Dim BoxAddrID As String = ""
    Dim BoxTgl As Date
    Dim tbPelPengirim As DataTable = NewTable("BpID", "BpName")
    ''' <summary>
    ''' Starts at 0; in FTampil1 only the value 1 changes anything, and only when the status is not
    ''' OPEN.
    ''' </summary>
    Dim lvlcodeLogin As Integer = 0

    Function FTampil1(strtrno As String)
        Dim no As Integer
        ' Both tools are re-enabled on every load, so a DELETE disabled by a previous note does
        ' not carry over.
        TBarMgr.Tools("NEW").SharedProps.Enabled = True
        TBarMgr.Tools("DELETE").SharedProps.Enabled = True
        ' These running totals and the mode are reset here but not recomputed in this method.
        SJGtTot = 0
        SjTotQty = 0
        ModeForm = 0
        Cursor = Cursors.WaitCursor

        con = myReg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        strSQL = "select * from tr_sj where sj_no=@sjno and sj_comp=@comp"
        Tbl = ""
        Dim dr As MySqlDataReader
        Dim rd As Boolean = False
        Try
            con.Open()
            cmd = New MySqlCommand(strSQL, con)
            cmd.Parameters.AddWithValue("@sjno", strtrno)
            cmd.Parameters.AddWithValue("@comp", Ps_comID)
            dr = cmd.ExecuteReader
            ' Every matching row overwrites the same fields, so if several rows matched, the last
            ' one's values remain. A null sj_date makes CDate throw, which the Catch below
            ' reports.
            Do While dr.Read
                rd = True
                Upd = True
                Tbl = "OPEN"
                sjno = strtrno
                BoxTgl = CDate(dr("sj_date"))
                BoxCusID = IIf(IsDBNull(dr("sj_cusid")) = True, "", dr("sj_cusid"))
                BoxAddrID = IIf(IsDBNull(dr("sj_addr")) = True, 0, dr("sj_addr"))
                BoxCo = IIf(IsDBNull(dr("sj_cocd")) = True, "", dr("sj_cocd"))
                BoxNopol = IIf(IsDBNull(dr("sj_nopol")) = True, "", dr("sj_nopol"))
                BoxKet = IIf(IsDBNull(dr("sj_descp")) = True, "", dr("sj_descp"))
                SJInvoiceID = IIf(IsDBNull(dr("sj_inv_no")) = True, "", dr("sj_inv_no"))
                SjTot = IIf(IsDBNull(dr("sj_amount")) = True, 0, dr("sj_amount"))
                SJGt = IIf(IsDBNull(dr("sj_GrandTotal")) = True, 0, dr("sj_GrandTotal"))
                SJVat = IIf(IsDBNull(dr("sj_Vat")) = True, 0, dr("sj_Vat"))

                ' The VAT amount is taken as the stored sj_Vat value, not computed from the
                ' totals.
                sJVatAmount = SJVat

                DtpTgl.Value = BoxTgl
                TBoxKet.Text = BoxKet
                TBoxCO.Text = BoxCo
                TBoxPlat.Text = BoxNopol
                ' Replaces the "OPEN" set at the top of the loop, so Tbl ends as the stored status
                ' ("" when null).
                Tbl = IIf(IsDBNull(dr("sj_status")) = True, "", dr("sj_status"))

            Loop

            dr.Close()
            ' Runs even when no header was found, with whatever BoxCusID holds.
            pAddr(BoxCusID)

            ' Only the first match is used; with no match CboAddr keeps its previous text.
            Dim rowsAddr() As DataRow = tbPelPengirim.Select("BpID='" & BoxAddrID.Trim & "'", "")
            For Each drAddr As DataRow In rowsAddr
                CboAddr.Text = drAddr.Item(1)
                Exit For
            Next

            ' DTSJ is cleared only inside this branch, so an unknown note number leaves the
            ' previous note's lines in the grid.
            If rd Then

                strSQL = "select " & _
                    "sjd_itemid_a as ItemID " & _
                    ",sjd_item as ItemName " & _
                    ",it_unit as Unit " & _
                    ",sjd_qty as Qty " & _
                    ",sjd_price as Price " & _
                    ",sjd_amount as Amount " & _
                    ",sjd_remark as Remark " & _
                    ",sjd_batchno as BatchNo " & _
                    ",sjd_expired as Expired " & _
                    ",sjd_taxcode as Taxcode " & _
                    ",sjd_taxprc as TaxPrc " & _
                    ",sjd_taxamount as TaxAmount " & _
                    ",sjd_discprc " & _
                    ",sjd_discamount " & _
                    ",sjd_row as No" & _
                    ",sjd_invqty, sjd_unit_stuffing1 " & _
                    ",sjd_volume, sjd_remark, sjd_price_total, sjd_price_satuan from tr_sjdt " & _
                    "where sjd_doc=@sjno and sjd_comp=@comp"

                cmd = New MySqlCommand(strSQL, con)
                cmd.Parameters.AddWithValue("@sjno", strtrno)
                cmd.Parameters.AddWithValue("@comp", Ps_comID)
                dr = cmd.ExecuteReader
                DTSJ.Rows.Clear()
                Do While dr.Read
                    ' Column 0 is a display counter starting at 1 in reader order; the stored
                    ' sjd_row goes to column 13.
                    no = no + 1
                    Dim Dr2 As DataRow = DTSJ.NewRow
                    Dr2(0) = no
                    Dr2(1) = IIf(IsDBNull(dr("itemid")) = True, "", dr("itemid"))
                    Dr2(2) = IIf(IsDBNull(dr("itemname")) = True, "", dr("itemname"))
                    Dr2(3) = IIf(IsDBNull(dr("Unit")) = True, "", dr("Unit"))
                    Dr2(4) = IIf(IsDBNull(dr("Qty")) = True, 0, dr("Qty"))
                    Dr2(5) = IIf(IsDBNull(dr("Price")) = True, 0, dr("Price"))
                    Dr2(6) = IIf(IsDBNull(dr("Remark")) = True, 0, dr("Remark"))
                    Dr2(7) = IIf(IsDBNull(dr("BatchNo")) = True, 0, dr("BatchNo"))
                    Dr2(8) = Dr2(7)
                    Dr2(9) = Dr2(7)
                    Dr2(10) = Dr2(7)
                    Dr2(11) = Dr2(7)
                    Dr2(12) = Dr2(7)
                    ' The line number is read with GetDecimal, so a null sjd_row throws rather
                    ' than falling back to 0.
                    Dr2(13) = IIf(IsDBNull(dr.GetDecimal("No")) = True, 0, dr.GetDecimal("No"))
                    Dr2(14) = 0
                    Dr2(15) = 0
                    Dr2(16) = IIf(IsDBNull(dr("TaxAmount")) = True, 0, dr("TaxAmount"))
                    Dr2(17) = IIf(IsDBNull(dr("Taxcode")) = True, 0, dr("Taxcode"))
                    Dr2(18) = Dr2(17)
                    Dr2(19) = IIf(IsDBNull(dr("sjd_discprc")) = True, 0, dr("sjd_discprc"))
                    Dr2(20) = IIf(IsDBNull(dr("sjd_discamount")) = True, 0, dr("sjd_discamount"))
                    Dr2(21) = IIf(IsDBNull(dr("sjd_invqty")) = True, 0, dr("sjd_invqty"))
                    Dr2(22) = IIf(IsDBNull(dr("Expired")) = True, 0, dr("Expired"))
                    Dr2(23) = IIf(IsDBNull(dr("TaxPrc")) = True, 0, dr("TaxPrc"))
                    Dr2(24) = IIf(IsDBNull(dr("Amount")) = True, 0, dr("Amount"))
                    Dr2(25) = IIf(IsDBNull(dr("sjd_remark")) = True, "", dr("sjd_remark"))
                    Dr2(26) = IIf(IsDBNull(dr("sjd_volume")) = True, "", dr("sjd_volume"))
                    Dr2(27) = Dr2(22)
                    Dr2(28) = Dr2(23)
                    Dr2(29) = Dr2(24)
                    Dr2(30) = Dr2(25)
                    Dr2(31) = Dr2(26)
                    Dr2(32) = IIf(IsDBNull(dr("sjd_unit_stuffing1")) = True, 0, dr("sjd_unit_stuffing1"))
                    Dr2(33) = Dr2(32)
                    Dr2(34) = IIf(IsDBNull(dr("sjd_price_total")) = True, 0, dr("sjd_price_total"))
                    Dr2(35) = Dr2(34)
                    Dr2(36) = IIf(IsDBNull(dr("sjd_price_satuan")) = True, 0, dr("sjd_price_satuan"))

                    DTSJ.Rows.Add(Dr2)
                Loop
                dr.Close()

                ' Grouping by item and row number sums each line position across all notes with
                ' this sj_cocd, not just the loaded note.
                strSQL = "select sjd_itemid_a as ItemID " & _
                    ",sum(sjd_qty) as Qty, sjd_row as No " & _
                    "from tr_sjdt inner join tr_sj on sj_no=sjd_doc " & _
                    "where sj_cocd=@cocd and sj_comp=@comp group by sjd_itemid_a, sjd_row"

                cmd = New MySqlCommand(strSQL, con)
                cmd.Parameters.AddWithValue("@cocd", BoxCo)
                cmd.Parameters.AddWithValue("@comp", Ps_comID)
                dr = cmd.ExecuteReader
                Dim itemid As String
                Dim qtysj As Decimal
                Dim jumdtlsj As Integer

                Do While dr.Read

                    itemid = IIf(IsDBNull(dr("ItemID")) = True, "", dr("ItemID"))
                    qtysj = IIf(IsDBNull(dr("Qty")) = True, 0, dr("Qty"))
                    jumdtlsj = IIf(IsDBNull(dr("No")) = True, 0, dr("No"))
                    ' DTSJ holds the item in column 1 (TANGGAL) and sjd_row in column 13 (LOG_EDIT).
                    Dim drarr() As DataRow = DTSJ.Select("TANGGAL='" & itemid & "' and LOG_EDIT=" & CStr(jumdtlsj), "LOG_EDIT")
                    For Each DRK As DataRow In drarr
                        DRK.Item(28) = qtysj
                        ' Only the first matching DTSJ row is updated. Example: item X at row 1
                        ' has qty 3 on one note and 5 on another, so qtysj is 8; with 2.5 in
                        ' column 36, column 29 becomes 20. Rows with no match keep the values
                        ' copied from columns 23 and 24.
                        DRK.Item(29) = qtysj * DRK.Item(36)
                        Exit For
                    Next

                Loop
                dr.Close()

            End If


        Catch ex As Exception
            ' Any failure in the three queries lands here. rd stays True if the header was already
            ' read, so the UI below still treats the note as loaded.
            Dim res As DialogResult = MessageBox.Show("Error Select Data" & ex.Message.ToString)

        End Try
        con.Close()

        If rd Then
            CboAddr.Enabled = True
            TBoxCO.Enabled = True

            ' Both conditions are evaluated; only a non-OPEN status for a level-1 user shows row
            ' selectors and blocks DELETE.
            If Tbl <> "OPEN" _
                    And lvlcodeLogin = 1 Then
                TBarMgr.Tools("DELETE").SharedProps.Enabled = False
                GridSJ.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.True
            Else
                GridSJ.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.False
            End If


        End If

        Cursor = Cursors.Default
        ' Returns True only when the header row was found; the function has no declared type, so
        ' the caller receives the Boolean as an Object.
        Return rd
    End Function

End Class
