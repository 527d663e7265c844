' Loads the lines of a purchase settlement transaction into the DTSJ table behind GridSJ, then
' adjusts them from return records for the product typed in TBoxProduk. FTampil1 runs two readers
' one after the other on the single connection held in Koneksi. The first rebuilds DTSJ from
' settlement, purchase and supplier rows. The second reads return rows, rescales the first
' matching line and, when boobaru is set, appends a return line. Finally the add tool and the
' grid's row selectors are set from the user's add right.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    Dim Controller As New WELTEVIK
    ''' <summary>
    ''' Replaced on every FTampil1 call and closed at the end of it; both queries and the shared cmd
    ''' use it.
    ''' </summary>
    Dim Koneksi As MySqlConnection
    Dim strsql As String

    ''' <summary>
    ''' Returns ada, which is set to True and never changed here, so every completed call returns
    ''' True.
    ''' </summary>
    Public Function FTampil1(ByVal strtrno As String)
        TBarMgr.Tools("CmTambah").SharedProps.Enabled = True
        Me.Cursor = Cursors.WaitCursor

        Koneksi = Controller.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        OldStrdst = ""
        Dim dr As MySqlDataReader
        Dim ada As Boolean = True

        Dim intno As Integer
        Try
            Koneksi.Open()

            strsql = "select pph.*,pht.BRG_Kode, pht.BRG_Nama, pht.Jumlah_Hrg, pht.Diskon as DiskonJual, " &
                     "s.SUP_Nama, p.PBB_Faktur, p.PBB_Bayar, pd.PPN_pajak, pd.PPN_pajak_Rp, pd.PPN_Max_pajak " &
                     "from pelunasan_pbl_header pph " & _
                     "inner join pelunasan_pbl_detail pd on pph.TRX_NO=pd.TRX_NO and pph.KASBANK_NO=pd.KASBANK_NO " & _
                     "left join pembelian_barang_h p on pd.TRX_NO_BL = p.PBB_No " & _
                     "left join pembelian_barang_d pht on pd.TRX_NO_BL = pht.PBB_No and pd.BRG_Kode = pht.BRG_Kode " & _
                     "left join supplier s on s.SUP_Kode = p.SUP_Kode " & _
                     "where pd.trx_no=@trxno and pph.KODE_CABANG=@kodecabang;"
            cmd = New MySqlCommand(strsql, Koneksi)
            cmd.Parameters.AddWithValue("@trxno", strtrno)
            cmd.Parameters.AddWithValue("@kodecabang", KodeCabang)
            dr = cmd.ExecuteReader

            ' Clearing first means each call replaces the grid lines instead of appending, and
            ' intno numbers the rows again from 1.
            DTSJ.Rows.Clear()
            While dr.Read
                intno += 1
                Dim drow As DataRow = DTSJ.NewRow
                drow("No") = intno
                ' Text columns fall back to "" and amount columns to 0 when the reader holds
                ' DBNull.
                drow("BRG_KODE") = IIf(IsDBNull(dr("BRG_KODE")) = True, "", dr("BRG_KODE"))
                drow("BRG_NAMA") = IIf(IsDBNull(dr("BRG_NAMA")) = True, "", dr("BRG_NAMA"))
                drow("TRX_NO") = IIf(IsDBNull(dr("TRX_NO")) = True, "", dr("TRX_NO"))
                drow("JUMLAH") = IIf(IsDBNull(dr.GetDecimal("JUMLAH")) = True, 0, dr.GetDecimal("JUMLAH"))
                drow("Jumlah_Hrg") = IIf(IsDBNull(dr("Jumlah_Hrg")) = True, 0, dr("Jumlah_Hrg"))
                drow("DiskonJual") = IIf(IsDBNull(dr("DiskonJual")) = True, "", dr("DiskonJual"))
                drow("KET") = IIf(IsDBNull(dr("KET")) = True, "", dr("KET"))
                ' The payment, return and BKL columns start as copies of the loaded values.
                ' JumlahAwal keeps the loaded JUMLAH, so the rescale below multiplies from it
                ' rather than from an already scaled figure.
                drow("JumlahBayar") = drow("Jumlah_Hrg")
                drow("DiskonJualBayar") = drow("DiskonJual")
                drow("RetTotalBayar") = drow("Jumlah_Hrg")
                drow("BKL_SISA") = drow("JUMLAH")
                drow("BKL_JumlahTransfer") = drow("JUMLAH")
                drow("JumlahAwal") = drow("JUMLAH")
                drow("Diskon") = IIf(IsDBNull(dr.GetDecimal("Diskon")) = True, 0, dr.GetDecimal("Diskon"))
                drow("Bayar") = IIf(IsDBNull(dr.GetDecimal("Bayar")) = True, 0, dr.GetDecimal("Bayar"))
                drow("TRX_NO_BL") = IIf(IsDBNull(dr("TRX_NO_BL")) = True, "", dr("TRX_NO_BL"))
                drow("TRX_BAYAR") = drow("TRX_NO_BL")
                drow("SISA") = IIf(IsDBNull(dr("SISA")) = True, 0, dr("SISA"))
                drow("SisaBayar") = drow("SISA")
                drow("PPN_Pajak_Max") = IIf(IsDBNull(dr.GetDecimal("PPN_Pajak_Max")) = True, 0, dr.GetDecimal("PPN_Pajak_Max"))
                drow("JATUH_TEMPO") = IIf(IsDBNull(dr("JATUH_TEMPO")) = True, "", dr("JATUH_TEMPO"))
                DTSJ.Rows.Add(drow)
            End While
            dr.Close()

            ''''''''''''''''''''''''''''''''''''''''''Retur''''''''''''''''''''''''''''''''''''''''''''''

            strsql = "SELECT pph.*, pht.BRG_Kode, pht.BRG_Nama, pht.Jumlah_Hrg, pht.Diskon as DiskonJual " & _
                     "from pelunasan_pbl_header pph" & _
                     " inner join pelunasan_pbl_detail pd on pph.TRX_NO=pd.TRX_NO and pph.KASBANK_NO=pd.KASBANK_NO" & _
                     " left join retur_pembelian_h r on pd.TRX_NO_BL = r.RPB_No" & _
                     " left join retur_pembelian_d pht on pd.TRX_NO_BL = pht.RPB_No and pd.BRG_Kode = pht.BRG_Kode" & _
                     " where pph.KODE_CABANG=@kodecabang and pd.BRG_Kode=@brgkode;"
            cmd = New MySqlCommand(strsql, Koneksi)
            cmd.Parameters.AddWithValue("@kodecabang", KodeCabang)
            cmd.Parameters.AddWithValue("@brgkode", TBoxProduk.Text)
            dr = cmd.ExecuteReader
            While dr.Read
                Dim stbrg_Kode As String = IIf(IsDBNull(dr("BRG_Kode")) = True, "", dr("BRG_Kode"))
                Dim dcJumlahHarga As Decimal = IIf(IsDBNull(dr("Jumlah_Hrg")) = True, 0, dr("Jumlah_Hrg"))
                ' Matches are sorted by TRX_NO, and the Exit For below means only the line with
                ' the lowest TRX_NO is updated.
                Dim drows() As DataRow = DTSJ.Select("BRG_Kode='" & stbrg_Kode & "'", "TRX_NO ASC")

                ' ini untuk perhitungan
                For Each dr1 As DataRow In drows
                    dr1("RetTotalBayar") = dcJumlahHarga
                    If TBoxStdQSJ.Value > 0 Then
                        ' With JumlahAwal at 4 and TBoxStdQSJ at 3, JUMLAH becomes 12. A value of
                        ' 0 or less leaves JUMLAH as loaded.
                        dr1("JUMLAH") = dr1("JumlahAwal") * TBoxStdQSJ.Value
                        dr1("BKL_SISA") = dr1("BKL_SISA")
                    End If
                    Exit For
                Next

                'ini untuk mendapatkan retur
                If boobaru = True Then
                    Dim dr2 As DataRow = DTSJ.NewRow
                    ' Reuses the last number from the first loop instead of taking a new one.
                    ' TRX_NO and TRX_NO_BL are 0, and the payment number comes from FNoUrut.
                    dr2("No") = intno
                    dr2("BRG_KODE") = stbrg_Kode
                    dr2("BRG_NAMA") = IIf(IsDBNull(dr("BRG_NAMA")) = True, "", dr("BRG_NAMA"))
                    dr2("TRX_NO") = 0
                    dr2("TRX_NO_BL") = 0
                    dr2("KET") = IIf(IsDBNull(dr("KET")) = True, "", dr("KET"))
                    dr2("SisaBayar") = dr2("SISA")
                    dr2("TRX_BAYAR") = FNoUrut()
                    dr2("Diskon") = 0
                    dr2("Bayar") = 0
                    ' The transfer amount comes from intlnsj, and the paid amount comes from the
                    ' return row's Jumlah_Hrg rather than the purchase price.
                    dr2("BKL_JumlahTransfer") = intlnsj
                    dr2("JumlahBayar") = dcJumlahHarga
                    If TBoxStdQSJ.Value > 0 Then
                        dr2("JUMLAH") = dr2("JUMLAH") * TBoxStdQSJ.Value
                        dr2("BKL_SISA") = dr2("BKL_SISA")
                    End If
                    DTSJ.Rows.Add(dr2)
                End If
            End While
            dr.Close()
        Catch ex As Exception
            Dim MsgResult As DialogResult
            ' The error is only shown; execution continues, so the connection is still closed and
            ' the toolbar and grid settings are still applied to whatever rows DTSJ holds.
            MsgResult = MessageBox.Show("Terjadi kesalahan pada saat pengambilan Data Penjualan : " & ex.Message.ToString)
        End Try
        ' Runs after both normal completion and a caught error.
        Koneksi.Close()

        If ada = True Then
            ' OldStrdst was reset at the top and is not touched in between, so it differs from
            ' "SELESAI" and the branch depends on RightsVar.Kadd. Without the add right, the add
            ' tool is disabled and the row selectors are hidden.
            If OldStrdst <> "SELESAI" And RightsVar.Kadd = False Then
                TBarMgr.Tools("CmTambah").SharedProps.Enabled = False
                GridSJ.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.False
            Else
                GridSJ.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.True
            End If
        End If

        ' The wait cursor set at the start is restored only here, after the data and UI updates.
        Me.Cursor = Cursors.Default
        Return ada
    End Function

End Class
