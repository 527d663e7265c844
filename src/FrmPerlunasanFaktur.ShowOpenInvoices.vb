' Loads the open, unreconciled invoices of one salesman's customers into DtAr and sums their
' outstanding values. FTampil1 opens a fresh connection and runs one grouped query over payment
' headers, their detail rows and customers. It then turns each result row into a grid row carrying
' its net value. Rows whose net value is not positive are dropped, and their running number is
' reused. Toolbar buttons are enabled before the query, and save is enabled again afterwards when
' Ps_ap11 is 1.
Imports MySql.Data.MySqlClient
Partial Public Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    Dim Cn2 As MySqlConnection
    Dim Smd As MySqlCommand
    Dim hari As String

    Public Function FTampil1(ByVal strsup As String)
        Me.TbarM.Tools("BtnBaru").SharedProps.Enabled = True
        Me.TbarM.Tools("BtnSave").SharedProps.Enabled = True

        Me.Cursor = Cursors.WaitCursor
        Cn2 = Cn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        hari = ""

        Dim drd As MySqlDataReader
        Dim Bdat As Boolean = True

        ' Clearing first makes each call replace the listed invoices instead of appending to them.
        DtAr.Rows.Clear()
        Dim total, totalitem, TotBesarDisk, bayar As Decimal

        Try
            Cn2.Open()

            ' The inner query groups by BH.no_faktur, giving one row per invoice, and joins that
            ' invoice's non-empty detail kd_pot values with spaces in sorted order. Empty codes
            ' become null, which group_concat skips. Only undeleted headers with flag_tutup 0 or 2
            ' are kept, and the outer filter then drops rows already marked sudah_rekon.
            Sqlst = "  SELECT derived.tgl, derived.faktur,derived.no_sales,derived.kd_pot,derived.dk,derived.gross,derived.disc_tot FROM (SELECT BH.no_sales,  BH.tgl, " & _
                    "left(BH.tgl_post,10) As tgl_post1, " & _
                    "BH.faktur As faktur,   " & _
                    "group_concat(case when DH.kd_pot<>'' then DH.kd_pot else null end order by DH.kd_pot separator ' ') as kd_pot, " & _
                    "BH.dk,BH.sudah_rekon,BH.jam,BH.pcs,BH.gross,BH.disc_tot,BH.disc_rp,BH.disc1,BH.disc2,BH.disc3,BH.hpp,BH.rp_promo,BH.potongan,BH.netto,BH.rp_lain,BH.tot_rp_pot FROM " & _
                    SvrDB_ & _
                    ".bayar_hutang_penjualan as BH " & _
                    "left JOIN bayar_hutang_penjualan_detail as DH on DH.deleted=0 and BH.no_faktur=DH.no_faktur " & _
                    "inner join customer as CUS on CUS.deleted=0 and BH.kd_cs=CUS.kode_cs " & _
                    "WHERE BH.deleted='0' and CUS.kd_slsman=@kd_slsman " & _
                    "and (BH.flag_tutup='0' or BH.flag_tutup='2')  " & _
                    "Group By BH.no_faktur " & _
                    "ORDER BY BH.no_sales,BH.no_faktur ) as derived " & _
                    "WHERE (derived.sudah_rekon is null or derived.sudah_rekon=0) ORDER BY derived.no_sales, derived.faktur "


            Smd = New MySqlCommand(Sqlst, Cn2)
            Smd.Parameters.AddWithValue("@kd_slsman", strsup)
            ' The timeout of 600 seconds allows for the grouped query over the whole header table.
            Smd.CommandTimeout = 600
            drd = Smd.ExecuteReader
            Dim a As Integer = 0
            total = 0
            Dim y As New WELTEVIKTra()
            Dim kdstatus As String = ""
            Dim Tanggal As Date
            Dim total1 As Decimal
            Do While drd.Read
                Dim hari As String

                Tanggal = drd.Item("tgl")
                hari = IIf(IsDBNull(drd.Item("faktur")) = True, "", drd.Item("faktur"))
                kdstatus = IIf(IsDBNull(drd.Item("dk")), 0, drd.Item("dk"))

                a = a + 1

                Dim row As System.Data.DataRow
                row = DtAr.NewRow()
                row("NO") = a

                ' An invoice with no detail codes shows 0 instead of an empty value.
                row("Kode_Pot") = IIf(IsDBNull(drd.Item("kd_pot")) = True, 0, drd.Item("kd_pot"))
                row("TGL_FAKTUR") = drd.GetDateTime("tgl")

                totalitem = IIf(IsDBNull(drd.Item("gross")) = True, 0, drd.Item("gross"))
                TotBesarDisk = IIf(IsDBNull(drd.Item("disc_tot")) = True, 0, drd.Item("disc_tot"))

                ' For dk "G" rows whose faktur is RETUR or UANG, gross is divided by 1.1 before
                ' the discount is taken off. For example, gross 110 becomes 100, and with disc_tot
                ' 10 the net is 90.
                If kdstatus = "G" And (hari = "RETUR" Or hari = "UANG") Then
                    If Tanggal.ToString("yyyy-MM-dd") >= "2012-04-01" Then
                        totalitem = totalitem / 1.1
                    Else
                        totalitem = totalitem / 1.1
                    End If
                End If

                total1 = totalitem - TotBesarDisk
                row("BAYAR") = 0
                row("NILAI") = total1
                row("LUNAS") = 0

                row("URUT") = FNoUrut()
                row("Sisa") = total1

                ' Decrementing a keeps NO consecutive. If the third row nets 0, the next kept row
                ' is numbered 3.
                If total1 > 0 Then
                    total += total1
                    DtAr.Rows.Add(row)
                Else
                    a = a - 1
                End If

                Bdat = True
            Loop
            drd.Close()
            CEdtTotal.Value = total
            CEdtBayar.Value = bayar

        Catch ex As Exception
            Dim dR As DialogResult = _
            MessageBox.Show("Query Gagal :" + ex.Message.ToString)

        End Try
        Cn2.Close()
        Me.Cursor = Cursors.Default
        If Bdat = True And Ps_ap11 = 1 Then
            Me.TbarM.Tools("BtnSave").SharedProps.Enabled = True
        End If

        Return (Bdat)

    End Function

End Class
