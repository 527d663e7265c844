' Loads one order, by transaction number and the year taken from the leading four characters of
' Periode_, into the form's controls and grids. FTampil1 opens one shared connection and reads the
' header row. Only if that row exists does it read the item lines into DTCO and the schedule rows
' into DtJadwal, pick a delivery address, and work out totals and tax. Each reader is closed
' before the next command runs on the same connection, and the connection is closed after the Try
' block. The header lookups expect DtCustomer and DtSales to be filled before the call.
#Region "Imports"

Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Imaging
Imports WELTEVIK.ClsUtil

#End Region

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ' Order loaded by FTampil1: the connection, the header table and its key columns, and the
    ' header's values.
    Dim Conn As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    ''' <summary>
    ''' Reused for each of the three queries in FTampil1; each query gets a new command with its own
    ''' parameters.
    ''' </summary>
    Dim Cmd As MySqlCommand
    Dim no_trans As String = "no_trans"
    Dim tahun As String = "tahun"
    Dim tabel_jadwal As String = "titip_order_jadwal"
    Dim tahun_proses As String = Strings.Left(Periode_, 4)
    ''' <summary>
    ''' Starts at 0; the deleted-row branch at the end of FTampil1 requires exactly 7.
    ''' </summary>
    Dim int_level As Integer = 0
    ''' <summary>
    ''' Set True when a header row is read; this file never sets it back to False.
    ''' </summary>
    Dim IsEdit As Boolean
    Dim StrDeletedBy, StrNoTransAktif, StrPO, StrIdCus, StrIdSales, StrKeterangan, StrSttj, StrJenis, StrIdCabang As String
    Dim DtmTglMasuk, DtmDeadline As Date
    Dim IntLama As Integer
    Dim DecDP, DecDisc, DecDiscAdd, DecBayar As Decimal
    ''' <summary>
    ''' Searched by trimmed "id" to turn the stored customer id into the name shown in CboCus.
    ''' </summary>
    Dim DtCustomer As New DataTable
    Dim DtAlamat As New DataTable

#Region "PROSEDUR"
#Region "Function Tampil"
    ''' <summary>
    ''' Returns True only when a header row matched; the detail, schedule and totals steps are
    ''' skipped otherwise.
    ''' </summary>
    Public Function FTampil1(ByVal strtrno As String)

        TBarMgr.Tools("Save").SharedProps.Enabled = True
        TBarMgr.Tools("Del").SharedProps.Enabled = True
        BtnJadwal.Enabled = True
        ' All three radio buttons are set first, so an sttj value outside the Select cases below
        ' leaves whatever state these lines produce.
        RBtn1.Checked = True
        RBtn2.Checked = True
        RBtn3.Checked = True

        Cursor = Cursors.WaitCursor

        ' A fresh connection on every call, so the Open below does not depend on the state left by
        ' an earlier call.
        Conn = _ClassWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' The header table name comes from tabel; key values are bound as parameters.
        StrSQL = " SELECT * FROM " & tabel &
            " WHERE " & no_trans & " = @no_trans AND " & tahun & " = @tahun"

        ' Cleared before the read so that a miss leaves no stale deleted marker.
        StrDeletedBy = ""
        Dim Reader As MySqlDataReader
        Dim IsAda As Boolean = False
        Try
            Conn.Open()
            Cmd = New MySqlCommand(StrSQL, Conn)
            Cmd.Parameters.AddWithValue("@no_trans", strtrno)
            Cmd.Parameters.AddWithValue("@tahun", tahun_proses)
            Reader = Cmd.ExecuteReader()
            ' Every matching row is applied in turn, so if several match, the last one's values
            ' end up in the fields and controls.
            While Reader.Read
                IsAda = True
                IsEdit = True
                StrDeletedBy = ""
                StrNoTransAktif = strtrno
                ' IsDBNull guards: NULL dates become Now, NULL text becomes "" and NULL numbers
                ' become 0.
                DtmTglMasuk = IIf(IsDBNull(Reader.Item("tgl_masuk")), Now, Reader.Item("tgl_masuk"))
                StrKet = IIf(IsDBNull(Reader.Item("ket")), "", Reader.Item("ket"))
                StrPO = IIf(IsDBNull(Reader.Item("po")), "", Reader.Item("po"))
                DtmDeadline = IIf(IsDBNull(Reader.Item("tgl_deadline")), Now, Reader.Item("tgl_deadline"))
                StrIdCus = IIf(IsDBNull(Reader.Item("id_cus")), "", Reader.Item("id_cus"))
                StrIdSales = IIf(IsDBNull(Reader.Item("id_sales")), "", Reader.Item("id_sales"))
                StrKeterangan = IIf(IsDBNull(Reader.Item("keterangan")), "", Reader.Item("keterangan"))
                StrSttj = IIf(IsDBNull(Reader.Item("sttj")), "", Reader.Item("sttj"))
                StrJenis = IIf(IsDBNull(Reader.Item("jenis")), "", Reader.Item("jenis"))

                IntLama = IIf(IsDBNull(Reader.Item("lama")), 0, Reader.Item("lama"))
                DecDP = IIf(IsDBNull(Reader.Item("dp")), 0, Reader.Item("dp"))
                DecDisc = IIf(IsDBNull(Reader.Item("Disc")), 0, Reader.Item("Disc"))
                DecDiscAdd = IIf(IsDBNull(Reader.Item("disc_add")), 0, Reader.Item("disc_add"))

                ' A NULL branch id becomes 0 and is then stored as the string "0".
                StrIdCabang = IIf(IsDBNull(Reader.Item("id_cabang")), 0, Reader.Item("id_cabang"))

                ' "1", "D" and "PPN" each select one radio button; "PPN" also turns on the tax
                ' calculation further down.
                Select Case StrSttj
                    Case "1"
                        RBtn1.Checked = True
                    Case "D"
                        RBtn2.Checked = True
                    Case "PPN"
                        RBtn3.Checked = True
                End Select

                DtpTgl.Value = DtmTglMasuk
                DtpDel.Value = DtmDeadline
                ' Blanked first so that an id with no match in the lookup tables shows an empty
                ' box.
                CboCus.Text = ""
                CBoSales.Text = ""
                ' Column ket is shown in TBoxPO and column po in TBoxNo1.
                TBoxKet.Text = StrKeterangan
                TBoxPO.Text = StrKet
                TBoxNo1.Text = StrPO
                DtpDel.Value = DtmDeadline
                CBoJenis.Text = StrJenis
                NUDLama.Value = IntLama

                If StrIdCus.Trim <> "" Then

                    ' Linear search; the first row whose trimmed id equals the trimmed customer id
                    ' wins.
                    For Each row As DataRow In DtCustomer.Rows
                        If row.Item("id").ToString.Trim = StrIdCus.Trim Then
                            CboCus.Text = row.Item("nm_cus")
                            Exit For
                        End If
                    Next
                End If
                If StrIdSales.Trim <> "" Then

                    ' Sales lookup is keyed on KODE_SALES and shows NAMA_SALES.
                    For Each row As DataRow In DtSales.Rows
                        If row.Item("KODE_SALES").ToString.Trim = StrIdSales.Trim Then
                            CBoSales.Text = row.Item("NAMA_SALES")
                            Exit For
                        End If
                    Next
                End If

                StrDeletedBy = IIf(IsDBNull(Reader.Item("deleted_by")), "", Reader.Item("deleted_by"))
            End While
            ' Must be closed before the next ExecuteReader, because the MySQL connector allows
            ' only one open reader per connection.
            Reader.Close()


            ''TAMPILKAN GRID---------------------------------------------------------------------------------------
            If IsAda = True Then

                '''''''''''''''DETAIL ------


                StrSQL = " SELECT " & SvrDB_ & ".brg.no_brg, " & SvrDB_ & ".brg.nm_brg, " & SvrDB_ & ".titip_order_dtl.addr, " & SvrDB_ & ".titip_order_dtl.pcs, " & SvrDB_ & ".titip_order_dtl.isi, " & SvrDB_ & ".titip_order_dtl.unit, " & SvrDB_ & ".titip_order_dtl.jml, " & SvrDB_ & ".titip_order_dtl.harga, " & SvrDB_ & ".titip_order_dtl.disc, " & SvrDB_ & ".titip_order_dtl.disc_add, " & SvrDB_ & ".titip_order_dtl.Subtot_Disc, " & SvrDB_ & ".titip_order_dtl.Subtot_DAdd, " & SvrDB_ & ".titip_order_dtl.nett " &
                    " FROM " & SvrDB_ & ".brg INNER JOIN " & SvrDB_ & ".titip_order_dtl ON " & SvrDB_ & ".brg.ID_brg=" & SvrDB_ & ".titip_order_dtl.ID_brg" &
                    " WHERE " & SvrDB_ & ".titip_order_dtl." & no_trans & " = @no_trans " &
                    " AND " & SvrDB_ & ".titip_order_dtl." & tahun & " = @tahun "


                ' Joins items to order lines on ID_brg; every name is qualified with the SvrDB_
                ' database.
                Cmd = New MySqlCommand(StrSQL, Conn)
                Cmd.Parameters.AddWithValue("@no_trans", strtrno)
                Cmd.Parameters.AddWithValue("@tahun", tahun_proses)
                Reader = Cmd.ExecuteReader()
                Dim Total As Decimal
                Dim no As Integer
                ' Grid rows are rebuilt from scratch and numbered from 1.
                DTCO.Rows.Clear()
                While Reader.Read
                    no = no + 1
                    Dim row As DataRow = DTCO.NewRow
                    row.Item("no") = no
                    row.Item("no_brg") = IIf(IsDBNull(Reader.Item("no_brg")), "", Reader.Item("no_brg"))
                    row.Item("nm_brg") = IIf(IsDBNull(Reader.Item("nm_brg")), "", Reader.Item("nm_brg"))
                    row.Item("pcs") = IIf(IsDBNull(Reader.Item("pcs")), 0, Reader.Item("pcs"))
                    row.Item("isi") = IIf(IsDBNull(Reader.Item("isi")), "", Reader.Item("isi"))
                    row.Item("jml") = IIf(IsDBNull(Reader.Item("jml")), 0, Reader.Item("jml"))
                    row.Item("unit") = IIf(IsDBNull(Reader.Item("unit")), "", Reader.Item("unit"))
                    ' Derived values: qty = jml × pcs, total = qty × harga, s_disc = total − nett.
                    ' Example: jml 2, pcs 12, harga 5000 gives qty 24 and total 120000; with nett
                    ' 108000, s_disc is 12000.
                    row.Item("qty") = row.Item("jml") * row.Item("pcs")
                    row.Item("harga") = IIf(IsDBNull(Reader.Item("harga")), 0, Reader.Item("harga"))
                    row.Item("disc") = IIf(IsDBNull(Reader.Item("disc")), 0, Reader.Item("disc"))
                    row.Item("disc_add") = IIf(IsDBNull(Reader.Item("disc_add")), 0, Reader.Item("disc_add"))
                    row.Item("total") = row.Item("qty") * row.Item("harga")
                    row.Item("nett") = IIf(IsDBNull(Reader.Item("nett")), 0, Reader.Item("nett"))
                    row.Item("s_disc") = row.Item("total") - row.Item("nett")
                    row.Item("d_disc") = IIf(IsDBNull(Reader.Item("Subtot_Disc")), 0, Reader.Item("Subtot_Disc"))
                    row.Item("d_disc_add") = IIf(IsDBNull(Reader.Item("Subtot_DAdd")), 0, Reader.Item("Subtot_DAdd"))
                    row.Item("keterangan") = row.Item("keterangan")
                    row.Item("catatan") = row.Item("catatan")
                    DTCO.Rows.Add(row)
                    ' Total sums the gross line totals, before any line discount.
                    Total = Total + row.Item("total")
                End While


                ''''''''''''''''''''''''''''''''''''''''''
                Reader.Close()
                ''''''''''''''JADWAL-------------
                StrSQL = " SELECT * FROM " & tabel_jadwal &
            " WHERE " & no_trans & " = @no_trans AND " & tahun & " = @tahun"

                ' Schedule rows for the same order and year, from tabel_jadwal.
                Cmd = New MySqlCommand(StrSQL, Conn)
                Cmd.Parameters.AddWithValue("@no_trans", strtrno)
                Cmd.Parameters.AddWithValue("@tahun", tahun_proses)
                Reader = Cmd.ExecuteReader()

                DtJadwal.Rows.Clear()
                ' The counter is reset so that schedule rows are numbered from 1 again.
                no = 0
                While Reader.Read
                    no = no + 1
                    Dim row As DataRow = DtJadwal.NewRow
                    row.Item("no") = no
                    ' ket is copied without a NULL guard, so a NULL stays DBNull in the row.
                    row.Item("ket") = Reader.Item("ket")
                    row.Item("pcs") = IIf(IsDBNull(Reader.Item("pcs")), 0, Reader.Item("pcs"))
                    row.Item("qty") = IIf(IsDBNull(Reader.Item("qty")), 0, Reader.Item("qty"))
                    row.Item("nm_user") = IIf(IsDBNull(Reader.Item("nm_user")), "", Reader.Item("nm_user"))


                    DtJadwal.Rows.Add(row)
                End While
                Reader.Close()

                ''''''------------------
                pAddr(StrIdCus)
                ' Reads DtAlamat right after pAddr(StrIdCus), filtering on the branch id as a
                ' quoted string and sorting by addr. The first row's ket goes to CboAddr; with no
                ' match, CboAddr keeps its text.
                Dim row1() As DataRow = DtAlamat.Select("id_cabang = '" & StrIdCabang.Trim & "'", "addr")
                Dim i As Integer
                For i = 0 To row1.Length - 1
                    Dim row As DataRow = row1(i)
                    CboAddr.Text = row.Item("ket")
                    Exit For
                Next


                ' Grand total subtracts only the extra discount; DecDisc is displayed but is not
                ' subtracted here.
                CEdtTotal.Value = Total
                CEdtDP.Value = DecDP
                CEdtDisc.Value = DecDisc
                CEdtDiscA.Value = DecDiscAdd
                CEdtGTotal.Value = Total - DecDiscAdd
                CEdtPPN.Value = 0
                Dim PPn As Decimal
                If StrSttj = "PPN" Then
                    ' Comparing yyyy-MM-dd strings orders them like dates. Entry dates on or after
                    ' the literal cutoff use 11%, earlier ones 10%. Example: Total 1000000,
                    ' disc_add 50000 gives a grand total of 950000 and PPN of 104500.
                    If DtpTgl.Value.ToString("yyyy-MM-dd") >= "2022-04-01" Then
                        PPn = (Total - DecDiscAdd) * 0.11
                    Else
                        PPn = (Total - DecDiscAdd) * 0.1
                    End If
                    CEdtPPN.Value = PPn
                End If
                ' Amount due = grand total + PPN − down payment; in the example above, a DP of
                ' 200000 leaves 854500.
                CEdtBayar.Value = CEdtGTotal.Value + CEdtPPN.Value - DecDP

                ' The amount due is kept as read back from the control.
                DecBayar = CEdtBayar.Value

            End If
            ''TAMPILKAN GRID---------------------------------------------------------------------------------------


        Catch myerror As Exception
            ' Any failure in the three queries only shows the message; the connection is still
            ' closed below and IsAda keeps the value reached so far.
            Dim dr As DialogResult
            dr = MessageBox.Show("Data Tampil Error :" & myerror.Message)
        End Try

        Conn.Close()


        ' Both branches show row selectors on the two grids; only the level-7 case for a deleted
        ' order enables Del again.
        If IsAda = True Then
            If StrDeletedBy <> "" And int_level = 7 Then
                TBarMgr.Tools("Del").SharedProps.Enabled = True
                GrdCO.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
                GrdJadwal.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                GrdCO.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
                GrdJadwal.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            End If
        End If


        Cursor = Cursors.Default
        Return IsAda
    End Function
#End Region


#End Region


End Class
