Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmPOR
    Inherits Form

    ' The active period (this month), the new-receipt flag with the number kept, the statement text,
    ' connection and command, the number's prefix and period, the computer, and the values of the
    ' receipt as loaded.
    Dim sPeriod As Date = Today
    ''' <summary>
    ''' cek_baru selects between inserting a new receipt and updating an existing one, and noi is
    ''' the number that TBoxNo is compared against in new mode.
    ''' </summary>
    Dim cek_baru As Boolean = True, noi As String = ""
    Dim nQ As String
    ''' <summary>
    ''' A single connection is created with the form. SaveData opens it once per save, reuses it for
    ''' every command and closes it afterwards.
    ''' </summary>
    Dim CKon As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    Dim CCmd As MySqlCommand
    Dim sPrefix As String = "", cPeriod As String = ""
    ''' <summary>
    ''' The machine name is written to the komputer column of every header, line and order row that
    ''' a save touches.
    ''' </summary>
    Dim sKomputer As String = Environment.MachineName
    Dim cTgl As Date
    Dim cSup, cAlamat, cLoc As String
    ''' <summary>
    ''' These are the baseline values for an edited receipt. In edit mode only fields that differ
    ''' from them go into the UPDATE, and cBayar is the base for the amount added to po.terima.
    ''' </summary>
    Dim cDisc, cDiscA, cBayar As Decimal

    Private Sub SaveData(ByVal status As String)
        Me.Cursor = Cursors.WaitCursor
        ' cancel is a Boolean. The 0 and 1 assigned to it become False and True.
        Dim cancel As Boolean = 0
        GrdPO.UpdateData()
        Dim objtra As New WELTEVIKTra

        'cek periode
        If objtra.F_Period(DtpTgl.Value) <> sPeriod.ToString("yyyy-MM") Then
            ' This is reached when F_Period of the picked date differs from sPeriod as yyyy-MM,
            ' which is the month the form was created in. Nothing is validated or written.
            MessageBox.Show("Tanggal tidak dalam periode aktif ! [" & DtpTgl.Value.ToString("dd MMM yyyy") & "]")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim nopo As Integer = 0
        'cek pemilihan PO
        'cek no pembelian/bukti kosong atau tidak
        Dim txtket As String = ""
        If TBoxNopo.Text.Trim = "" Then
            ErrProv.SetError(TBoxNopo, "No. Pembelian kosong!")
            cancel = 1
        End If
        If CEdtBayar.Value = 0 Then
            ErrProv.SetError(CEdtBayar, "Nilai pembelian kosong!")
            cancel = 1
        End If

        ' In new mode the number in the box must still equal the number kept in noi, otherwise the
        ' save is flagged.
        If (cek_baru = True) And (TBoxNo.Text.Trim <> noi.Trim) Then
            ErrProv.SetError(DtpTgl, "Tanggal pembelian < tanggal PO!")
            cancel = 1
        End If

        ' A cancellation skips the grid checks. At least one grid row with a non-empty Satuan is
        ' needed for any other status.
        If status <> "Batal" Then
            If DTPO.Rows.Count <= 0 Then
                Dim siks As DialogResult = MessageBox.Show("No. PO masih kosong!")
                cancel = 1
            Else
                Dim datacek As Boolean = 0
                For i As Integer = 0 To GrdPO.Rows.Count - 1
                    If GrdPO.Rows(i).Cells("Satuan").Value <> "" Then
                        datacek = 1
                        Exit For
                    End If
                Next
                If Not datacek Then
                    Dim siks As DialogResult = MessageBox.Show("No. PO masih kosong!")
                    cancel = 1
                End If
            End If
        End If

        ' With Boolean operands And is logical. The body runs when no check failed, or when status
        ' is "Batal", so a cancellation goes ahead even if checks flagged errors.
        If Not (cancel And (status <> "Batal")) Then
            nQ = ""
            Dim tgl As String = DtpTgl.Value.ToString("yyyy-MM-dd")
            Dim supid As String = ""
            Dim Pdisc, Pdisc_a, Bayar As Decimal
            Pdisc = CEdtDisc.Value
            Pdisc_a = CEdtDiscA.Value
            Bayar = CEdtBayar.Value
            ' loc starts at Gudang 1. If several buttons are checked, a later one overrides an
            ' earlier one.
            Dim loc As String = "Gudang 1"
            If RBtn1.Checked = True Then
                loc = "Gudang 1"
            End If
            If RBtn2.Checked = True Then
                loc = "Gudang 2"
            End If
            If RBtn3.Checked = True Then
                loc = "Gudang 3"
            End If

            ' The supplier is matched by name, and its Sup_Id is stored. supid stays empty when no
            ' name matches.
            For Each drow As DataRow In DtSup.Rows
                If drow("Nama").ToString.Trim = TBoxSup.Text.Trim Then
                    supid = drow("Sup_Id")
                    Exit For
                End If
            Next
            Try
                ' Any exception from here to the end of the Try is reported at the Catch, and the
                ' connection is closed afterwards.
                CKon.Open()
                Dim nomor As Integer
                If cek_baru Then
                    ' F_Generate returns 0 when no number can be issued. The save then stops
                    ' before any SQL runs, and the form is not cleared.
                    nomor = objtra.F_Generate(sPrefix, cPeriod)
                    If nomor = 0 Then
                        MessageBox.Show("Nomor pembelian belum aktif!")
                        CKon.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    ' A non-numeric number in the box makes Parse throw, which ends up in the
                    ' Catch.
                    nomor = Integer.Parse(TBoxNo.Text)
                End If
                nopo = Integer.Parse(TBoxNopo.Text)
                nQ = ""
                ' A cancellation marks the header and its lines as Batal and subtracts the
                ' receipt's Bayar from po.terima.
                If status = "Batal" Then
                    nQ = "Update beli set status='Batal' where prefix='" & sPrefix & "' and nomor=" & nomor & ";"
                    nQ = nQ & "Update detbeli2 set status='Batal' where prefix='" & sPrefix & "' and nomor=" & nomor & ";"
                    nQ = nQ & "Update po set u_edit='" & Ps_User & "',komputer='" & sKomputer & "',terima=terima-" & Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where prefix='" & sPrefix & "' and no_po=" & nopo & ";"
                    CCmd = New MySqlCommand(nQ, CKon)
                    ' The header batch, the po2 batch and the status change each run as a separate
                    ' command. If a later one throws, the earlier ones have already been applied.
                    Dim t1 As Integer = CCmd.ExecuteNonQuery
                    For Each xRow As UltraGridRow In GrdPO.Rows
                        ' Every grid row is reversed here, whatever its Ada or Ubah value. Its Qty
                        ' is subtracted from the po2 line with the same urut.
                        txtket = txtket & "Update po2 set u_edit='" & Ps_User & "',komputer='" & sKomputer & "',qty_terima=qty_terima-" & CDec(xRow.Cells("Qty").Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where prefix='" & sPrefix & "' and no_po=" & nopo & " and urut=" & xRow.Cells("Urut").Value & ";"
                    Next
                    If txtket <> "" Then
                        CCmd = New MySqlCommand(txtket, CKon)
                        Dim t2 As Integer = CCmd.ExecuteNonQuery
                    End If
                    ' The order is reopened only when po.terima for this prefix and order number
                    ' has come back to exactly 0.
                    If objtra.FDst("Select no_po from po where prefix='" & sPrefix & "' and no_po=" & nopo & " and terima=0") Then
                        nQ = "Update po set status='Open' where prefix='" & sPrefix & "' and no_po=" & nopo & ";"
                        CCmd = New MySqlCommand(nQ, CKon)
                        Dim t3 As Integer = CCmd.ExecuteNonQuery
                    End If
                Else
                    ' nQ starts empty, so the first changed field below is written without a
                    ' leading comma.
                    nQ = ""
                    If cek_baru Then
                        ' A new receipt stores TBoxKet in alamat and the chosen warehouse in
                        ' lokasi.
                        nQ = "Insert into beli(u_entry,komputer,prefix,nomor,no_po,tanggal,sup_id,alamat,lokasi,disc,disc_p,bayar) values "
                        nQ = nQ & "('" & Ps_User & "','" & sKomputer & "','" & sPrefix & "'," & nomor & "," & nopo & ",'" & tgl & "','" & supid & "','" & MySqlHelper.EscapeString(TBoxKet.Text) & "','" & loc & "'," & Pdisc.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Pdisc_a.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & ");"
                        ' A new receipt adds its whole Bayar to the order's terima.
                        nQ = nQ & "Update po set u_edit='" & Ps_User & "',komputer='" & sKomputer & "',terima=terima+" & Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where prefix='" & sPrefix & "' and no_po=" & nopo & ";"
                    Else
                        'cek perubahan master
                        If DtpTgl.Value.ToString("yyyy-MM-dd") <> cTgl.ToString("yyyy-MM-dd") Then
                            ' This is the same pattern for each field: the first change sets nQ,
                            ' and later changes append ", field=value".
                            If nQ.Trim = "" Then
                                nQ = "tanggal='" & tgl & "'"
                            Else
                                nQ = nQ & ",tanggal='" & tgl & "'"
                            End If
                        End If
                        If supid <> cSup Then
                            If nQ.Trim = "" Then
                                nQ = "sup_id='" & supid & "'"
                            Else
                                nQ = nQ & ",sup_id='" & supid & "'"
                            End If
                        End If

                        If TBoxKet.Text <> cAlamat Then
                            If nQ.Trim = "" Then
                                nQ = "alamat='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                            Else
                                nQ = nQ & ",alamat='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                            End If
                        End If

                        If loc <> cLoc Then
                            If nQ.Trim = "" Then
                                nQ = "lokasi='" & loc & "'"
                            Else
                                nQ = nQ & ",lokasi='" & loc & "'"
                            End If
                        End If

                        ' Discounts and bayar are written as quoted invariant-culture strings,
                        ' e.g. disc='12.5'.
                        If CEdtDisc.Value <> cDisc Then
                            If nQ.Trim = "" Then
                                nQ = "disc='" & CEdtDisc.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            Else
                                nQ = nQ & ",disc='" & CEdtDisc.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            End If
                        End If

                        If CEdtDiscA.Value <> cDiscA Then
                            If nQ.Trim = "" Then
                                nQ = "disc_p='" & CEdtDiscA.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            Else
                                nQ = nQ & ",disc_p='" & CEdtDiscA.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            End If
                        End If

                        If Bayar <> cBayar Then
                            If nQ.Trim = "" Then
                                nQ = "bayar='" & Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            Else
                                nQ = nQ & ",bayar='" & Bayar.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'"
                            End If
                        End If

                        ' u_edit and komputer are prepended only when some field changed. With no
                        ' change, no header statement is sent.
                        If nQ.Trim <> "" Then
                            nQ = "u_edit='" & Ps_User & "',komputer='" & sKomputer & "'," & nQ
                            nQ = "Update beli set " & nQ & " where prefix='" & sPrefix & "' and nomor=" & nomor & ";"
                            If Bayar <> cBayar Then
                                ' Only the difference reaches terima. For example, cBayar 500 and
                                ' Bayar 700 give terima+200, so terima keeps the sum of the
                                ' receipts.
                                nQ = nQ & "Update po set u_edit='" & Ps_User & "',komputer='" & sKomputer & "',terima=terima+" & (Bayar - cBayar).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where prefix='" & sPrefix & "' and no_po=" & nopo & ";"
                            End If
                        End If
                    End If
                    ' The header command runs before any line statements.
                    If nQ <> "" Then
                        CCmd = New MySqlCommand(nQ, CKon)
                        Dim t4 As Integer = CCmd.ExecuteNonQuery
                    End If
                    Dim nom, satuan As String
                    Dim qty, hrg, subtot, disc_i As Decimal
                    Dim ubah, ada, urut As Short
                    Dim lastqty As String = ""
                    Dim updpo As String = ""
                    txtket = ""
                    For Each xRow As UltraGridRow In GrdPO.Rows
                        nom = MySqlHelper.EscapeString(xRow.Cells("Barang").Value)
                        satuan = MySqlHelper.EscapeString(xRow.Cells("Satuan").Text)
                        qty = xRow.Cells("Qty").Value
                        hrg = xRow.Cells("Harga").Value
                        subtot = xRow.Cells("Subtotal").Value
                        disc_i = xRow.Cells("Disc_i").Value
                        ada = xRow.Cells("Ada").Value
                        ubah = xRow.Cells("Ubah").Value
                        urut = xRow.Cells("Urut").Value

                        ' Rows without an item, a positive Qty and a positive Harga are skipped
                        ' entirely.
                        If (nom.Trim <> "") And (qty > 0) And (hrg > 0) Then
                            nQ = ""
                            ' Ada = 0 marks a line not yet stored. Its values join one multi-row
                            ' INSERT, and its Qty is queued as an addition to the matching po2
                            ' line.
                            If ada = 0 Then
                                If lastqty = "" Then
                                    lastqty = "('" & Ps_User & "','" & sKomputer & "','" & sPrefix & "','" & nomor & "','" & nom & "'," & qty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & satuan & "'," & hrg.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & subtot.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & disc_i.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & urut & ")"
                                    ' txtket was emptied above, so assigning it here for the first
                                    ' new row loses nothing.
                                    txtket = "Update po2 set u_edit='" & Ps_User & "',qty_terima=qty_terima+" & CDec(xRow.Cells("Qty").Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where prefix='" & sPrefix & "' and no_po=" & nopo & " and urut=" & urut & ";"
                                Else
                                    lastqty = lastqty & ",('" & Ps_User & "','" & sKomputer & "','" & sPrefix & "','" & nomor & "','" & nom & "'," & qty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & satuan & "'," & hrg.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & subtot.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & disc_i.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & urut & ")"
                                    txtket = txtket & "Update po2 set u_edit='" & Ps_User & "',komputer='" & sKomputer & "',qty_terima=qty_terima+" & CDec(xRow.Cells("Qty").Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where prefix='" & sPrefix & "' and no_po=" & nopo & " and urut=" & urut & ";"
                                End If
                            ElseIf ubah = 1 Then
                                nQ = "u_edit='" & Ps_User & "',komputer='" & sKomputer & "',barang='" & nom & "',qty=" & qty.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",satuan='" & satuan & "',harga=" & hrg.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",subtotal=" & subtot.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",disc=" & disc_i.ToString(System.Globalization.CultureInfo.InvariantCulture)
                                nQ = "Update detbeli2 set " & nQ & " where prefix='" & sPrefix & "' and nomor=" & nomor & " and urut=" & urut & ";"
                                ' Only the change in quantity reaches qty_terima. For example,
                                ' Qty_Lama 10 and Qty 15 give qty_terima+5.
                                nQ = nQ & "Update po2 set u_edit='" & Ps_User & "',komputer='" & sKomputer & "',qty_terima=qty_terima+" & CDec(xRow.Cells("Qty").Value - xRow.Cells("Qty_Lama").Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where prefix='" & sPrefix & "' and no_po=" & nopo & " and urut=" & urut & ";"
                                If updpo = "" Then
                                    updpo = nQ
                                Else
                                    updpo = updpo & " " & nQ
                                End If
                            End If
                        End If
                    Next
                    If lastqty <> "" Then
                        ' The collected value tuples become a single INSERT into detbeli2.
                        lastqty = "Insert into detbeli2(u_entry,komputer,prefix,nomor,barang,qty,satuan,harga,subtotal,disc,urut) values " & lastqty & ";"
                    End If
                    If (lastqty <> "") Or (updpo <> "") Then
                        ' This one command runs the line updates first, then the inserts, then the
                        ' po2 additions for the new lines.
                        lastqty = updpo & " " & lastqty & " " & txtket
                        CCmd = New MySqlCommand(lastqty, CKon)
                        Dim t5 As Integer = CCmd.ExecuteNonQuery
                    End If
                End If

                ' The cancellation message also points the user to the list tab. Both messages
                ' show TBoxCons with the number used.
                If status = "Batal" Then
                    MessageBox.Show(TBoxCons.Text.Trim & " " & nomor & " berhasil tersimpan. silahkan klik di tab daftar!")
                Else
                    Dim six As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " " & nomor & " berhasil tersimpan")
                End If
            Catch ex As Exception
                ' Statements that ran before the failing command stay applied. Only the message is
                ' shown.
                Dim six As DialogResult = MessageBox.Show("Gagal simpan " & ex.Message().ToString)
            End Try
            CKon.Close()
            Me.Cursor = Cursors.Default
            ' The form is cleared after both success and failure. It is not cleared when the
            ' checks stop the save before this block.
            PClear()
        End If
    End Sub

End Class
