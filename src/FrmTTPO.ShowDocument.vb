' Loads one payment transaction by its number into the form for display. A header query fills the
' number, date, remarks and supplier box. A detail query fills the invoice grid DTFak. A stored
' procedure then appends premium rows for the supplier. All three commands share one connection,
' and KdLokasi must already be set because every query filters by it. The function reports whether
' anything was found. Saving is enabled only for a found record whose division code is not "GT" at
' a location that is not PPh-exempt.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Partial Public Class FrmTTPO
    Inherits System.Windows.Forms.Form

    Dim BL As New WELTEVIK
    ' The location of the documents, and whether it is exempt from PPh (0: no).
    Dim KdLokasi As String = "", LokNonPPH As Integer
    Dim StatusLimit As Boolean
    Dim SQLstring As String
    Dim cmdmy As MySqlCommand
    Dim Al As String
    Dim NoTran As String
    Dim Ket As String
    Dim KdSup As String
    Dim CetakTgl As Date

#Region "Tampilan Per Bukti"
    ''' <summary>
    ''' Returns a Boolean inside the Object result, True when header or invoice rows were read and
    ''' no exception occurred.
    ''' </summary>
    Public Function FTampil0(ByVal strtrno As String) As Object
        ' Save is switched off first, so it stays off unless every condition checked at the end
        ' holds.
        TBarMgr.Tools(Trim("Simpan")).SharedProps.Enabled = False
        TBarMgr.Tools(Trim("Simpan")).SharedProps.Enabled = False
        Cursor = Cursors.WaitCursor
        cn = BL.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        SQLstring = "SELECT b.DivisiKode,a.kodepembayaran,a.TotalTagihan,a.notransaksi,a.SupplierKode,d.SupplierNama,a.TglSP,a.Tgl,a.Keterangan " +
                    "FROM pembayaranhutang a inner JOIN divisi b on a.DivisiKode=b.DivisiKode " +
                    "Inner Join Supplier d on d.SupplierKode=a.SupplierKode Where a.LokasiKode=@Lokasi and a.NoTransaksi=@NoTransaksi"
        ' Resetting Al stops a previous load's division code from affecting this load's save
        ' check.
        Al = ""
        Dim DR As MySqlDataReader
        Dim stsedit As Boolean = False
        ' The grid is cleared before filling so rows from an earlier transaction do not remain.
        DTFak.Rows.Clear()
        Try
            cn.Open()
            cmdmy = New MySqlCommand(SQLstring, cn)
            cmdmy.Parameters.AddWithValue("@Lokasi", KdLokasi)
            cmdmy.Parameters.AddWithValue("@NoTransaksi", strtrno)
            cmdmy.CommandTimeout = 630000
            DR = cmdmy.ExecuteReader
            While DR.Read
                stsedit = True
                StatusLimit = False
                ' This "GT" is always replaced by the division code further down the loop, so the
                ' final save check depends on DivisiKode.
                Al = "GT"
                NoTran = strtrno
                CetakTgl = IIf(IsDBNull(DR("tgl")) = True, Now, DR("tgl"))
                Ket = IIf(IsDBNull(DR("Keterangan")) = True, "", DR("Keterangan"))
                KdSup = IIf(IsDBNull(DR("SupplierKode")) = True, "", DR("SupplierKode"))

                TBoxNo.Text = strtrno
                DtpTgl.Value = CetakTgl
                TBoxDari.Text = Ket
                Dim rowsdt() As DataRow
                ' Quotes are doubled for the DataTable filter syntax. If several rows match, the
                ' last one sets the combo. If none match, the combo keeps its old text.
                rowsdt = DTSup.Select("ITNoFak='" + KdSup.Replace("'", "''") + "'", "")
                Dim r As DataRow
                For Each r In rowsdt
                    CboSup.Text = r("ITNo")
                Next
                Al = IIf(IsDBNull(DR("Divisikode")) = True, "", DR("Divisikode"))
            End While
            DR.Close()
            Dim blTra As New WELTEVIKTra
            SQLstring = "select  NoTransaksi,NoFaktur,Tgl,NColiX,Berat,Ket1,NoUrut,Ket " +
                        "FROM pembayaranhutangfaktur " +
                        "where NoTransaksi=@NoTransaksi and LokasiKode=@Lokasi"
            cmdmy = New MySqlCommand(SQLstring, cn)
            cmdmy.Parameters.AddWithValue("@NoTransaksi", strtrno)
            cmdmy.Parameters.AddWithValue("@Lokasi", KdLokasi)
            cmdmy.CommandTimeout = 630000
            DR = cmdmy.ExecuteReader
            ' NoUrut carries on into the premium rows, so numbering stays continuous. For example,
            ' three invoices are numbered 1 to 3 and two premium rows become 4 and 5.
            Dim NoUrut As Integer = 0
            While DR.Read
                NoUrut = NoUrut + 1
                Dim BarisBaru = DTFak.NewRow
                BarisBaru("Nomor") = NoUrut
                BarisBaru("Kode_Ref") = IIf(IsDBNull(DR("NoFaktur")) = True, "", DR("NoFaktur"))
                BarisBaru("Tgl") = DR("Tgl")
                BarisBaru("Jumlah") = IIf(IsDBNull(DR("NColix")) = True, 0, DR("NColix"))
                BarisBaru("Ket") = IIf(IsDBNull(DR("Ket")) = True, "", DR("Ket"))
                DTFak.Rows.Add(BarisBaru)
                stsedit = True
            End While
            DR.Close()
            SQLstring = "call Ttpo_1_BELIH("
            SQLstring = SQLstring & "@Lokasi,@SupplierKode)"
            cmdmy = New MySqlCommand(SQLstring, cn)
            cmdmy.Parameters.AddWithValue("@Lokasi", KdLokasi)
            cmdmy.Parameters.AddWithValue("@SupplierKode", KdSup)
            cmdmy.CommandTimeout = 630000
            DR = cmdmy.ExecuteReader
            While DR.Read()

                Dim BeliH As Decimal = IIf(IsDBNull(DR("BeliH")) = True, 0, DR("BeliH"))
                Dim Premi As Decimal = IIf(IsDBNull(DR.GetDecimal("Premi")) = True, 0, DR.GetDecimal("Premi"))

                ' Only the excess over BeliH is added. For example, Premi 150 with BeliH 100 gives
                ' a row with Jumlah 50, while equal or lower premiums add no row.
                If Premi > BeliH Then
                    Premi = Premi - BeliH
                    NoUrut = NoUrut + 1
                    Dim Baris2 As DataRow = DTFak.NewRow
                    Baris2("Nomor") = NoUrut
                    ' For premium rows, the Kode_Ref column holds UrutanKe instead of an invoice
                    ' number.
                    Baris2("Kode_Ref") = IIf(IsDBNull(DR.GetInt32("UrutanKe")) = True, 0, DR.GetInt32("UrutanKe"))
                    Baris2("Tgl") = DR.GetDateTime("tgl")
                    Baris2("Jumlah") = Premi
                    DTFak.Rows.Add(Baris2)
                End If
            End While
            DR.Close()

        Catch ex As Exception
            ' On error the load reports not found, so the caller clears the form.
            MessageBox.Show("GTRA-Error on Load Data " & ex.Message.ToString)
            ' On an exception the load reports not found, even if some rows were already added to
            ' the grid.
            stsedit = False
        End Try
        ' The connection is closed here, after the Try, whether or not the load failed.
        cn.Close()
        If stsedit = True Then
            If (Al <> "GT" And LokNonPPH = 0) Then
                TBarMgr.Tools(Trim("Simpan")).SharedProps.Enabled = True
            End If
        End If
        Cursor = Cursors.Default
        Return stsedit
    End Function
#End Region

End Class
