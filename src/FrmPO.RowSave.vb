' Saves one grid row of a document to MySQL after checking the document's period, its header
' fields and the row's product code. PSavedBaris reads the header controls and two lookup tables
' into strings. On the first save (fLoad True) it builds header insert text with a number from
' F_Generate; on later saves it builds a change description by comparing the controls with the F_
' fields kept from the previous save. The header and line texts then run as one command on a fresh
' connection. A successful save clears fLoad, keeps the number in TBoxNo and NoT4 and refreshes
' the F_ fields, so each call depends on the state the previous one left.
Imports MySql.Data.MySqlClient

Partial Public Class FrmPO
    Inherits Form

    ''' <summary>
    ''' Saves grid row intbaris. It stops without writing if the period is closed, a required
    ''' header field is blank, or the product code is unknown. A new document's header insert and
    ''' the line text are joined and run as one command; an existing document's change description
    ''' is text, not a statement, and is not run.
    ''' </summary>
    ' The row save's log text, its connection, the new-document flag with the number kept, the
    ' F_Generate arguments, and the header values as last saved.
    Dim KetCetak As String
    ''' <summary>
    ''' ObjKon supplies each save's connection through F_con; MyConnection and MyCommand are
    ''' reassigned on every save that has text to run.
    ''' </summary>
    Dim ObjKon As New WELTEVIK
    Dim MyConnection As MySqlConnection
    Dim MyCommand As MySqlCommand
    ''' <summary>
    ''' True while the document has no number. The first successful save sets it False, which
    ''' switches later calls from header insert text to a change description and from F_Generate to
    ''' parsing TBoxNo.
    ''' </summary>
    Dim fLoad As Boolean = True
    ''' <summary>
    ''' NoT4 holds the number as last saved. DocTable and str2 are the F_Generate arguments, and
    ''' DocTable is also written into every text built here.
    ''' </summary>
    Dim NoT4 As String = "", DocTable As String = "", str2 As String = ""
    Dim NamaKomputer As String = Environment.MachineName
    ''' <summary>
    ''' Key looked up in TBarMgr.Tools at the end of a save.
    ''' </summary>
    Dim SaveToolKey As String = "BtAktif"
    ''' <summary>
    ''' The F_ fields are only read while fLoad is False, and by then a successful save has filled
    ''' them. Before that they keep their defaults (Date.MinValue, Nothing, zero).
    ''' </summary>
    Dim F_Tgl, F_TglDel As Date
    Dim F_Supp, F_SPK, F_Addr, F_Ket, F_KetC, F_Jenis As String
    Dim F_NoUrut As Integer
    Dim F_Disc, F_DiscA, F_Bayar As Decimal

    ''' <summary>
    ''' intbaris must be a row index of GrdPO. Cells 0, 3, 4, 5, 6, 9, 13, 14 and 16 are read from
    ''' that row.
    ''' </summary>
    Public Sub PSavedBaris(ByVal intbaris As Integer)
        ' Pending grid edits are pushed before any cell value is read.
        GrdPO.UpdateData()
        Cursor = Cursors.WaitCursor
        Dim strSQL, tANGGAL, PD, rcv, nosupp, suppname, keteranganC As String
        Dim fsukses As Boolean = True
        Dim ObjTr As New WELTEVIKTra

        'Validasi Tanggal
        If ObjTr.F_Period(DtpTgl.Value) <> Periode_ Then
            ' Nothing is written when F_Period of the document date differs from Periode_.
            Dim A = MessageBox.Show("Forbidden!" + vbNewLine + "Document Period : " + DtpTgl.Value.ToString("dd MMMM yyyy") + vbNewLine + "Has Been Closed.")
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' "Not x <> """ means the trimmed text is empty. All four checks run before leaving, so
        ' every failing control is marked by ErrProv at once.
        If Not CBoAddr.Text.Trim <> "" Then
            ErrProv.SetError(CBoAddr, My.Resources.P1M2)
            fsukses = False
        End If
        If Not CBoSup.Text.Trim <> "" Then
            ErrProv.SetError(CBoSup, My.Resources.P1M1)
            fsukses = False
        End If
        ' Only an exact zero blocks the save.
        If CEdtBayar.Value = 0 Then
            ErrProv.SetError(CEdtBayar, My.Resources.P1M6)
            fsukses = False
        End If
        ' Once a number exists, TBoxNo must still equal the saved number; the error is shown on
        ' DtpTgl.
        If Not fLoad And TBoxNo.Text.Trim <> NoT4.Trim Then
            ErrProv.SetError(DtpTgl, My.Resources.P1M8)
            fsukses = False
        End If
        If Not fsukses Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        'Insert or Update or Delete Here...
        KetCetak = ""
        ' Dates go into the texts as yyyy-MM-dd.
        tANGGAL = DtpTgl.Value.ToString("yyyy-MM-dd")
        nosupp = ""
        PD = DtpDel.Value.ToString("yyyy-MM-dd")
        rcv = DtpTgl.Value.ToString("yyyy-MM-dd")
        suppname = ""
        keteranganC = ""
        Dim dis1, DiscA, Bayar As Decimal
        dis1 = CEdtDisc.Value
        DiscA = CEdtDiscA.Value
        Bayar = CEdtBayar.Value
        Dim nourut As Integer = 0
        ' A positive nourut moves rcv that many days past the document date. For example, nourut
        ' 14 sets rcv 14 days after DtpTgl; zero keeps rcv equal to the document date.
        nourut = CInt(NUDLama.Value)
        If nourut > 0 Then
            'Jika nourut ada generate tgl ...
            rcv = DtpTgl.Value.AddDays(nourut).ToString("yyyy-MM-dd")
        End If
        ' If no option is checked, keteranganC stays empty and is saved that way.
        If RBtn1.Checked = True Then
            keteranganC = "PD"
        End If
        If RBtn2.Checked = True Then
            keteranganC = "Actual"
        End If
        If RBtn3.Checked = True Then
            keteranganC = "PO"
        End If
        ' Takes ssprincipal from the first fTable row whose SSSUP matches the typed text. With no
        ' match, nosupp stays empty and the save still goes ahead.
        For Each r As DataRow In fTable.Rows
            If r("SSSUP").ToString.Trim = CBoSup.Text.Trim Then
                nosupp = CStr(r("ssprincipal"))
                Exit For
            End If
        Next
        ' Apostrophes are doubled for the DataTable.Select filter. The matches are sorted by
        ' PcpCode and the first one's Bdng is used; with no match, suppname stays empty.
        Dim rSUP() As DataRow = fTableAddr.Select("Namaprinc='" + CBoAddr.Text.Trim.Replace("'", "''") + "'", "PcpCode")
        For Each r As DataRow In rSUP
            suppname = CStr(r("Bdng"))
            Exit For
        Next
        'begin Kontrol
        If GrdPO.Rows(intbaris).Cells(0).Text <> "" Then
            ' This whole block runs only when cell 0 holds a code; an empty code skips straight to
            ' the final cursor reset. A code that FTampilProduk turns into blank text stops the
            ' save.
            If FTampilProduk(GrdPO.Rows(intbaris).Cells(0).Text, "").Trim = "" Then
                Dim A = MessageBox.Show("Produk " + GrdPO.Rows(intbaris).Cells(0).Text + " Tidak Valid...!!!")
                Cursor = Cursors.Default
                Exit Sub
            End If
            Dim no As Integer
            If fLoad Then
                ' A result of 0 counts as failure, and the form keeps no number.
                no = ObjTr.F_Generate(DocTable, str2)
                If no = 0 Then
                    MessageBox.Show(My.Resources.X1)
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                ' TBoxNo parses because the check above keeps it equal to NoT4, which was set from
                ' CStr(no).
                no = Integer.Parse(TBoxNo.Text)
            End If
            KetCetak = ""
            If fLoad Then
                KetCetak = My.Resources.Msg_94
                ' Seventeen values are appended in a fixed order to the Msg_94 text. The text
                ' fields pass through EscapeString.
                KetCetak = KetCetak + " Values('" + Ps_User + "','" + NamaKomputer + "','" + DocTable + "','" + CStr(no) + "','" + tANGGAL + "','" + MySqlHelper.EscapeString(TBoxSPK.Text) + "','" + MySqlHelper.EscapeString(nosupp) + "','" + MySqlHelper.EscapeString(suppname) + "','" + MySqlHelper.EscapeString(TBoxKet.Text) + "','" + PD + "','" + rcv + "','" + keteranganC + "','" + MySqlHelper.EscapeString(CBoJenis.Text) + "','" + CStr(nourut) + "','" + CStr(dis1) + "','" + CStr(DiscA) + "','" + CStr(Bayar) + "')"
            Else
                ' Each changed field adds a tab-indented entry, and every entry after the first is
                ' preceded by a comma and a newline. For example, if only the date and Bayar
                ' changed, the text reads "\tTgl. Invoice…',\n\tTotal Bayar…'".
                If DtpTgl.Value.ToString("yyyy-MM-dd") <> F_Tgl.ToString("yyyy-MM-dd") Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Tgl. Invoice : Ubah Ke - " + tANGGAL + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Tgl. Invoice : Ubah Ke - " + tANGGAL + "'"
                    End If
                End If
                If nosupp <> F_Supp Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Kode Supp. : Ubah Ke - " + MySqlHelper.EscapeString(nosupp) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Kode Supp. : Ubah Ke - " + MySqlHelper.EscapeString(nosupp) + "'"
                    End If
                End If
                If TBoxSPK.Text <> F_SPK Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "No. PO/SPK : Ubah Ke - " + MySqlHelper.EscapeString(TBoxSPK.Text) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "No. PO/SPK : Ubah Ke - " + MySqlHelper.EscapeString(TBoxSPK.Text) + "'"
                    End If
                End If
                If CBoAddr.Text <> F_Addr Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Alamat : Ubah Ke - " + MySqlHelper.EscapeString(suppname) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Alamat : Ubah Ke - " + MySqlHelper.EscapeString(suppname) + "'"
                    End If
                End If
                If TBoxKet.Text <> F_Ket Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Keterangan Doc : Ubah Ke - " + MySqlHelper.EscapeString(TBoxKet.Text) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Keterangan Doc : Ubah Ke - " + MySqlHelper.EscapeString(TBoxKet.Text) + "'"
                    End If
                End If
                If keteranganC <> F_KetC Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Keteragan Perubahan : Ubah Ke - " + keteranganC + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Keteragan Perubahan : Ubah Ke - " + keteranganC + "'"
                    End If
                End If
                ' A changed delivery date also adds an entry for the recomputed receive date.
                If DtpDel.Value.ToString("yyyy-MM-dd") <> F_TglDel.ToString("yyyy-MM-dd") Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Tgl. Pengiriman Saran : Ubah Ke - " + PD + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Tgl. Pengiriman Saran / Delay : Ubah Ke - " + PD + "'"
                    End If
                    KetCetak = KetCetak + "," + vbNewLine + vbTab + "Tgl. Receive : Ubah Ke - " + rcv + "'"
                End If
                If nourut <> F_NoUrut Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "No. Urut : Ubah Ke - " + CStr(nourut) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "No. Urut : Ubah Ke - " + CStr(nourut) + "'"
                    End If
                End If
                If CBoJenis.Text <> F_Jenis Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Jenis : Ubah Ke - " + MySqlHelper.EscapeString(CBoJenis.Text) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Jenis : Ubah Ke - " + MySqlHelper.EscapeString(CBoJenis.Text) + "'"
                    End If
                End If
                If CEdtDisc.Value <> F_Disc Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Disc 1 : Ubah Ke - " + CStr(CEdtDisc.Value) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Disc 1 : Ubah Ke - " + CStr(CEdtDisc.Value) + "'"
                    End If
                End If
                If CEdtDiscA.Value <> F_DiscA Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Disc 2 : Ubah Ke - " + CStr(CEdtDiscA.Value) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Disc 2 : Ubah Ke - " + CStr(CEdtDiscA.Value) + "'"
                    End If
                End If
                If Bayar <> F_Bayar Then
                    If KetCetak.Trim = "" Then
                        KetCetak = vbTab + "Total Bayar : Ubah Ke - " + CStr(Bayar) + "'"
                    Else
                        KetCetak = KetCetak + "," + vbNewLine + vbTab + "Total Bayar : Ubah Ke - " + CStr(Bayar) + "'"
                    End If
                End If
                ' A non-empty list gets a user and computer prefix and a table and document-number
                ' suffix.
                If KetCetak.Trim <> "" Then
                    KetCetak = "User : " + Ps_User + ", Komputer : " + NamaKomputer + "," + vbNewLine + KetCetak
                    KetCetak = vbTab + "Dengan Perubahan : " + KetCetak + ", Tabel : " + DocTable + ", Document No. " + CStr(no) + "."
                End If
            End If
            'End(Generate KetCetak)

            If fLoad Then strSQL = KetCetak Else strSQL = ""

            ' Cells are read by fixed index: 3 is the line text, 0 the product code, 4 and 5 the
            ' quantities, 6 the price, 9 the cash discount, 14 and 13 the unit flags and 16 the
            ' expiry.
            Dim BRPesan As String = CStr(GrdPO.Rows(intbaris).Cells(3).Value)
            Dim KodeProduk As String = GrdPO.Rows(intbaris).Cells(0).Text
            Dim JmlPesan As Decimal = CDec(GrdPO.Rows(intbaris).Cells(4).Value)
            Dim JmlTerima As Decimal = CDec(GrdPO.Rows(intbaris).Cells(5).Value)
            Dim Harga As Decimal = CDec(GrdPO.Rows(intbaris).Cells(6).Value)
            Dim CashDiskon As Decimal = CDec(GrdPO.Rows(intbaris).Cells(9).Value)
            Dim SatBsar As Short = CShort(GrdPO.Rows(intbaris).Cells(14).Value)
            Dim Satkcil As Short = CShort(GrdPO.Rows(intbaris).Cells(13).Value)
            Dim ExpDate As Short = CShort(GrdPO.Rows(intbaris).Cells(16).Value)
            ' The line adds text only when cell 3 has text and both quantities are above zero.
            ' Otherwise only the header text, if any, is run.
            If BRPesan.Trim <> "" And JmlPesan > 0 And JmlTerima > 0 Then
                KetCetak = ""
                ' When cell 14 is 1, Msg_96 insert text is built with numbers in InvariantCulture,
                ' so decimals always use "." whatever the local culture. When only cell 13 is 1,
                ' the line yields descriptive text alone. If neither is 1, KetCetak stays empty.
                If SatBsar = 1 Then
                    KetCetak = My.Resources.Msg_96
                    KetCetak = KetCetak + " Values('" + Ps_User + "','" + NamaKomputer + "','" + DocTable + "','" + CStr(no) + "','" + MySqlHelper.EscapeString(BRPesan) + "'," + JmlPesan.ToString(System.Globalization.CultureInfo.InvariantCulture) + ",'" + MySqlHelper.EscapeString(KodeProduk) + "'," + JmlTerima.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + Harga.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + CashDiskon.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + CStr(ExpDate) + ")"
                ElseIf Satkcil = 1 Then
                    KetCetak = "User : " + Ps_User + ", Komputer : " + NamaKomputer + ", PD Baru : " + MySqlHelper.EscapeString(BRPesan) + ", Qty : " + CStr(JmlPesan) + ", Kode : " + MySqlHelper.EscapeString(KodeProduk) + ", Qty OP : " + CStr(JmlTerima) + ", Nilai : " + CStr(Harga) + ", DiskA : " + CStr(CashDiskon)
                    KetCetak = My.Resources.Msg_99 + KetCetak + ", Tabel : " + DocTable + ", Document No. " + CStr(no) + ", Exp : " + CStr(ExpDate) + "."
                End If
                ' The header and line parts are joined with "; ". With no header part the line
                ' part stands alone.
                If strSQL.Trim = "" Then strSQL = KetCetak Else strSQL = strSQL + "; " + KetCetak
            End If

            ' When there is nothing to run, no connection is opened, but the number and stored
            ' values below are still updated.
            If strSQL.Trim <> "" Then
                ' The connection is built from the Ps_ globals and SvrDB_ on every save.
                MyConnection = ObjKon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    MyConnection.Open()
                    MyCommand = New MySqlCommand(strSQL, MyConnection)
                    MyCommand.ExecuteNonQuery()
                Catch myerror As Exception
                    ' The error is shown, and the number and stored values below stay as they
                    ' were, so the line can be saved again.
                    Dim A = MessageBox.Show(My.Resources.X2 + myerror.Message)
                    fsukses = False
                End Try
                ' The connection is closed after a failed command as well as a successful one.
                MyConnection.Close()
            End If

            Me.Cursor = Cursors.Default
            If Not fsukses Then Exit Sub
            ' From here on, later calls treat the document as existing.
            fLoad = False
            TBoxNo.Text = CStr(no)
            NoT4 = CStr(no)

            ' These values become the baseline that the next call's change comparisons use.
            F_Supp = nosupp
            F_Addr = suppname
            F_Jenis = CBoJenis.Text
            F_Tgl = DtpTgl.Value
            F_TglDel = DtpDel.Value
            F_SPK = TBoxSPK.Text
            F_Ket = TBoxKet.Text
            F_TglDel = DtpDel.Value
            F_NoUrut = nourut
            F_Disc = CEdtDisc.Value
            F_DiscA = CEdtDiscA.Value
            F_Bayar = CEdtBayar.Value
            'SET PEMBATAS
            GrdPO.Rows(intbaris).Cells(7).Value = 0
            GrdPO.Rows(intbaris).Cells(8).Value = 0
            '==============================
            GrdPO.UpdateData()
            Dim ksukses As Boolean = True
            ' Any DTPO row with Total 0 disables the Save tool (SaveToolKey). This method never
            ' re-enables it.
            Dim gfx As DataRow() = DTPO.Select("Total=0", "Total,Bon0")
            ' Only whether such a row exists matters, so the loop stops at the first match.
            For Each r As DataRow In gfx
                ksukses = False
                Exit For
            Next
            If Not ksukses Then
                TBarMgr.Tools(SaveToolKey).SharedProps.Enabled = False
            End If
        End If
        ' Also reached when cell 0 is empty and nothing was saved.
        Cursor = Cursors.Default
    End Sub

End Class
