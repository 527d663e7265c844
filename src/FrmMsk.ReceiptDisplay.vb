' Loads a saved goods receipt for this workstation into the form. It reads the header row from
' tMSK, fills the header controls and resolves the source name from the supplier, work-order or
' sales-order table. It then reads the item rows from tDMSK into DTMasuk. For "masuk stok" and
' "masuk lain" receipts it also overwrites two value columns from a grouped query. Header and item
' queries are filtered by the workstation's IPv4 address, taken from TampilIPv4 on every query, so
' each workstation sees only the receipts stored under its own address.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmMsk
    Inherits Form

    ''' <summary>
    ''' Loads receipt strtrno for this workstation into the header fields and the item grid.
    ''' Returns True only if a header row was found. Errors are shown in a message box and never
    ''' rethrown, so the caller sees False, or True with a partial load.
    ''' </summary>
    ' The receipt as loaded.
    Dim dskripsi, txtNo, kode, kode1, jns, nosj, noPO, ket As String
    Dim FlagbBaru As Boolean
    Dim TglMsk As Date
    ' The supplier, work-order and sales-order lists the source names are looked up in.
    Dim DTSupp As New DataTable, DTSet As New DataTable, DTSales As New DataTable

    ''' <summary>
    ''' This workstation's IPv4 address, kept as NoUrut of its receipts ("" when it has none).
    ''' </summary>
    Function TampilIPv4() As String
        ' Takes the first IPv4 entry in the order the resolver returns the host's addresses,
        ' skipping IPv6 entries.
        For Each ip As System.Net.IPAddress In System.Net.Dns.GetHostAddresses(System.Net.Dns.GetHostName())
            If ip.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then Return ip.ToString
        Next
        Return ""
    End Function

    Function FTampil1(ByVal strtrno As String)
        Dim Row As Integer
        ' Save and Delete start disabled, and only Save can be turned back on at the end, after a
        ' header has loaded.
        TBarMgr.Tools("Save").SharedProps.Enabled = False
        TBarMgr.Tools("Delete").SharedProps.Enabled = False
        GridMasuk.DisplayLayout.Bands(0).Columns("No Transaksi").Hidden = True
        GridMasuk.DisplayLayout.Bands(0).Columns("KodeBarang").Hidden = True
        Me.Cursor = Cursors.WaitCursor
        GridMasuk.DisplayLayout.Bands(0).Columns("Qty Terima").CellActivation = Activation.NoEdit
        ' The connection is closed after the Try block, so it is released whether or not a query
        ' throws.
        con = Fungsi.F_con(Ps_Server, Ps_User_A,
               Ps_Pass_S, SvrDB_)
        strsql = "Select * from tMSK where NoTransaksi=@NoTransaksi and NoUrut=@NoUrut order by NoTransaksi"
        dskripsi = ""
        Dim sbaru As Boolean = False
        Dim rd As MySqlDataReader
        Try
            con.Open()
            cmd = New MySqlCommand(strsql, con)
            cmd.Parameters.AddWithValue("@NoTransaksi", strtrno)
            cmd.Parameters.AddWithValue("@NoUrut", TampilIPv4())
            rd = cmd.ExecuteReader
            ' When more than one header row matches, each pass overwrites the same fields, so the
            ' last row read decides what is shown.
            Do While rd.Read()
                sbaru = True
                FlagbBaru = True
                ' The "hr" marker is overwritten by NamaSupp_1 at the end of each pass, so it
                ' survives only if reading the row fails partway through.
                dskripsi = "hr"
                txtNo = strtrno
                TglMsk = CDate(rd("Tanggal"))
                kode = IIf(IsDBNull(rd("KodeDari1")) = True, "", rd("KodeDari1"))
                kode1 = IIf(IsDBNull(rd("KodeDari")) = True, "", rd("KodeDari"))
                jns = IIf(IsDBNull(rd("JenisMasuk")) = True, "", rd("JenisMasuk"))
                nosj = IIf(IsDBNull(rd("NoSuratJalan")) = True, "", rd("NoSuratJalan"))
                noPO = IIf(IsDBNull(rd("NoPO")) = True, "", rd("NoPO"))
                TBoxSPK.Text = IIf(IsDBNull(rd("NoSPK")) = True, "", rd("NoSPK"))
                nosj = IIf(IsDBNull(rd("NoSuratJalan")) = True, "", rd("NoSuratJalan"))
                ket = IIf(IsDBNull(rd("Keterangan")) = True, "", rd("Keterangan"))
                DtpTgl.Value = TglMsk
                TBoxSj.Text = nosj
                TBoxKet.Text = ket
                TBoxNo1.Text = noPO
                CboLokasi.Text = ""
                ' Picks the first item whose trimmed text starts with the trimmed JenisMasuk, so
                ' "HP" selects an item such as "HP Service". An empty JenisMasuk matches the first
                ' item.
                For j As Integer = 0 To CBoJenis.Items.Count - 1
                    If Microsoft.VisualBasic.Left(CBoJenis.Items(j).ToString.Trim, jns.Trim.Length) = jns.Trim Then
                        CBoJenis.Text = CBoJenis.Items(j).ToString
                        Exit For
                    End If
                Next
                ' The location box was cleared just above, so it stays empty when no KodeLokasi
                ' equals the NoPO value. Otherwise the first match in KodeLokasi order is shown.
                Dim qsearch() As DataRow = DTLokasi.Select("KodeLokasi='" + noPO.Trim + "'", "KodeLokasi")
                For Each rek In qsearch
                    CboLokasi.Text = rek("KodeLokasi")
                    Exit For
                Next
                ' Only these exact type strings resolve a source name. For any other type, CBoDari
                ' and CBoDari1 keep whatever they showed before.
                Select Case jns
                    'ubah 17/6/2020
                    Case "Masuk Non Produksi"
                        CBoDari1.Text = "Pembelian"
                        Dim dsearch1() As DataRow = DTSupp.Select("KodeSupp='" + kode.Trim + "'", "NamaSupp")
                        For Each baris1 In dsearch1
                            CBoDari.Text = baris1("NamaSupp")
                            Exit For
                        Next
                    Case "Masuk Produksi NonGaransi"

                        CBoDari1.Text = "Produksi"
                        Dim dsearch2() As DataRow = DTSet.Select("KodeSPK='" + kode.Trim + "'", "SN")
                        For Each baris2 In dsearch2
                            CBoDari.Text = baris2("SN")
                            Exit For
                        Next
                    Case "HP"
                        CBoDari1.Text = "Sales Order"
                        Dim dsearch() As DataRow = DTSales.Select("NoSO='" + kode.Trim + "'", "KodeSO")
                        For Each baris In dsearch
                            CBoDari.Text = baris("KodeSO")
                            Exit For
                        Next
                End Select
                dskripsi = IIf(IsDBNull(rd("NamaSupp_1")) = True, "", rd("NamaSupp_1"))
            Loop
            rd.Close()
            ' Items load only after a header was found, so a missing receipt leaves the grid's
            ' earlier rows in place.
            If sbaru Then
                'end ubah
                strsql = "Select * from tDMSK where NoTransaksi=@NoTransaksi and NoUrut=@NoUrut order by NoItem"
                cmd = New MySqlCommand(strsql, con)
                cmd.Parameters.AddWithValue("@NoTransaksi", strtrno)
                cmd.Parameters.AddWithValue("@NoUrut", TampilIPv4())
                rd = cmd.ExecuteReader
                DTMasuk.Rows.Clear()
                While rd.Read
                    ' Rows are renumbered 1, 2, 3… in NoItem order instead of keeping the stored
                    ' item numbers.
                    Row += 1
                    Dim baris As DataRow = DTMasuk.NewRow
                    baris(0) = Row
                    baris(3) = IIf(IsDBNull(rd("KodeBarang")) = True, "", rd("KodeBarang"))
                    baris(1) = IIf(IsDBNull(rd("KodeBarangLain")) = True, "", rd("KodeBarangLain"))
                    baris(2) = IIf(IsDBNull(rd("NamaBarang")) = True, "", rd("NamaBarang"))
                    baris(7) = If(IsDBNull(rd("QtyRetur")), 0D, rd.GetDecimal("QtyRetur"))
                    baris(4) = IIf(IsDBNull(rd("QtyTerima")) = True, 0, rd("QtyTerima"))
                    baris(5) = IIf(IsDBNull(rd("SatTerima")) = True, "", rd("SatTerima"))
                    baris(6) = IIf(IsDBNull(rd("KodeLokasi1")) = True, "", rd("KodeLokasi1"))
                    ' Column 12 keeps a second copy of the loaded location next to the editable
                    ' one in column 6.
                    baris(12) = baris(6)
                    baris(8) = IIf(IsDBNull(rd("Qty")) = True, 0, rd("Qty"))
                    baris(9) = IIf(IsDBNull(rd("QtyM")) = True, 0, rd("QtyM"))
                    baris(10) = IIf(IsDBNull(rd("HargaSat")) = True, 0, rd("HargaSat"))
                    baris(13) = IIf(IsDBNull(rd("Expired")) = True, 0, rd("Expired"))
                    baris(14) = IIf(IsDBNull(rd("KodeBarang2")) = True, 0, rd("KodeBarang2"))
                    ' The line total is computed once at load as quantity received times unit
                    ' price, e.g. 5 × 12000 = 60000.
                    baris(11) = baris(4) * baris(10)
                    DTMasuk.Rows.Add(baris)
                End While
                rd.Close()
                ' The check uses the combo text chosen by the prefix match above, lower-cased, not
                ' the raw JenisMasuk value.
                If CBoJenis.Text.ToLower = "masuk stok" Or CBoJenis.Text.ToLower = "masuk lain" Then
                    ' Sums xRP and xHarga for the tMSK rows whose NoTransaksi equals this
                    ' receipt's NoPO, then joins the supplier name used to match grid rows.
                    strsql = "Select A.*,tADSP.NoTransaksi As NoSPK,tPO.NoTransaksi As NoPO,D.NamaSupp,tPO.NoTransaksi As NoSJ" _
                         + " from " _
                         + "(select NoTransaksi,KodeSPK,Tanggal,NoPO,KodeSupp,NoSuratJalan,sum(xRP) As xRP,sum(xHarga) As xHarga from tMSK where tMSK.NoTransaksi=@NoPO and tmsk.NoUrut=@NoUrut group by NoTransaksi,KodeSPK,Tanggal," _
                         + "NoPO,KodeSupp,NoSuratJalan) as A left join (tADSP inner join tSPK on tSPK.NoTransaksi=tADSP.NoTransaksi left join tSO on tSO.NoSO=tSPK.NoSO inner join tPO on 1=1)" _
                         + " ON (A.NoTransaksi=tADSP.NoTransaksiMTRL and tPO.NoTransaksi=A.NoPO)" _
                         + " left join tSupp D on D.KodeSupp=tPO.KodeSupp order by A.NoTransaksi"
                    cmd = New MySqlCommand(strsql, con)
                    cmd.Parameters.AddWithValue("@NoPO", noPO)
                    cmd.Parameters.AddWithValue("@NoUrut", TampilIPv4())
                    rd = cmd.ExecuteReader
                    While rd.Read()
                        Dim strbrg As String = IIf(IsDBNull(rd("NamaSupp")) = True, "", rd("NamaSupp"))
                        Dim xRptotal As Decimal = If(IsDBNull(rd("xRP")), 0D, rd.GetDecimal("xRP"))
                        ' Each result row updates only the first grid row whose name column equals
                        ' the trimmed supplier name. For example, xRP 2500 with quantity 4 sets
                        ' column 8 to 2500 and column 9 to 10000.
                        For Each rwData In DTMasuk.Rows
                            If rwData(2).ToString = strbrg.Trim Then
                                rwData(8) = xRptotal
                                rwData(9) = rwData(8) * rwData(4)
                                Exit For
                            End If
                        Next
                    End While
                    rd.Close()
                End If
            End If
        Catch ex As Exception
            ' The error is only shown, never rethrown. Execution continues to close the connection
            ' and return sbaru, so the grid may hold a partial load.
            Dim pesan As DialogResult = MessageBox.Show("Error Found : " & ex.Message)
        End Try
        con.Close()

        If sbaru Then
            ' Once a receipt is loaded, its type, source and location are locked so they can't be
            ' changed.
            CboLokasi.Enabled = False
            CBoJenis.Enabled = False
            CBoDari.Enabled = False
            CBoDari1.Enabled = False
            TBoxNo1.Enabled = False
            If CBoJenis.Text.ToLower = "masuk stok" Or CBoJenis.Text.ToLower = "masuk lain" Then
                GridMasuk.DisplayLayout.Bands(0).Columns("Qty Terima").CellActivation = Activation.NoEdit
            Else
                ' Other receipt types show the return columns, which stay hidden for stock and
                ' other-incoming receipts.
                GridMasuk.DisplayLayout.Bands(0).Columns("No Retur").Hidden = False
                GridMasuk.DisplayLayout.Bands(0).Columns("Qty Kembali").Hidden = False
            End If
            ' Save and row selectors are enabled only for the master or manager group, and only
            ' when the last NamaSupp_1 read is not "hr".
            If dskripsi <> "hr" And (Ps_Group = "master" Or Ps_Group = "manager") Then
                TBarMgr.Tools("Save").SharedProps.Enabled = True
                GridMasuk.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                GridMasuk.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            End If
        End If
        Me.Cursor = Cursors.Default
        ' Returns the same flag that decides whether the controls were locked and the items
        ' loaded.
        Return sbaru
    End Function
End Class
