' Builds an outgoing-goods report for a single warehouse and shows it in the report viewer CRptV.
' On load, the form fills the CBoProduk lookup from T_DPJ_PO rows for that warehouse. The Preview
' button checks the date range, then either runs the plain outgoing query itself or, when
' ChkPembelian is ticked, hands off to PPembelian, which runs a dated query and uses a second
' report layout. Both report paths read rows into a new DsLapGudang table "DT" and set parameters
' for the printed-by stamp, the period and a form code. They then bind the report to CRptV and
' show or hide the print and export buttons by user level.
Imports MySql.Data.MySqlClient
Public Class FrmLapPengeluaranPrint

    Dim C1 As New WELTEVIK
    Dim AK As New WELTEVIKTra
    Dim Aktivitas As New WELTEVIKUser
    ''' <summary>
    ''' Form-level connection, used only by the Load handler. BtnPreview_Click and PPembelian
    ''' declare local MySqlConn and SQL variables that shadow these fields, while MySqlCmd is shared
    ''' by all three methods.
    ''' </summary>
    Private MySqlConn As New MySqlConnection
    Private MySqlCmd As MySqlCommand

    Private SQL As String

    ''' <summary>
    ''' Product lookup rows (Kode_Produk, Nama_Produk). It is filled once in Load and becomes the
    ''' DataSource of CBoProduk.
    ''' </summary>
    Dim DTSat As New DataTable
    ' The warehouse this report covers (the code its queries name).
    Dim Gudang As String = "316"

    ''' <summary>
    ''' Each time the form becomes active, focus returns to the start-date picker.
    ''' </summary>
    Private Sub FrmLapPengeluaranPrint_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        Dtp1.Select()
    End Sub

    ''' <summary>
    ''' Rights are applied again whenever the form gets focus, not only on Load.
    ''' </summary>
    Private Sub FrmLapPengeluaranPrint_GotFocus(sender As Object, e As System.EventArgs) Handles MyBase.GotFocus
        Aktivitas.F_frmrights(Ps_Group, Me.Text)
    End Sub

    ''' <summary>
    ''' Ticking the box enables the type box, and every toggle resets it to "All". Both report paths
    ''' treat "All" like a blank entry, so Tipe stays empty.
    ''' </summary>
    Private Sub ChkPembelian_CheckedChanged(sender As Object, e As System.EventArgs) Handles ChkPembelian.CheckedChanged
        CBoxJenis.Text = "All"
        CBoxJenis.Enabled = ChkPembelian.Checked
    End Sub

    ''' <summary>
    ''' The columns must exist before rows are added. The grid widths set after binding look the
    ''' columns up by these exact names.
    ''' </summary>
    Private Sub FrmLapPengeluaranPrint_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Aktivitas.F_frmrights(Ps_Group, Me.Text)

        Dim Col_Kode_Produk As New DataColumn
        Dim Col_Nama_Produk As New DataColumn

        Col_Kode_Produk.ColumnName = "Kode_Produk"
        Col_Nama_Produk.ColumnName = "Nama_Produk"

        DTSat.Columns.Add(Col_Kode_Produk)
        DTSat.Columns.Add(Col_Nama_Produk)

        MySqlConn = C1.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            MySqlConn.Open()
            ' GROUP BY Kode_Produk gives one lookup row per product code, with the name taken from
            ' the joined M_Produk. The warehouse comes from the Gudang field through @Gudang
            ' rather than as literal text.
            SQL = "SELECT a.Kode_Produk,b.Nama_Produk from T_DPJ_PO as a INNER JOIN M_Produk as b on a.Kode_Produk=b.Kode_Produk WHERE a.Kode_Gudang=@Gudang GROUP BY a.Kode_Produk "
            MySqlCmd = New MySqlCommand(SQL, MySqlConn)
            MySqlCmd.Parameters.AddWithValue("@Gudang", Gudang)

            Dim MySqlRd As MySqlDataReader = MySqlCmd.ExecuteReader

            While MySqlRd.Read
                Dim BarisDTSat As DataRow
                BarisDTSat = DTSat.NewRow
                ' NULL codes or names become empty strings, so the grid never holds DBNull.
                BarisDTSat.Item("Kode_Produk") = IIf(IsDBNull(MySqlRd.Item("Kode_Produk")), "", MySqlRd.Item("Kode_Produk"))
                BarisDTSat.Item("Nama_Produk") = IIf(IsDBNull(MySqlRd.Item("Nama_Produk")), "", MySqlRd.Item("Nama_Produk"))

                DTSat.Rows.Add(BarisDTSat)
            End While
            MySqlRd.Close()
        Catch myerror As Exception
            MessageBox.Show("Eror Message : " & myerror.Message)
        End Try
        MySqlConn.Close()

        CBoProduk.DataSource = DTSat
        CBoProduk.DisplayLayout.Bands(0).Columns("Kode_Produk").Width = 120
        CBoProduk.DisplayLayout.Bands(0).Columns("Nama_Produk").Width = 200

    End Sub

    Private Sub LblMin_Click(sender As System.Object, e As System.EventArgs) Handles LblMin.Click
        ' Only a height of exactly 64 counts as collapsed. At 64 the box grows to 130, the label
        ' becomes "^" and the viewer gets 25 of top padding. Any other height, 130 included,
        ' collapses back to 64 with no padding.
        If UltraGroupBox1.Height = 64 Then
            UltraGroupBox1.Height = 130
            Me.LblMin.Text = "^"
            CRptV.DockPadding.Top = 25
        Else
            Me.LblMin.Text = "v"
            UltraGroupBox1.Height = 64
            CRptV.DockPadding.Top = 0
        End If
    End Sub

    Private Sub Btnexit_Click(sender As System.Object, e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(sender As System.Object, e As System.EventArgs) Handles BtnPreview.Click
        ' Both dates are compared as "yyyy-MM-dd" text, which sorts like the dates themselves, so
        ' the time of day is ignored. A start later than the end puts an error on Dtp1 and stops.
        If Dtp1.Value.ToString("yyyy-MM-dd") > Dtp2.Value.ToString("yyyy-MM-dd") Then
            Me.ErrProv.SetError(Me.Dtp1, "Tanggal Kurang dari Tanggal Awal")
            Me.Dtp1.Focus()
            Exit Sub
        End If
        ' With ChkPembelian ticked, PPembelian builds and shows its own report, and nothing below
        ' runs.
        If ChkPembelian.Checked = True Then
            PPembelian()
            Exit Sub
        End If
        Dim MySqlConn As New MySqlConnection
        Dim SQL As String
        ' This code is fetched once and put in front of every non-empty project code read below.
        Dim KodeForm As String = AK.F_formcode("Laporan Pengeluaran Gudang")
        Dim Tipe As String
        Cursor = Cursors.WaitCursor
        SQL = ""
        Tipe = ""
        ' Tipe stays "" for a blank entry or "All"; any other entry is kept trimmed. Tipe only
        ' chooses the query branch, and its text never enters the SQL.
        If CBoxJenis.Text.Trim <> "" Then
            If CBoxJenis.Text.Trim <> "All" Then
                Tipe = CBoxJenis.Text.Trim
            End If
        End If

        MySqlConn = C1.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim DS As New DsLapGudang
        Try

            MySqlConn.Open()

            SQL = ""
            If Tipe.Trim = "" Then
                ' Three UNION ALL parts feed X: outgoing detail lines joined to their headers,
                ' then sales lines twice, once with the finished-product columns and once with the
                ' plain product columns. Every part keeps only rows with an empty Status_Revisi
                ' and a warehouse equal to '316' after K_decrypt. Column names of X come from the
                ' aliases in the first SELECT.
                SQL = "Select * from ("
                SQL = SQL & "SELECT DP.Tgl_Bukti, DP.No_Bukti, D.Kode_Proyek_Tujuan as Kode_Proyek, D.Nama_Proyek_Tujuan as Nama_Proyek, PD.Kode_Produk, PD.Nama_Produk, PD.Qty as Qty_Produk,PD.Satuan as Satuan_produk FROM "
                SQL = SQL & "T_SDTPdKeluar DP INNER JOIN "
                SQL = SQL & "T_DPdKeluar PD ON DP.Kode_Opname=PD.Kode_Opname "
                ' D maps each Kode_Proyek_Tujuan to its name. If one code appears with two
                ' different names, the LEFT JOIN repeats the detail row once per name.
                SQL = SQL & "LEFT JOIN (Select Distinct Kode_Proyek_Tujuan, Nama_Proyek_Tujuan from T_DPdKeluar) D on PD.Kode_Proyek_Tujuan = D.Kode_Proyek_Tujuan "
                SQL = SQL & "WHERE K_decrypt(PD.Kode_Gudang)='316' and DP.Status_Revisi='' "
                SQL = SQL & "UNION ALL SELECT A.Tgl_Bukti, A.No_Bukti, '316','Tokyo',B.Kode_Produk_Jadi,B.Nama_Produk_Jadi, B.Qty,B.Satuan_Produk_Jadi "
                SQL = SQL & "FROM T_SDTPJual A INNER JOIN T_DPJual B ON A.No_bons=B.No_bons "
                SQL = SQL & "WHERE A.Status_Revisi='' AND K_decrypt(B.Kode_Gudang)='316' "
                SQL = SQL & "UNION ALL SELECT A.Tgl_Bukti, A.No_Bukti, '316','Tokyo',B.Kode_Produk,B.Nama_Produk, B.Qty,B.Satuan_Barang "
                SQL = SQL & "FROM T_SDTPJual A INNER JOIN T_DPJual B ON A.No_bons=B.No_bons "
                SQL = SQL & "WHERE A.Status_Revisi='' AND K_decrypt(B.Kode_Gudang)='316') "
                SQL = SQL & " AS X"
                ' A non-empty CBoProduk entry adds an outer filter on Kode_Proyek. The @Produk
                ' parameter is added below whether or not the placeholder is present.
                If Me.CBoProduk.Text <> "" Then
                    SQL = SQL & " WHERE Kode_Proyek=@Produk"
                End If
            Else
                ' The only difference from the first branch is the first SELECT, which reads the
                ' _Jadi product code, name and unit columns of T_DPdKeluar under the same aliases.
                SQL = "Select * from ("
                SQL = SQL & "SELECT DP.Tgl_Bukti, DP.No_Bukti, D.Kode_Proyek_Tujuan as Kode_Proyek, D.Nama_Proyek_Tujuan as Nama_Proyek, PD.Kode_Produk_Jadi as Kode_Produk, PD.Nama_Produk_Jadi as Nama_Produk, PD.Qty as Qty_Produk,PD.Satuan_Produk_jadi as Satuan_produk FROM "
                SQL = SQL & "T_SDTPdKeluar DP INNER JOIN "
                SQL = SQL & "T_DPdKeluar PD ON DP.Kode_Opname=PD.Kode_Opname "
                SQL = SQL & "LEFT JOIN (Select Distinct Kode_Proyek_Tujuan, Nama_Proyek_Tujuan from T_DPdKeluar) D on PD.Kode_Proyek_Tujuan = D.Kode_Proyek_Tujuan "
                SQL = SQL & "WHERE K_decrypt(PD.Kode_Gudang)='316' and DP.Status_Revisi='' "
                SQL = SQL & "UNION ALL SELECT A.Tgl_Bukti, A.No_Bukti, '316','Tokyo',B.Kode_Produk_Jadi,B.Nama_Produk_Jadi, B.Qty,B.Satuan_Produk_Jadi "
                SQL = SQL & "FROM T_SDTPJual A INNER JOIN T_DPJual B ON A.No_bons=B.No_bons "
                SQL = SQL & "WHERE A.Status_Revisi='' AND K_decrypt(B.Kode_Gudang)='316' "
                SQL = SQL & "UNION ALL SELECT A.Tgl_Bukti, A.No_Bukti, '316','Tokyo',B.Kode_Produk,B.Nama_Produk, B.Qty,B.Satuan_Barang "
                SQL = SQL & "FROM T_SDTPJual A INNER JOIN T_DPJual B ON A.No_bons=B.No_bons "
                SQL = SQL & "WHERE A.Status_Revisi='' AND K_decrypt(B.Kode_Gudang)='316') "
                SQL = SQL & " AS X"
                If Me.CBoProduk.Text <> "" Then
                    SQL = SQL & " WHERE Kode_Proyek=@Produk"
                End If
            End If

            MySqlCmd = New MySqlCommand(SQL, MySqlConn)
            ' A 300-second timeout allows for the three-part union with K_decrypt applied to every
            ' row.
            MySqlCmd.CommandTimeout = 300
            MySqlCmd.Parameters.AddWithValue("@Produk", Me.CBoProduk.Text)
            Dim SdRd As MySqlDataReader = MySqlCmd.ExecuteReader

            DS.Tables("DT").Clear()

            While SdRd.Read
                Dim BaRisDT As DataRow
                BaRisDT = DS.Tables("DT").NewRow
                BaRisDT.Item("Tgl_Bukti") = IIf(IsDBNull(SdRd.Item("Tgl_Bukti")), "", SdRd.Item("Tgl_Bukti"))
                ' No_Bukti is copied without a DBNull check, unlike the columns around it.
                BaRisDT.Item("No_Bukti") = SdRd.Item("No_Bukti")
                BaRisDT.Item("Kode_Proyek") = IIf(IsDBNull(SdRd.Item("Kode_Proyek")), "", SdRd.Item("Kode_Proyek"))
                ' A non-empty code gets "formcode/" in front; for example, form code F and project
                ' 316 give "F/316". Empty codes stay empty.
                If BaRisDT.Item("Kode_Proyek") <> "" Then
                    BaRisDT.Item("Kode_Proyek") = KodeForm & "/" & BaRisDT.Item("Kode_Proyek")
                End If
                BaRisDT.Item("Nama_Proyek") = IIf(IsDBNull(SdRd.Item("Nama_Proyek")), "", SdRd.Item("Nama_Proyek"))
                BaRisDT.Item("Kode_Produk") = IIf(IsDBNull(SdRd.Item("Kode_Produk")), "", SdRd.Item("Kode_Produk"))
                BaRisDT.Item("Nama_Produk") = IIf(IsDBNull(SdRd.Item("Nama_Produk")), "", SdRd.Item("Nama_Produk"))
                BaRisDT.Item("Satuan") = IIf(IsDBNull(SdRd.Item("Satuan_Produk")), "", SdRd.Item("Satuan_Produk"))
                ' GetDecimal throws on a NULL quantity. That ends the loop through the Catch, and
                ' the rows already added stay in DT.
                BaRisDT.Item("Qty") = SdRd.GetDecimal("Qty_Produk")

                ' Kode_Produk_Jadi and Qty_Produk repeat Kode_Produk and Qty, so the report can
                ' read either column.
                BaRisDT.Item("Kode_Produk_Jadi") = IIf(IsDBNull(SdRd.Item("Kode_Produk")), "", SdRd.Item("Kode_Produk"))
                BaRisDT.Item("Qty_Produk") = SdRd.GetDecimal("Qty_Produk")
                DS.Tables("DT").Rows.Add(BaRisDT)
            End While
            SdRd.Close()
        Catch myerror As Exception
            MessageBox.Show("Eror Message : " & myerror.Message)
        End Try
        MySqlConn.Close()

        Dim CetakPO As New RptFrmLapPengeluaranPrint

        ' The stamp is the user name in upper case, then year, month and day with month and day
        ' zero-padded (month 3 becomes "03"), then the time with no padding, so 09:05:07 prints as
        ' 9:5:7.
        Dim se2clab As String = "PRINTED BY : " & Ps_User.ToUpper().Trim & " " & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & " " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds
        Dim se2clab1 As String = Dtp1.Value.ToString("dd MMM yyyy") & " to " & Dtp2.Value.ToString("dd MMM yyyy")

        CetakPO.SetDataSource(DS)
        CetakPO.SetParameterValue("Sub_Judul", se2clab)
        CetakPO.SetParameterValue("Period", se2clab1)
        ' The form code is fetched again with the same title as KodeForm above.
        CetakPO.SetParameterValue("KodeForm", AK.F_formcode("Laporan Pengeluaran Gudang"))
        CRptV.Visible = True
        CRptV.Visible = True
        SetReportSource(CRptV, CetakPO)

        ' Only user level 1 (Ps_ap11) gets the print and export buttons. The flags are set again on
        ' every preview.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs only from BtnPreview_Click when ChkPembelian is ticked, and repeats the date check so
    ''' it stands alone. It binds the second layout, RptFrmLapPengeluaranPrint1, and adds a date
    ''' range and earlier receipt quantities to the query.
    ''' </summary>
    Sub PPembelian()
        If Dtp1.Value.ToString("yyyy-MM-dd") > Dtp2.Value.ToString("yyyy-MM-dd") Then
            Me.ErrProv.SetError(Me.Dtp1, "Tanggal Kurang dari Tanggal Awal")
            Me.Dtp1.Focus()
            Exit Sub
        End If
        Dim MySqlConn As New MySqlConnection
        Dim SQL As String
        ' Kode_Proyek values are prefixed with the receiving form code. KodeformP is the outgoing
        ' form code used for Nama_Proyek.
        Dim KodeForm As String = AK.F_formcode("Laporan Penerimaan Gudang")
        Dim KodeformP As String = AK.F_formcode("Laporan Pengeluaran Gudang")
        Dim Tipe As String
        Cursor = Cursors.WaitCursor
        SQL = ""
        Tipe = ""
        If CBoxJenis.Text.Trim <> "" Then
            If CBoxJenis.Text.Trim <> "All" Then
                Tipe = CBoxJenis.Text.Trim
            End If
        End If

        MySqlConn = C1.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim DS As New DsLapGudang
        Try
            MySqlConn.Open()

            SQL = ""

            SQL = "Select * from ("
            SQL = SQL & "SELECT DP.Tgl_Bukti, DP.No_Bukti, D.Kode_Proyek_Tujuan as Kode_Proyek, D.Nama_Proyek_Tujuan as Nama_Proyek, PD.Kode_Produk, PD.Nama_Produk, PD.Qty as Qty_Produk,PD.Satuan as Satuan_produk, SAT_SD.*, A.Qty_P_SD FROM "
            SQL = SQL & "T_SDTPdKeluar DP INNER JOIN "
            SQL = SQL & "T_DPdKeluar PD ON DP.Kode_Opname=PD.Kode_Opname "
            SQL = SQL & "LEFT JOIN (Select Distinct Kode_Proyek_Tujuan, Nama_Proyek_Tujuan from T_DPdKeluar) D ON PD.Kode_Proyek_Tujuan = D.Kode_Proyek_Tujuan "
            ' SAT_SD takes warehouse receipt lines dated before the start date, linked through
            ' Kode_DPB = Kode_DPO. It is matched to outgoing lines on Kode_Produk, so a product
            ' with several earlier receipt lines repeats the outgoing row once per line.
            SQL = SQL & "LEFT JOIN ( SELECT E.Kode_Produk, E.Nama_Produk, G2.Qty as Qty_p_sd	"
            SQL = SQL & "FROM T_SDTPGudang F INNER JOIN 	"
            SQL = SQL & "	"
            SQL = SQL & "T_DPgudang G2 on F.No_Bukti=G2.No_Bukti	"
            SQL = SQL & "	"
            SQL = SQL & "INNER JOIN T_DPO E on G2.Kode_DPB=E.Kode_DPO	"
            SQL = SQL & "	"
            SQL = SQL & "WHERE F.Tgl_Bukti<@Tgl1 And E.Kode_Produk = @Gudang and F.Status_Revisi='' 	"
            SQL = SQL & ") SAT_SD ON PD.Kode_Produk = SAT_SD.Kode_Produk "
            ' Both ends of the range are inclusive. @Tgl1 and @Tgl2 are passed as "yyyy-MM-dd"
            ' strings.
            SQL = SQL & "WHERE K_decrypt(PD.Kode_Gudang)=316 and DP.Tgl_Bukti>=@Tgl1 AND DP.Tgl_Bukti<=@Tgl2 and DP.Status_Revisi=''"
            SQL = SQL & "UNION ALL SELECT A.Tgl_Bukti, A.No_Bukti, '316','Tokyo',B.Kode_Produk, B.Nama_Produk, B.Qty, B.Satuan_Barang,'316','Tokyo','','',0, A.Qty_P_SD "
            SQL = SQL & "FROM T_SDTPJual A INNER JOIN T_DPJual B ON A.No_bons=B.No_bons "
            SQL = SQL & "WHERE A.Status_Revisi=''  AND Tgl_Bukti>=@Tgl1 AND Tgl_Bukti<=@Tgl2 AND K_decrypt(B.Kode_Gudang)='316' "
            SQL = SQL & ")"
            ' The same optional Kode_Proyek filter as the main preview applies to the combined
            ' rows.
            If Me.CBoProduk.Text <> "" Then
                SQL = SQL & " WHERE Kode_Proyek=@Produk"
            End If


            MySqlCmd = New MySqlCommand(SQL, MySqlConn)
            MySqlCmd.Parameters.AddWithValue("@Tgl1", Dtp1.Value.ToString("yyyy-MM-dd"))
            MySqlCmd.Parameters.AddWithValue("@Tgl2", Dtp2.Value.ToString("yyyy-MM-dd"))
            MySqlCmd.Parameters.AddWithValue("@Gudang", Gudang)
            MySqlCmd.Parameters.AddWithValue("@Produk", Me.CBoProduk.Text)
            Dim SdRd As MySqlDataReader = MySqlCmd.ExecuteReader

            DS.Tables("DT").Clear()

            While SdRd.Read
                Dim BaRisDT As DataRow
                BaRisDT = DS.Tables("DT").NewRow
                BaRisDT.Item("Tgl_Bukti") = IIf(IsDBNull(SdRd.Item("Tgl_Bukti")), "", SdRd.Item("Tgl_Bukti"))
                BaRisDT.Item("No_Bukti") = SdRd.Item("No_Bukti")
                BaRisDT.Item("Kode_Proyek") = IIf(IsDBNull(SdRd.Item("Kode_Proyek")), "", SdRd.Item("Kode_Proyek"))
                If BaRisDT.Item("Kode_Proyek") <> "" Then
                    BaRisDT.Item("Kode_Proyek") = KodeForm & "/" & BaRisDT.Item("Kode_Proyek")
                End If
                BaRisDT.Item("Nama_Proyek") = IIf(IsDBNull(SdRd.Item("Nama_Proyek")), "", SdRd.Item("Nama_Proyek"))
                If BaRisDT.Item("Nama_Proyek") <> "" Then
                    BaRisDT.Item("Nama_Proyek") = KodeformP & "/" & BaRisDT.Item("Nama_Proyek")
                End If
                BaRisDT.Item("Nama_Proyek") = ""
                BaRisDT.Item("Kode_Produk") = IIf(IsDBNull(SdRd.Item("Kode_Produk")), "", SdRd.Item("Kode_Produk"))
                BaRisDT.Item("Nama_Produk") = IIf(IsDBNull(SdRd.Item("Nama_Produk")), "", SdRd.Item("Nama_Produk"))
                BaRisDT.Item("Satuan") = IIf(IsDBNull(SdRd.Item("Satuan_Produk")), "", SdRd.Item("Satuan_Produk"))
                BaRisDT.Item("Qty") = SdRd.GetDecimal("Qty_Produk")
                BaRisDT.Item("Kode_Produk_Jadi") = IIf(IsDBNull(SdRd.Item("Kode_Produk")), "", SdRd.Item("Kode_Produk"))
                BaRisDT.Item("Qty_Produk") = SdRd.GetDecimal("Qty_Produk")
                ' Missing carried quantities and balances default to 0 rather than DBNull, so the
                ' arithmetic below always works on numbers.
                BaRisDT.Item("Qty_S_D") = IIf(IsDBNull(SdRd.Item("Qty_S_D")), 0, SdRd.Item("Qty_S_D"))
                BaRisDT.Item("Qty_P_SD") = IIf(IsDBNull(SdRd.Item("Qty_P_SD")), 0, SdRd.Item("Qty_P_SD"))
                BaRisDT.Item("Saldo_Akhir") = IIf(IsDBNull(SdRd.Item("Saldo_Akhir")), 0, SdRd.Item("Saldo_Akhir"))
                BaRisDT.Item("Harga") = BaRisDT.Item("Qty") * BaRisDT.Item("Saldo_Akhir")
                If BaRisDT.Item("Harga") > 0 Then
                    BaRisDT.Item("Harga") = BaRisDT.Item("Harga") - (BaRisDT.Item("Saldo_Akhir") * (BaRisDT.Item("Harga") / BaRisDT.Item("Saldo_Akhir")))
                End If
                DS.Tables("DT").Rows.Add(BaRisDT)
            End While
            SdRd.Close()
        Catch myerror As Exception
            MessageBox.Show("Eror Message : " & myerror.Message)
        End Try
        MySqlConn.Close()

        ' The second layout takes the extra quantity columns. Its KodeForm parameter below is the
        ' receiving form code, not the outgoing one used in the main preview.
        Dim CetakPO As New RptFrmLapPengeluaranPrint1

        Dim se2clab As String = "PRINTED BY : " & Ps_User.ToUpper().Trim & " " & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & " " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds
        Dim se2clab1 As String = Dtp1.Value.ToString("dd MMM yyyy") & " to " & Dtp2.Value.ToString("dd MMM yyyy")

        CetakPO.SetDataSource(DS)
        CetakPO.SetParameterValue("Sub_Judul", se2clab)
        CetakPO.SetParameterValue("Period", se2clab1)
        CetakPO.SetParameterValue("KodeForm", AK.F_formcode("Laporan Penerimaan Gudang"))
        CRptV.Visible = True
        CRptV.Visible = True
        SetReportSource(CRptV, CetakPO)

        ' The same level-1 rule for print and export applies as in the main preview.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Cursor = Cursors.Default

    End Sub

End Class
