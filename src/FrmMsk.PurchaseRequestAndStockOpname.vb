' Loads the open, approved lines of one purchase request into DTMasuk for GridMasuk, and runs
' stock opname for the current open period. Each line is priced after two compounding percentage
' discounts and, for foreign currency, a rupiah rate. FTampilPO reads the request twice on the
' shared CNN: the first pass builds the rows, and the second writes quantity and totals into rows
' it selects by filter. It then names the requesting department from DS and, when service AR is
' chosen, unlocks quantity editing. Btnstok_Click uses its own connection to find an open period,
' then calls Chk_Saldo_Awal until it reports success.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    Dim FUNC As New WELTEVIK
    ' The user's type (3 may save loaded requests), whether service AR is chosen, and the fixed
    ' exchange rate with the date it starts (none: the rate of tm_kurs is used).
    Private Class Var
        Friend Shared N_tipe As Integer = 0
    End Class
    Private Class CS
        Friend Class CFG
            Friend Shared PilihARSasServis As Boolean = False
        End Class
    End Class
    Dim gs_tglkurs As String = "9999-12-31", gs_kurs As Decimal = 1
    Dim CNN As MySqlConnection
    Dim SQLT As String
    ''' <summary>
    ''' Code-to-name list that FTampilPO scans: the row whose KODE equals the first department code
    ''' read supplies the text shown in CBoDari.
    ''' </summary>
    Dim DS As New DataTable
    Dim STR As String

    ''' <summary>
    ''' Returns the service-AR setting as last read, and no type is declared, so the Boolean comes
    ''' back as Object. Errors are shown in a message box, not thrown, and the connection is closed
    ''' and the grid set up either way.
    ''' </summary>
    Public Function FTampilPO(ByVal strtrno As String)
        Me.Cursor = Cursors.WaitCursor
        CNN = FUNC.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' Set before the query so an empty or failing read still returns the current setting.
        Dim nextRow As Boolean = CS.CFG.PilihARSasServis
        STR = ""
        ' Cleared so the box ends up holding the first non-empty KodeSPK of this request.
        TBoxSPK.Text = ""
        Dim reader As MySqlDataReader
        Dim jmldat As Integer
        Try
            CNN.Open()
            ' The join to tm_kurs is an inner join, so a line whose MataUang has no tm_kurs row is
            ' not returned at all.
            SQLT = "SELECT TRNo,MohonBeliDriDept,MohonBeliDtTerima, " _
                      & " HrgDisc1,HrgDisc2,PayType,MataUang,CUR.KursIDR, " _
                      & "Harga,Discount1,Discount2,KodeSPK,QtySisa FROM " & SvrDB_ & ".TS_MohonBeli_Detail MohonBeli_Detail " _
                      & "JOIN gudangdb.tm_kurs CUR ON CUR.Kode=MohonBeli_Detail.MataUang " _
                      & "WHERE TRNo=@TRNo AND StatusOK='1' AND ApproveTolak<>'1' AND Prind<>'1'"
            CMD = New MySqlCommand(SQLT, CNN)
            CMD.Parameters.AddWithValue("@TRNo", strtrno)
            reader = CMD.ExecuteReader
            ' Rows from any previously loaded request are dropped before refilling.
            DTMasuk.Rows.Clear()
            Dim strSPK As String
            strSPK = ""
            While reader.Read

                nextRow = CS.CFG.PilihARSasServis
                Dim dttgljual As Date = reader.Item("MohonBeliDtTerima")

                jmldat += 1
                Dim Trow As DataRow = DTMasuk.NewRow
                ' KODE is a running line number starting at 1.
                Trow.Item("KODE") = jmldat
                Trow.Item("NODASAR") = IIf(IsDBNull(reader.Item("TRNo")) = True, "", reader.Item("TRNo"))
                Trow.Item("DARI") = IIf(IsDBNull(reader.Item("MohonBeliDriDept")) = True, "", reader.Item("MohonBeliDriDept"))
                Trow.Item("JUMLAH") = IIf(IsDBNull(reader.Item("Qtysisa")) = True, 0, reader.Item("Qtysisa"))
                Trow.Item("NAMA") = IIf(IsDBNull(reader.Item("KodeSPK")) = True, "", reader.Item("KodeSPK"))
                ' A missing PayType defaults to "001".
                Trow.Item("KODEBRG") = IIf(IsDBNull(reader.Item("PayType")) = True, "001", reader.Item("PayType"))
                Trow.Item("DATA") = ""

                Dim HrgSudahDiscount As Decimal = IIf(IsDBNull(reader.Item("Harga")) = True, 0, reader.Item("Harga"))
                Dim d1 As Decimal = IIf(IsDBNull(reader.Item("HrgDisc1")) = True, 0, reader.Item("HrgDisc1"))
                Dim d2 As Decimal = IIf(IsDBNull(reader.Item("HrgDisc2")) = True, 0, reader.Item("HrgDisc2"))
                Dim Matauang As String = IIf(IsDBNull(reader.Item("MataUang")) = True, "", reader.Item("MataUang"))

                ' Discounts compound: Harga 100 with HrgDisc1 10 and HrgDisc2 5 gives 100 - 10 =
                ' 90, then 90 - 4.5 = 85.5. A zero or null price skips discounts and conversion
                ' and stays 0.
                If HrgSudahDiscount > 0 Then
                    If d1 > 0 Then
                        HrgSudahDiscount = HrgSudahDiscount - (HrgSudahDiscount * (d1 / 100))
                    End If
                    If d2 > 0 Then
                        HrgSudahDiscount = HrgSudahDiscount - (HrgSudahDiscount * (d2 / 100))
                    End If
                    ' Any currency other than RP is multiplied by a rate, e.g. 85.5 at 15000 gives
                    ' 1,282,500.
                    If Matauang <> "RP" Then
                        ' Both sides are yyyy-MM-dd strings, so string order matches calendar
                        ' order: a receive date on or after gs_tglkurs uses gs_kurs, an earlier
                        ' one uses KursIDR.
                        If dttgljual.ToString("yyyy-MM-dd") >= gs_tglkurs Then
                            HrgSudahDiscount = HrgSudahDiscount * gs_kurs
                        Else
                            HrgSudahDiscount = HrgSudahDiscount * reader.GetDecimal("KursIDR")
                        End If
                    End If
                End If

                Trow.Item("HARGA") = HrgSudahDiscount

                ' Only the first non-empty department code is kept, and it is matched against DS
                ' after both passes.
                If strSPK.Trim = "" Then
                    strSPK = IIf(IsDBNull(reader.Item("MohonBeliDriDept")) = True, "", reader.Item("MohonBeliDriDept"))
                End If
                If TBoxSPK.Text = "" Then
                    TBoxSPK.Text = IIf(IsDBNull(reader.Item("KodeSPK")) = True, "", reader.Item("KodeSPK"))
                End If

                DTMasuk.Rows.Add(Trow)
            End While
            reader.Close()

            Dim strNamaCus As String
            Dim Harga As String
            ' The same query runs again only after the first reader is closed, because a MySQL
            ' connection allows one open reader at a time.
            SQLT = "SELECT TRNo,MohonBeliDriDept,MohonBeliDtTerima, " _
                      & " HrgDisc1,HrgDisc2,PayType,MataUang,CUR.KursIDR, " _
                      & "Harga,Discount1,Discount2,KodeSPK,QtySisa FROM " & SvrDB_ & ".TS_MohonBeli_Detail MohonBeli_Detail " _
                      & "JOIN gudangdb.tm_kurs CUR ON CUR.Kode=MohonBeli_Detail.MataUang " _
                      & "WHERE TRNo=@TRNo AND StatusOK='1' AND ApproveTolak<>'1' AND Prind<>'1'"
            CMD = New MySqlCommand(SQLT, CNN)
            CMD.Parameters.AddWithValue("@TRNo", strtrno)
            reader = CMD.ExecuteReader
            While reader.Read
                strNamaCus = IIf(IsDBNull(reader.Item("TRNo")) = True, "", reader.Item("TRNo"))
                Harga = IIf(IsDBNull(reader.Item("KodeSPK")) = True, "", reader.Item("KodeSPK"))
                Dim Qty As Decimal = IIf(IsDBNull(reader.Item("Qtysisa")) = True, 0, reader.Item("Qtysisa"))

                ' Rows are chosen by their ddd and data columns matching the trimmed request
                ' number and KodeSPK, which are placed in quotes inside the filter text.
                For Each row As DataRow In DTMasuk.Select("ddd='" & strNamaCus.Trim & "' and data='" & Harga.Trim & "'", "")
                    row.Item("JUMLA") = Qty
                    ' TOTAL is quantity times JUMLAH and JUMLAA divides it back per unit: JUMLAH 3
                    ' with Qty 4 gives TOTAL 12 and JUMLAA 3.
                    row.Item("TOTAL") = Qty * row.Item("JUMLAH")
                    row.Item("JUMLAA") = row.Item("TOTAL") / Qty
                    Dim HargaSatuan As Decimal = row.Item("JUMLAA")
                    ' Formatting and parsing back rounds to at most two decimals, e.g. 3.14159
                    ' becomes "3.14", then 3.14.
                    Dim t As String = HargaSatuan.ToString("#,##0.##")
                    row.Item("JUMLAA") = Decimal.Parse(t)
                Next
            End While
            reader.Close()

            If strSPK.Trim <> "" Then
                For Each dtRow As DataRow In DS.Rows
                    If dtRow("KODE").ToString.Trim = strSPK.Trim Then
                        CBoDari.Text = dtRow("NAMA")
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Dim Bln As DialogResult = MessageBox.Show("Error saat mengambil data dari TRANSAKSI !!! " & ex.Message)
        End Try

        CNN.Close()
        ' Only with service AR chosen does JUMLAH become editable; type 3 users also get Save and
        ' row selectors, and other users have row selectors hidden.
        If nextRow = True Then
            With GridMasuk
                .DisplayLayout.Bands(0).Columns("JUMLAH").CellActivation = Activation.AllowEdit
                If Var.N_tipe = 3 Then
                    TBarMgr.Tools("Save").SharedProps.Enabled = True
                    .DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
                Else
                    .DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
                End If
            End With
        End If

        Me.Cursor = Cursors.Default
        Return nextRow
    End Function

    ''' <summary>
    ''' Asks for confirmation, finds the first open transaction period on its own connection, then
    ''' runs the opening-balance check for that period until it succeeds.
    ''' </summary>
    Private Sub Btnstok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnstok.Click

        ' Any answer other than No continues.
        If MessageBox.Show(bln_StokOpname, judul, MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then

            Dim ff2 As New WELTEVIK
            Dim cnn2 As New MySqlConnection
            cnn2 = ff2.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim PeriodeAwal As Date
            Dim PeriodeAkhir As Date
            Dim reader As MySqlDataReader
            Dim SQLT As String
            Dim siapStokOP As Boolean = False
            Try
                cnn2.Open()
                SQLT = "SELECT FgClosing,fgudang,FgStokOpname,PeriodeAwal,PeriodeAkhir "
                ' Only a period that is not closed and has both the warehouse and stock-opname
                ' flags at '0' qualifies; the first such row is used.
                SQLT = SQLT & "from " & SvrDB_ & ".PERIODE_TRANSAKSI where Fgclosing='0' and fgudang='0' AND FgStokOpname='0' "
                reader = New MySqlCommand(SQLT, cnn2).ExecuteReader
                While reader.Read
                    PeriodeAwal = CDate(reader("PeriodeAwal"))
                    PeriodeAkhir = CDate(reader("PeriodeAkhir"))
                    siapStokOP = True
                    Exit While
                End While
                reader.Close()
            Catch ex As Exception
                MessageBox.Show("Error saat mengambil data PERIODE_TRANSAKSI !!! " & ex.Message)
                cnn2.Close()
                Exit Sub
            End Try
            cnn2.Close()
            ' With no qualifying period nothing is run.
            If siapStokOP = False Then
                Dim Bln As DialogResult = MessageBox.Show("belum siap untuk STOP OPNAME !!" + vbCrLf + "Cek Data di Tabel Periode Transaksi,fgudang,FgStokOpname,FgClosing")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim sukses As Boolean
            ' Period bounds are passed as yyyy-MM-dd strings, and the call repeats until it
            ' returns True, so the completion message only follows success.
            Do
                sukses = Chk_Saldo_Awal(PeriodeAwal.ToString("yyyy-MM-dd"), PeriodeAkhir.ToString("yyyy-MM-dd"))
            Loop Until sukses
            Dim Btn As DialogResult = MessageBox.Show("Proses PELAKSANAAN STOK OPINAME selesai !!")
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
