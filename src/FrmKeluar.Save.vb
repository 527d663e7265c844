Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' blnPeriod holds the only period a save may use, and subSimpan compares it with the period of
    ''' the chosen date. NOtran1 is the number that TBoxNo is compared against in add mode. Both are
    ''' compared as strings.
    ''' </summary>
    Dim blnPeriod As String = Periode_, strErrNull As String = "Data harus diisi", AddMode As Boolean, NOtran1 As String = "", strNewRec As String = "", strNullDetail As String = "Detail transaksi masih kosong"
    ''' <summary>
    ''' Each of the three DataTables is filtered by its wil column when a destination is chosen. The
    ''' first match, ordered by kode, supplies the Per_terbit value written to the header. The three
    ''' table-name strings are stored in that header's table field.
    ''' </summary>
    Dim tblStokWil As String = "stokwil", tblStokComp As String = "stokcomp", tblStokRetur As String = "stokretur", dtWil, dtKom, dtRet As New DataTable
    ''' <summary>
    ''' Fields left unassigned here are Nothing, and the &amp; operator treats Nothing as an empty
    ''' string. Messages built from them therefore still show the remaining parts.
    ''' </summary>
    Dim strNamaProduk, strProductNull, strProdNull, strProdNull1, strProdNull2, strProdNull3, strNoTrans, strGenerateTrans, strNull, strCons1, strCons2, strCons4, strErrDB As String
    ''' <summary>
    ''' fCode is the transaction-kind key written into kd_trans and passed to every stock procedure.
    ''' strPrefix is prepended to every table and procedure name after the database name.
    ''' </summary>
    Dim strkonsinyasi As String = "konsinyasi", strRetur As String = "retur", fCode As String = "Out", strPrefix As String = "", dtPeriod As Date, myComm As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' The connection is built once, when the form is created. subSimpan opens it for each save and
    ''' closes it after the database work, so no save ever leaves it open.
    ''' </summary>
    Dim NewCN As MySql.Data.MySqlClient.MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    Private Enum enumValid
        TDKValid = 0
        Valid = 1
    End Enum
    Private Enum enumBonus
        Bonus = 1
    End Enum
    Private Class FormMode
        Public Const modeDel As String = "Delete"
    End Class
    Private Sub subSimpan(ByVal fStatus As String)
        Me.Cursor = Cursors.WaitCursor
        Try
        ' Starts as valid. Each failed check below sets it to the invalid value without stopping,
        ' so every failing control gets its error mark in one pass.
        Dim intValid As Boolean = CInt(enumValid.Valid)
        ' Commits the pending cell edit, so the checks and SQL below read what the user just
        ' typed.
        GridKeluar.UpdateData()
        Dim strTgl, fkdBrg, fJenis, fTabel, fPeriod As String
        Dim myTra As New WELTEVIKTra
        Dim fkdtrans As Integer
        Dim fhrgrp As Decimal
        Dim ftgl As Date

        ' This runs before any field check. A date outside blnPeriod ends the save at once, and
        ' the Finally block still restores the cursor.
        If myTra.F_Period(DtpTgl.Value) <> blnPeriod Then
            Dim res As DialogResult = MessageBox.Show("Invalid Period, Transaction Date Must In Period " & blnPeriod & ": " & DtpTgl.Value.ToString("dd-MM-yyyy"))
            Exit Sub
        End If

        'CEK data validation
        If CBoJenis.Text.Trim = "" Then
            ' ErrProv marks are only set here, never cleared, so a mark stays until other code
            ' removes it.
            ErrProv.SetError(CBoJenis, strErrNull)
            intValid = CInt(enumValid.TDKValid)
        End If

        If CboKe.Text.Trim = "" Then
            ErrProv.SetError(CboKe, strErrNull)
            intValid = CInt(enumValid.TDKValid)
        End If

        ' This is an ordinal string comparison, not a numeric one. For example, "10" compares
        ' below "9".
        If AddMode = True And TBoxNo.Text.Trim > NOtran1.Trim Then
            ErrProv.SetError(DtpTgl, strNewRec)
            intValid = CInt(enumValid.TDKValid)
        End If

        ' Delete skips the detail checks, because deleting needs no detail rows.
        If fStatus <> FormMode.modeDel Then
            If DTKeluar.Rows.Count <= 0 Then
                Dim res As DialogResult = MessageBox.Show(strNullDetail)
                intValid = CInt(enumValid.TDKValid)
            Else
                Dim blnCondition As Boolean = False
                ' The grid must have at least one row with a non-empty first cell. Rows with an
                ' empty first cell are ignored by every loop below.
                For I As Integer = 0 To GridKeluar.Rows.Count - 1
                    If GridKeluar.Rows(I).Cells(0).Value <> "" Then
                        blnCondition = True
                        Exit For
                    End If
                Next
                If blnCondition = True Then
                Else
                    Dim res As DialogResult = MessageBox.Show(strNullDetail)
                    intValid = CInt(enumValid.TDKValid)
                End If
            End If

        End If


        'end cek data validation
        If Not (intValid And fStatus <> FormMode.modeDel) Then
            ' If TBoxNo1 or TBoxPO is empty or not numeric, the value stays 0. Both values are
            ' later written into the header and passed as location arguments to every spStok_Upd
            ' call.
            Dim i As Integer = 0
            Try
                i = Integer.Parse(TBoxNo1.Text)
            Catch ex As Exception
            End Try
            Dim intDetail As Integer = 0
            Try
                intDetail = Integer.Parse(TBoxPO.Text)
            Catch ex As Exception
            End Try

            SQL = ""
            ftgl = DtpTgl.Value
            strTgl = ftgl.ToString("yyyy-MM-dd")
            fPeriod = ""
            ' If CBoKe1 matches none of the three cases, the table stays stokwil and fPeriod stays
            ' empty.
            fTabel = tblStokWil
            Select Case CBoKe1.Text.Trim.ToLower
                Case "ke wilayah"
                    fTabel = tblStokWil
                    ' Single quotes are doubled for the DataTable.Select filter syntax. If no row
                    ' matches, fPeriod stays empty.
                    Dim dtt() As DataRow = dtWil.Select("wil='" & CboKe.Text.Trim.Replace("'", "''") & "'", "kode")

                    For Each row As DataRow In dtt
                        fPeriod = row("Per_terbit")
                        Exit For
                    Next
                Case "ke comp"
                    fTabel = tblStokComp
                    Dim dtk() As DataRow = dtKom.Select("wil='" & CboKe.Text.Trim.Replace("'", "''") & "'", "kode")

                    For Each row As DataRow In dtk
                        fPeriod = row("Per_terbit")
                        Exit For
                    Next
                Case "ke retur"
                    fTabel = tblStokRetur
                    Dim dtw() As DataRow = dtRet.Select("wil='" & CboKe.Text.Trim.Replace("'", "''") & "'", "kode")

                    For Each row As DataRow In dtw
                        fPeriod = row("Per_terbit")
                        Exit For
                    Next
            End Select

            fJenis = CBoJenis.Text

            ' Every row is checked against stock before the connection is opened. The first
            ' failure shows a message and exits, so nothing is written to the database.
            For Each row As UltraGridRow In GridKeluar.Rows
                If row.Cells(0).Value <> "" Then

                    If FTampilProduk(row.Cells(1).Text, strNamaProduk).Trim = "" Then
                        Dim res As DialogResult = MessageBox.Show(strProductNull & row.Cells(1).Text & strProdNull1)
                        Exit Sub
                    Else
                        ' Rows with 0 in cell 12 are checked in two steps. The first step applies
                        ' only when a field differs from its paired original (cells 2/9, 3/10,
                        ' 4/5, 6/7). The second step limits the increase of cell 11 over cell 15.
                        ' Other rows have their full cell 11 quantity checked.
                        If row.Cells(12).Value = 0 Then
                            If row.Cells(11).Value = 0 Then
                                If row.Cells(2).Text <> row.Cells(9).Text Or row.Cells(3).Text <> row.Cells(10).Text Or row.Cells(4).Text <> row.Cells(5).Text Or row.Cells(6).Value <> row.Cells(7).Value Then
                                    ' F_stok gives the limit for this product, location and
                                    ' quantity, and the row quantity in cell 11 may not exceed it.
                                    fhrgrp = myTra.F_stok(row.Cells(1).Text, row.Cells(2).Text, row.Cells(3).Text, row.Cells(4).Text, row.Cells(11).Value)
                                    If row.Cells(11).Value > fhrgrp Then
                                        If row.Cells(2).Text <> row.Cells(9).Text Or row.Cells(6).Value <> row.Cells(7).Value Then
                                            Dim res As DialogResult = MessageBox.Show(strProdNull & row.Cells(1).Text.Trim & strProdNull2 & Format(fhrgrp, "#,##0.00"))
                                            Exit Sub
                                        End If
                                        If row.Cells(3).Text <> row.Cells(10).Text Then
                                            Dim res As DialogResult = MessageBox.Show(strProdNull & row.Cells(1).Text.Trim & strProdNull2 & Format(fhrgrp, "#,##0.00"))
                                            Exit Sub
                                        End If
                                        If row.Cells(4).Text <> row.Cells(5).Text Then
                                            Dim res As DialogResult = MessageBox.Show(strProdNull & row.Cells(1).Text.Trim & strProdNull2 & Format(fhrgrp, "#,##0.00"))
                                            Exit Sub
                                        End If
                                    End If
                                End If
                                ' Only the increase over cell 15 is tested. For example, with cell
                                ' 11 at 10, cell 15 at 6 and cell 16 at 3, a konsinyasi row has an
                                ' increase of 4, which is more than 3, so the save stops.
                                If row.Cells(11).Value > row.Cells(15).Value Then
                                    If CBoJenis.Text.Trim.ToLower = strkonsinyasi Then
                                        If row.Cells(11).Value - row.Cells(15).Value > row.Cells(16).Value Then
                                            MessageBox.Show(strProdNull & row.Cells(1).Text.Trim & strProdNull3 & Format(row.Cells(11).Value + row.Cells(15).Value, "#,##0.00"))
                                            Exit Sub
                                        End If
                                    End If
                                    fhrgrp = myTra.F_stok(row.Cells(1).Text, row.Cells(2).Text, row.Cells(3).Text, row.Cells(4).Text, row.Cells(11).Value)
                                    If row.Cells(11).Value - row.Cells(15).Value > fhrgrp Then
                                        MessageBox.Show(strProdNull & row.Cells(1).Text.Trim & strProdNull3 & Format(row.Cells(11).Value + fhrgrp, "#,##0.00"))
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Else
                            ' In this branch, konsinyasi quantities may not exceed cell 15 at all.
                            ' Every type then has its full quantity checked against F_stok.
                            If CBoJenis.Text.Trim.ToLower = strkonsinyasi Then
                                If row.Cells(11).Value > row.Cells(15).Value Then
                                    Dim res As DialogResult = MessageBox.Show(strProdNull & row.Cells(1).Text.Trim & strProdNull3 & Format(row.Cells(15).Value, "#,##0.00"))
                                    Exit Sub
                                End If
                            End If
                            fhrgrp = myTra.F_stok(row.Cells(1).Text, row.Cells(2).Text, row.Cells(3).Text, row.Cells(4).Text, row.Cells(11).Value)
                            If row.Cells(11).Value > fhrgrp Then
                                Dim res As DialogResult = MessageBox.Show(strProdNull & row.Cells(1).Text.Trim & strProdNull3 & Format(fhrgrp, "#,##0.00"))
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next

            Try

                ' All database writes happen inside this Try. Any exception goes to the message at
                ' the Catch, and the connection is then closed below.
                NewCN.Open()
                If AddMode Then
                    ' In add mode a new transaction number is generated for fCode, and 0 means
                    ' generation failed. The connection and cursor are reset here because this
                    ' exit skips the close below.
                    fkdtrans = myTra.F_Generate(fCode, strNoTrans)
                    If fkdtrans = 0 Then
                        Dim res As DialogResult = MessageBox.Show(strGenerateTrans)
                        NewCN.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    ' If TBoxNo is not numeric, Integer.Parse throws. The Catch handles it and
                    ' nothing is written.
                    fkdtrans = Integer.Parse(TBoxNo.Text)
                End If

                SQL = ""
                If fStatus = FormMode.modeDel Then
                    ' Both procedures run as one batch of semicolon-separated statements on one
                    ' command, removing the header and then the detail lines.
                    SQL = "call spKeluar_Del('" & fCode & "'," & fkdtrans & ")"
                    SQL = SQL & ";call spKeluar_DtlDel('" & fCode & "'," & fkdtrans & ")"
                    myComm = New MySqlClient.MySqlCommand(SQL, NewCN)
                    Dim b As Integer = myComm.ExecuteNonQuery()
                    ' Stock is put back for each grid row. Konsinyasi adds cell 11 back, and retur
                    ' subtracts it. Each row produces one call per location, one for i and one for
                    ' intDetail.
                    If CBoJenis.Text.ToLower = strkonsinyasi Or FormCaption.ToLower = strRetur Then

                        SQL = ""
                        For Each row As UltraGridRow In GridKeluar.Rows
                            If CBoJenis.Text.ToLower = strkonsinyasi Then
                                SQL = SQL & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(+" & row.Cells(11).Value & ",'" & fCode & "'," & i & ",'" & EscapeCell(row.Cells(1).Value) & "');"
                                SQL = SQL & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(+" & row.Cells(11).Value & ",'" & fCode & "'," & intDetail & ",'" & EscapeCell(row.Cells(1).Text) & "');"
                            End If
                            If CBoJenis.Text.ToLower = strRetur Then
                                SQL = SQL & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(-" & row.Cells(11).Value & ",'" & fCode & "'," & i & ",'" & EscapeCell(row.Cells(1).Value) & "');"
                                SQL = SQL & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(-" & row.Cells(11).Value & ",'" & fCode & "'," & intDetail & ",'" & EscapeCell(row.Cells(1).Value) & "');"
                            End If

                        Next
                        ' The batch runs only when at least one call was built.
                        If SQL <> "" Then
                            myComm = New MySqlClient.MySqlCommand(SQL, NewCN)
                            Dim b1 As Integer = myComm.ExecuteNonQuery()
                        End If

                    End If
                Else
                    SQL = ""
                    If AddMode Then
                        ' The insert gives no column list, so the nine values must match the
                        ' column order of tbkmstr. Free text is escaped with MySqlHelper before it
                        ' is concatenated.
                        SQL = "insert into "
                        SQL = SQL & SvrDB_ & "." & strPrefix & "tbkmstr values('" & fCode & "'," & fkdtrans & ",'" & strTgl & "','" & MySqlClient.MySqlHelper.EscapeString(fJenis) & "'," & i & ",'" & fTabel & "','" & fPeriod & "','" & MySqlClient.MySqlHelper.EscapeString(TBoxKet.Text) & "'," & intDetail & ")"
                    Else
                        ' In edit mode the SET list holds only fields that differ: the date
                        ' against dtPeriod, and the note against strNull. If neither differs, SQL
                        ' stays empty and no update runs.
                        If DtpTgl.Value.ToString("yyyy-MM-dd") <> dtPeriod.ToString("yyyy-MM-dd") Then
                            If SQL.Trim = "" Then
                                SQL = "tgl='" & strTgl & "'"
                            Else
                                SQL = SQL & ", tgl='" & strTgl & "'"
                            End If
                        End If
                        If TBoxKet.Text <> strNull Then
                            If SQL.Trim = "" Then
                                SQL = "cabang='" & MySqlClient.MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                            Else
                                SQL = SQL & ", cabang='" & MySqlClient.MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                            End If
                        End If
                        If SQL.Trim <> "" Then
                            SQL = "update " & SvrDB_ & "." & strPrefix & "tbkmstr set " & SQL
                            SQL = SQL & " where kd_trans='" & fCode & "' and kode=" & fkdtrans
                        End If
                    End If
                    If SQL <> "" Then
                        myComm = New MySqlClient.MySqlCommand(SQL, NewCN)
                        myComm.ExecuteNonQuery()
                    End If


                    'sql yg berubah
                    Dim fCab, ftk, SQLs As String
                    ' Three accumulators are filled by the loop. fCab holds packed rows for the
                    ' add-new procedure, ftk holds update statements, and SQLs holds
                    ' stock-procedure calls. All three run later as one command.
                    fCab = ""
                    ftk = ""
                    SQLs = ""

                    'ini menambah baris baru yg belum ada di file lama
                    Dim drv As UltraGridRow
                    Dim ftrans, UKode, fhrgbeli, fhrgjual As String
                    Dim fQtyT, FhrgP, fQtyL As Decimal
                    Dim intKe, intJenis, intBonus As Short
                    For Each drv In GridKeluar.Rows
                        'Catat Stok Barang
                        ftrans = drv.Cells(0).Value
                        UKode = drv.Cells(3).Text
                        fkdBrg = drv.Cells(1).Text
                        fQtyT = drv.Cells(5).Value
                        FhrgP = drv.Cells(7).Value
                        fhrgbeli = drv.Cells(4).Text
                        fhrgjual = drv.Cells(6).Text
                        intJenis = drv.Cells(11).Value
                        intKe = drv.Cells(8).Value
                        intBonus = drv.Cells(12).Value
                        fQtyL = drv.Cells(14).Value


                        ' A row is used only when it has a code, a positive quantity, and
                        ' non-empty text in cells 4 and 6. Other rows write nothing.
                        If ftrans.Trim <> "" And fQtyT > 0 And fQtyT > 0 And fhrgbeli.Trim <> "" And fhrgjual.Trim <> "" Then
                            SQL = ""
                            If intJenis = CInt(enumBonus.Bonus) Then
                                If fCab = "" Then
                                    ' Each row is packed as its fields joined by "||" and wrapped
                                    ' in "@" on both sides. Later rows are appended after "<", so
                                    ' two rows give "@...@<@...@". The whole string becomes one
                                    ' escaped argument to sptb_Dtl_Addnew.
                                    fCab = "@" & SvrDB_ & "||" & strPrefix & "||" & fCode & "||" & fkdtrans & "||" & fkdBrg & "||" & ftrans & "||" & UKode & "||" & fQtyT & "||" & fhrgbeli & "||" & FhrgP & "||" & fhrgjual & "||" & fQtyL & "||" & drv.Cells(9).Value & "||" & drv.Cells(10).Value & "||" & drv.Cells(13).Value & "@"
                                Else
                                    fCab = fCab & "<@" & SvrDB_ & "||" & strPrefix & "||" & fCode & "||" & fkdtrans & "||" & fkdBrg & "||" & ftrans & "||" & UKode & "||" & fQtyT & "||" & fhrgbeli & "||" & FhrgP & "||" & fhrgjual & "||" & fQtyL & "||" & drv.Cells(9).Value & "||" & drv.Cells(10).Value & "||" & drv.Cells(13).Value & "@"
                                End If
                                If CBoJenis.Text.ToLower = strkonsinyasi Then
                                    ' For these rows, konsinyasi subtracts the full quantity at
                                    ' both locations, keyed by cell 16. Retur below adds it back,
                                    ' keyed by cell 17.
                                    SQLs = SQLs & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(-" & fQtyT & ",'" & fCode & "'," & i & ",'" & EscapeCell(drv.Cells(16).Value) & "');"
                                    SQLs = SQLs & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(-" & fQtyT & ",'" & fCode & "'," & intDetail & ",'" & EscapeCell(drv.Cells(16).Text) & "');"
                                End If
                                If CBoJenis.Text.ToLower = strRetur Then
                                    SQLs = SQLs & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(+" & fQtyT & ",'" & fCode & "'," & i & ",'" & EscapeCell(drv.Cells(17).Value) & "');"
                                    SQLs = SQLs & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(+" & fQtyT & ",'" & fCode & "'," & intDetail & ",'" & EscapeCell(drv.Cells(17).Text) & "');"
                                End If
                            ElseIf intKe = 1 Then
                                ' Rows with cell 8 equal to 1 update an existing detail line. The
                                ' line is found by transaction kind, transaction number and the
                                ' baris value taken from cell 12.
                                SQL = "update " & SvrDB_ & "." & strPrefix & "tbkdtl set kd_brg='" & EscapeCell(fkdBrg) & "', kode='" & EscapeCell(ftrans) & "', satuan='" & EscapeCell(UKode) & "', qty=" & fQtyT & ", hrg_beli='" & EscapeCell(fhrgbeli) & "', hrg=" & FhrgP & ", hrg_jual='" & EscapeCell(fhrgjual) & "', qty_lama=" & fQtyL & ", disc=" & drv.Cells(9).Value & ", ppn=" & drv.Cells(10).Value
                                SQL = SQL & " where kd_trans='" & fCode & "' and kode=" & fkdtrans & " and baris=" & intBonus
                                If ftk = "" Then
                                    ftk = SQL
                                Else
                                    ftk = ftk & ";" & SQL
                                End If
                                If CBoJenis.Text.ToLower = strkonsinyasi Then
                                    ' Only the change is booked here. For example, a quantity of
                                    ' 12 with 8 in cell 15 produces spStok_Upd(-4, ...) at each
                                    ' location.
                                    SQLs = SQLs & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(-" & (fQtyT - drv.Cells(15).Value) & ",'" & fCode & "'," & i & ",'" & EscapeCell(drv.Cells(16).Value) & "');"
                                    SQLs = SQLs & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(-" & (fQtyT - drv.Cells(15).Value) & ",'" & fCode & "'," & intDetail & ",'" & EscapeCell(drv.Cells(16).Value) & "');"
                                End If
                                If CBoJenis.Text.ToLower = strRetur Then
                                    SQLs = SQLs & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(+" & (fQtyT - drv.Cells(15).Value) & ",'" & fCode & "'," & i & ",'" & EscapeCell(drv.Cells(17).Value) & "');"
                                    SQLs = SQLs & "call " & SvrDB_ & "." & strPrefix & "spStok_Upd(+" & (fQtyT - drv.Cells(15).Value) & ",'" & fCode & "'," & intDetail & ",'" & EscapeCell(drv.Cells(17).Value) & "');"
                                End If
                            End If

                        End If
                    Next

                    If fCab <> "" Then
                        fCab = "call sptb_Dtl_Addnew('" & EscapeCell(fCab) & "')"
                    End If
                    ' The updates run first, then the add-new call, then the stock calls, all in
                    ' one command. This happens only if there is an update or a packed row.
                    If fCab <> "" Or ftk <> "" Then
                        fCab = ftk & ";" & fCab & ";" & SQLs
                        myComm = New MySqlClient.MySqlCommand(fCab, NewCN)
                        Dim xd As Integer = myComm.ExecuteNonQuery()
                    End If


                End If

                ' After the database work, WELTEVIKTra.StokUpd is called for each row that has a
                ' code and a positive cell 11. On delete, it receives cells 18 and 16.
                If fStatus = FormMode.modeDel Then
                    For Each row As UltraGridRow In GridKeluar.Rows
                        If row.Cells(11).Value > 0 And row.Cells(0).Text <> "" Then
                            myTra.StokUpd(fCode, row.Cells(2).Text, row.Cells(3).Text, row.Cells(4).Text, row.Cells(5).Text, row.Cells(18).Value, row.Cells(16).Value)
                        End If
                    Next
                    Dim res As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & strCons1 & fkdtrans & strCons4)
                Else
                    For Each row As UltraGridRow In GridKeluar.Rows
                        If row.Cells(0).Text.Trim <> "" And row.Cells(11).Value > 0 Then
                            ' Rows with 0 in cell 12 get one call with cell 14 negated. Rows with
                            ' 1 get two calls, one with cell 14 and one with cell 15 negated. Any
                            ' other value gets no call.
                            If row.Cells(12).Value = 0 Then
                                myTra.StokUpd(fCode, row.Cells(2).Text, row.Cells(3).Text, row.Cells(4).Text, row.Cells(5).Text, row.Cells(11).Value, -row.Cells(14).Value)
                            ElseIf row.Cells(12).Value = 1 Then
                                myTra.StokUpd(fCode, row.Cells(2).Text, row.Cells(3).Text, row.Cells(4).Text, row.Cells(5).Text, row.Cells(11).Value, row.Cells(14).Value)
                                myTra.StokUpd(fCode, row.Cells(2).Text, row.Cells(3).Text, row.Cells(4).Text, row.Cells(5).Text, row.Cells(11).Value, -row.Cells(15).Value)
                            End If
                        End If
                    Next
                    Dim res As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & strCons1 & fkdtrans & strCons2)
                End If

            Catch ex As Exception
                ' The error is shown, but flow continues. The connection is closed and PClear runs
                ' whether the database work succeeded or failed.
                Dim res As DialogResult = MessageBox.Show(strErrDB & ex.Message)
            End Try
            NewCN.Close()
            Me.Cursor = Cursors.Default
            ' PClear is reached only after the database phase. Every exit taken for a validation
            ' failure leaves the form as it is.
            PClear()
        End If
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string. EscapeString then escapes
    ''' quotes and backslashes, so the cell text can sit inside a single-quoted MySQL literal.
    ''' </summary>
    Private Shared Function EscapeCell(ByVal value As Object) As String
        Return MySqlClient.MySqlHelper.EscapeString(Convert.ToString(value))
    End Function

End Class
