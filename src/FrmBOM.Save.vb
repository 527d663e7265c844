' Saves the form's product record and its grid of materials to the MySQL tables Data_LB1 and
' Data_LB2, with the action string passed to SimpanData choosing the path. The method checks two
' text boxes, turns the customer, sales and product combo texts into codes through the in-memory
' tables DtCus, DtSales and DB_Produk, and turns every check box into a 0 or 1 flag. It then takes
' one of three paths. Action "Baru" deletes the product's rows. When cekTrans is set, it inserts
' one full Data_LB1 row. Otherwise it updates only the Data_LB1 columns whose value differs from
' the matching Old* field. Next, the GrdOffsetW rows become deletes and one batched insert on
' Data_LB2, and PClear runs whether the Try block succeeds or fails.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    'SIMPAN
    Private Sub SimpanData(ByVal pAksi As String)
        ' The wait cursor is set before any work, and each exit below resets it to
        ' Cursors.Default, both the early Exit Sub and the normal end.
        Me.Cursor = Cursors.WaitCursor
        ' Despite its name, valid becomes True when a required box is empty, and a True value
        ' makes the method stop before touching the database.
        Dim valid As Boolean = False

        ' The two required-field checks run only when pAksi is not "Baru". With "Baru" an empty
        ' product code or name does not stop the save. VB's And evaluates both sides here, which
        ' is harmless because both are plain comparisons.
        If TBoxProduk.Text.Trim = "" And pAksi <> "Baru" Then
            ErrProv.SetError(TBoxProduk, "Kode Barang Belum Diisi..!!")
            TBoxProduk.Focus()
            valid = True
        End If

        ' If both boxes are empty, both errors are set and focus ends on TBoxNama, because it is
        ' focused last.
        If TBoxNama.Text.Trim = "" And pAksi <> "Baru" Then
            ErrProv.SetError(TBoxNama, "Nama Belum Diisi..!!")
            TBoxNama.Focus()
            valid = True
        End If

        ' In VB, And binds tighter than Or, so this reads valid Or (cekTrans And pAksi = "Baru").
        ' Example: with pAksi "Baru" and cekTrans True the method exits even though valid is
        ' False. With pAksi "Ubah", cekTrans True and both boxes filled, it goes on.
        If valid Or cekTrans And pAksi = "Baru" Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim dr As DataRow
        Dim kode_cus As String = ""
        Dim NamaSales As String = ""
        ' baris_trans stays 0 when no product row matches CboAddr, and that 0 is what gets written
        ' as the Baris value.
        Dim baris_trans As Int32 = 0
        ' Finds the customer whose column 1 equals the combo text (both trimmed) and keeps column
        ' 0 as its code. The first match wins, and with no match kode_cus stays "".
        For Each dr In DtCus.Rows
            If dr(1).ToString.Trim = CboCus.Text.Trim Then
                kode_cus = dr(0)
                Exit For
            End If
        Next

        ' Same lookup for the sales combo: column 1 is compared and column 0 is kept in NamaSales,
        ' which stays "" if nothing matches.
        For Each dr In DtSales.Rows
            If dr(1).ToString.Trim = CBoSales.Text.Trim Then
                NamaSales = dr(0)
                Exit For
            End If
        Next

        ' DataTable.Select filter syntax quotes strings with single quotes, so any apostrophe in
        ' the name is doubled to keep the filter valid. Rows are sorted by Kode_Produk, so the
        ' loop keeps column 0 of the lowest-coded product with that name and then stops.
        For Each dr In DB_Produk.Select("Nama_produk = '" & CboAddr.Text.Trim.Replace("'", "''") & "'", "Kode_Produk ASC")
            baris_trans = dr(0)
            Exit For
        Next

        Dim cn As New MySqlConnection
        Dim cmdAwal As New MySqlCommand
        ' cn is replaced by the object this call returns, and that object is the connection opened
        ' inside the Try below.
        cn = c.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim sSql As String = ""
        ' Each flag below holds 0 or 1 so it can be concatenated straight into SQL as a numeric
        ' literal and compared with the matching Old* field when deciding which columns changed.
        Dim nChk1 As Integer = 0
        Dim nChk2 As Integer = 0
        Dim nChk3 As Integer = 0
        Dim nChk4 As Integer = 0
        Dim nChk5 As Integer = 0
        Dim nChk6 As Integer = 0
        Dim nChk7 As Integer = 0
        Dim nChk8 As Integer = 0
        Dim nChk9 As Integer = 0
        Dim nChk10 As Integer = 0
        Dim nChk11 As Integer = 0
        Dim nOW1 As Integer = 0
        Dim nOW2 As Integer = 0
        Dim nOv1 As Integer = 0
        Dim nOv2 As Integer = 0
        Dim nOv3 As Integer = 0
        Dim nOv4 As Integer = 0
        Dim nOv5 As Integer = 0
        Dim nOv6 As Integer = 0
        Dim nOv7 As Integer = 0
        Dim nOv8 As Integer = 0
        Dim nOv9 As Integer = 0
        Dim nP1 As Integer = 0
        Dim nP2 As Integer = 0
        Dim nP3 As Integer = 0
        Dim nPE As Integer = 0
        Dim nLF1 As Integer = 0
        Dim nLF2 As Integer = 0
        Dim nLF3 As Integer = 0
        Dim nLF4 As Integer = 0
        Dim nLF5 As Integer = 0
        Dim nLS1 As Integer = 0
        Dim nLS2 As Integer = 0
        Dim nLS3 As Integer = 0
        Dim nLS4 As Integer = 0
        Dim nLS5 As Integer = 0
        Dim nLD1 As Integer = 0
        Dim nPL1 As Integer = 0
        Dim nPL2 As Integer = 0
        Dim nPL3 As Integer = 0
        Dim nPL4 As Integer = 0
        Dim nPB1 As Integer = 0
        Dim nPB2 As Integer = 0
        Dim nPB3 As Integer = 0
        Dim nPB4 As Integer = 0
        Dim nPB5 As Integer = 0

        ' Every check box maps to one flag, and an unchecked box leaves its flag at the initial 0.
        If ChkBox1.Checked Then nChk1 = 1
        If ChkBox2.Checked Then nChk2 = 1
        If ChkBox3.Checked Then nChk3 = 1
        If ChkBox4.Checked Then nChk4 = 1
        If ChkBox5.Checked Then nChk5 = 1
        If ChkBox6.Checked Then nChk6 = 1
        If ChkBox7.Checked Then nChk7 = 1
        If ChkBox8.Checked Then nChk8 = 1
        If ChkBox9.Checked Then nChk9 = 1
        If ChkBox10.Checked Then nChk10 = 1
        If ChkBox11.Checked Then nChk11 = 1
        If ChkBoxOW1.Checked Then nOW1 = 1
        If ChkBoxOW2.Checked Then nOW2 = 1
        If ChkBoxOv1.Checked Then nOv1 = 1
        If ChkBoxOv2.Checked Then nOv2 = 1
        If ChkBoxOv3.Checked Then nOv3 = 1
        If ChkBoxOv4.Checked Then nOv4 = 1
        If ChkBoxOv5.Checked Then nOv5 = 1
        If ChkBoxOv6.Checked Then nOv6 = 1
        If ChkBoxOv7.Checked Then nOv7 = 1
        If ChkBoxOv8.Checked Then nOv8 = 1
        If ChkBoxOv9.Checked Then nOv9 = 1
        If ChkBoxP1.Checked Then nP1 = 1
        If ChkBoxP2.Checked Then nP2 = 1
        If ChkBoxP3.Checked Then nP3 = 1
        If ChkBoxPE.Checked Then nPE = 1
        If ChkBoxLF1.Checked Then nLF1 = 1
        If ChkBoxLF2.Checked Then nLF2 = 1
        If ChkBoxLF3.Checked Then nLF3 = 1
        If ChkBoxLF4.Checked Then nLF4 = 1
        If ChkBoxLF5.Checked Then nLF5 = 1
        If ChkBoxLS1.Checked Then nLS1 = 1
        If ChkBoxLS2.Checked Then nLS2 = 1
        If ChkBoxLS3.Checked Then nLS3 = 1
        If ChkBoxLS4.Checked Then nLS4 = 1
        If ChkBoxLS5.Checked Then nLS5 = 1
        If ChkBoxLD1.Checked Then nLD1 = 1
        If ChkBoxPL1.Checked Then nPL1 = 1
        If ChkBoxPL2.Checked Then nPL2 = 1
        If ChkBoxPL3.Checked Then nPL3 = 1
        If ChkBoxPL4.Checked Then nPL4 = 1
        If ChkBoxPB1.Checked Then nPB1 = 1
        If ChkBoxPB2.Checked Then nPB2 = 1
        If ChkBoxPB3.Checked Then nPB3 = 1
        If ChkBoxPB4.Checked Then nPB4 = 1
        If ChkBoxPB5.Checked Then nPB5 = 1

        ' Everything that talks to the database is inside this Try. Any failure shows the
        ' exception message instead of the success message, and execution then continues to
        ' cn.Close and PClear.
        Try
            cn.Open()
            Dim pes1, pes2 As String

            ' The "Baru" path writes no Data_LB1 row here. It only removes the existing Data_LB1
            ' and Data_LB2 rows for this product code and KodeCust0, and the grid loop below then
            ' inserts the ticked materials into Data_LB2.
            If pAksi = "Baru" Then
                ' Both deletes are joined with a semicolon and sent as one command text, so the
                ' two tables are cleared in one round trip.
                sSql = "Delete From Data_LB1 Where Kode_Produk = '" & EscSql(TBoxProduk.Text) & "' And Kode_Cust = '" & KodeCust0 & "';"
                sSql = sSql & "Delete From Data_LB2 Where Kode_Produk = '" & EscSql(TBoxProduk.Text) & "' And Kode_Cust = '" & KodeCust0 & "'"
                Dim cmdSimpan As New MySqlCommand(sSql, cn)
                cmdSimpan.ExecuteNonQuery()
            Else
                ' When cekTrans is set, one complete Data_LB1 row is inserted. Otherwise only the
                ' changed columns are updated.
                If cekTrans Then
                    sSql = "Insert Into Data_LB1 Values"
                    ' The insert lists no column names, so the values must follow the table's
                    ' column order exactly. The order is company, branch, customer, product, No
                    ' MC, date, sales, customer code, Baris, then the eleven Chk flags. Adding or
                    ' reordering a column in the table means changing this string too.
                    sSql = sSql & "('" & Ps_comID & "','" & KodeCabang & "','" & KodeCust0 & "','" & EscSql(TBoxProduk.Text) & "','" & EscSql(TBoxNoMC.Text) & "','" & DtpTgl.Value.ToString("yyyy/MM/dd") & "','" & NamaSales & "','" & kode_cus & "'," & baris_trans & "," & nChk1 & "," & nChk2 & "," & nChk3 & "," & nChk4 & "," & nChk5 & "," & nChk6 & "," & nChk7 & "," & nChk8 & "," & nChk9 & "," & nChk10 & "," & nChk11
                    ' The nine text boxes of the first group go in as quoted strings, each passed
                    ' through EscSql so that quotes inside the text do not end the literal.
                    sSql = sSql & ",'" & EscSql(TboxPDimensi.Text) & "','" & EscSql(TboxPCruise.Text) & "','" & EscSql(TboxPUp.Text) & "','" & EscSql(TboxPKertas.Text) & "','" & EscSql(TboxPProses.Text) & "','" & EscSql(TboxPUPotong.Text) & "','" & EscSql(TboxPSerat.Text) & "','" & EscSql(TboxPPlano.Text) & "','" & EscSql(TboxPPotong.Text) & "'"
                    ' Flags are appended without quotes because they are integers. Text boxes such
                    ' as TBoxOFilm and TBoxOVL are quoted and escaped.
                    sSql = sSql & "," & nOW1 & "," & nOW2 & ",'" & EscSql(TBoxOFilm.Text) & "','" & EscSql(TBoxOMesin.Text) & "'," & nOv1 & "," & nOv2 & "," & nOv3 & "," & nOv4 & "," & nOv5 & "," & nOv6 & "," & nOv7 & "," & nOv8 & "," & nOv9 & ",'" & EscSql(TBoxOVL.Text) & "'"
                    sSql = sSql & "," & nP1 & "," & nP2 & "," & nP3 & ",'" & EscSql(TBoxPP.Text) & "'," & nPE & ",'" & EscSql(TBoxPPE.Text) & "'"
                    sSql = sSql & "," & nLF1 & "," & nLF2 & "," & nLF3 & "," & nLF4 & "," & nLF5 & ",'" & EscSql(TBoxLF.Text) & "'," & nLS1 & "," & nLS2 & "," & nLS3 & "," & nLS4 & "," & nLS5 & ",'" & EscSql(TBoxLS.Text) & "'," & nLD1
                    sSql = sSql & ",'" & EscSql(TboxLSF.Text) & "','" & EscSql(TboxLSheet.Text) & "','" & EscSql(TboxLDuplex.Text) & "'"
                    sSql = sSql & ",'" & EscSql(TBoxPPond.Text) & "','" & EscSql(TBoxPpisau.Text) & "'," & nPL1 & "," & nPL2 & "," & nPL3 & "," & nPL4 & ",'" & EscSql(TBoxPL.Text) & "'"
                    ' The statement ends with the quantity and layer texts and a closing
                    ' parenthesis plus semicolon. It runs at the shared execute step further down.
                    sSql = sSql & "," & nPB1 & "," & nPB2 & "," & nPB3 & "," & nPB4 & "," & nPB5 & ",'" & EscSql(TBoxPJumlah.Text) & "','" & EscSql(TBoxPLayer.Text) & "');"
                Else
                    ' Each block below adds one "column = value" pair only when the form value
                    ' differs from its Old* counterpart. The first pair starts the list and each
                    ' later pair is prefixed with ", ". Example: if only No_MC and Chk_3 change,
                    ' sSql becomes "No_MC = 'x', Chk_3 = 1".
                    If TBoxNoMC.Text <> OldNoMC Then
                        ' sSql is still "" from its declaration at this point, so this check
                        ' always takes the first branch. The two-branch form is kept so that any
                        ' block can be reordered without breaking comma placement.
                        If sSql.Trim = "" Then
                            sSql = "No_MC = '" & EscSql(TBoxNoMC.Text) & "'"
                        Else
                            sSql = sSql & ", No_MC = '" & EscSql(TBoxNoMC.Text) & "'"
                        End If
                    End If

                    ' Both dates are compared as yyyy/MM/dd strings, so a difference only in time
                    ' of day does not count as a change.
                    If DtpTgl.Value.ToString("yyyy/MM/dd") <> OldTgl.ToString("yyyy/MM/dd") Then
                        If sSql.Trim = "" Then
                            sSql = "Tanggal = '" & DtpTgl.Value.ToString("yyyy/MM/dd") & "'"
                        Else
                            sSql = sSql & ", Tanggal = '" & DtpTgl.Value.ToString("yyyy/MM/dd") & "'"
                        End If
                    End If

                    ' NamaSales comes from the DtSales lookup above, so an unmatched combo text
                    ' ("") counts as a change whenever OldSales is not empty.
                    If NamaSales <> OldSales Then
                        If sSql.Trim = "" Then
                            sSql = "Sales = '" & NamaSales & "'"
                        Else
                            sSql = sSql & ", Sales = '" & NamaSales & "'"
                        End If
                    End If

                    ' kode_cus is compared with OldCus and written to Kode_Customer without
                    ' EscSql, because it is the code taken from DtCus rather than typed text.
                    If kode_cus <> OldCus Then
                        If sSql.Trim = "" Then
                            sSql = "Kode_Customer = '" & kode_cus & "'"
                        Else
                            sSql = sSql & ", Kode_Customer = '" & kode_cus & "'"
                        End If
                    End If

                    ' Baris is numeric, so the value is written without quotes. A product name
                    ' with no match gives 0 here.
                    If baris_trans <> OldBaris Then
                        If sSql.Trim = "" Then
                            sSql = "Baris = " & baris_trans
                        Else
                            sSql = sSql & ", Baris = " & baris_trans
                        End If
                    End If

                    ' Chk_1 to Chk_11 are compared as 0/1 integers. Toggling a box twice before
                    ' saving leaves its flag equal to the Old value, so no pair is added.
                    If nChk1 <> OldChk1 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_1 = " & nChk1
                        Else
                            sSql = sSql & ", Chk_1 = " & nChk1
                        End If
                    End If

                    If nChk2 <> OldChk2 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_2 = " & nChk2
                        Else
                            sSql = sSql & ", Chk_2 = " & nChk2
                        End If
                    End If

                    If nChk3 <> OldChk3 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_3 = " & nChk3
                        Else
                            sSql = sSql & ", Chk_3 = " & nChk3
                        End If
                    End If

                    If nChk4 <> OldChk4 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_4 = " & nChk4
                        Else
                            sSql = sSql & ", Chk_4 = " & nChk4
                        End If
                    End If

                    If nChk5 <> OldChk5 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_5 = " & nChk5
                        Else
                            sSql = sSql & ", Chk_5 = " & nChk5
                        End If
                    End If

                    If nChk6 <> OldChk6 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_6 = " & nChk6
                        Else
                            sSql = sSql & ", Chk_6 = " & nChk6
                        End If
                    End If

                    If nChk7 <> OldChk7 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_7 = " & nChk7
                        Else
                            sSql = sSql & ", Chk_7 = " & nChk7
                        End If
                    End If

                    If nChk8 <> OldChk8 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_8 = " & nChk8
                        Else
                            sSql = sSql & ", Chk_8 = " & nChk8
                        End If
                    End If

                    If nChk9 <> OldChk9 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_9 = " & nChk9
                        Else
                            sSql = sSql & ", Chk_9 = " & nChk9
                        End If
                    End If

                    If nChk10 <> OldChk10 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_10 = " & nChk10
                        Else
                            sSql = sSql & ", Chk_10 = " & nChk10
                        End If
                    End If

                    If nChk11 <> OldChk11 Then
                        If sSql.Trim = "" Then
                            sSql = "Chk_11 = " & nChk11
                        Else
                            sSql = sSql & ", Chk_11 = " & nChk11
                        End If
                    End If

                    ' Text fields are compared on their raw Text but written escaped, so a value
                    ' containing a quote is detected as changed normally and still stays inside
                    ' its literal.
                    If TboxPDimensi.Text <> OldPDimensi Then
                        If sSql.Trim = "" Then
                            sSql = "pdimensi = '" & EscSql(TboxPDimensi.Text) & "'"
                        Else
                            sSql = sSql & ", pdimensi = '" & EscSql(TboxPDimensi.Text) & "'"
                        End If
                    End If

                    If TboxPCruise.Text <> OldPCruise Then
                        If sSql.Trim = "" Then
                            sSql = "pcruise = '" & EscSql(TboxPCruise.Text) & "'"
                        Else
                            sSql = sSql & ", pcruise = '" & EscSql(TboxPCruise.Text) & "'"
                        End If
                    End If

                    If TboxPUp.Text <> OldPUp Then
                        If sSql.Trim = "" Then
                            sSql = "pup = '" & EscSql(TboxPUp.Text) & "'"
                        Else
                            sSql = sSql & ", pup = '" & EscSql(TboxPUp.Text) & "'"
                        End If
                    End If

                    If TboxPKertas.Text <> OldPKertas Then
                        If sSql.Trim = "" Then
                            sSql = "pKertas = '" & EscSql(TboxPKertas.Text) & "'"
                        Else
                            sSql = sSql & ", pKertas = '" & EscSql(TboxPKertas.Text) & "'"
                        End If
                    End If

                    If TboxPProses.Text <> OldPProses Then
                        If sSql.Trim = "" Then
                            sSql = "pProses = '" & EscSql(TboxPProses.Text) & "'"
                        Else
                            sSql = sSql & ", pProses = '" & EscSql(TboxPProses.Text) & "'"
                        End If
                    End If

                    If TboxPUPotong.Text <> OldPUPotong Then
                        If sSql.Trim = "" Then
                            sSql = "pUPotong = '" & EscSql(TboxPUPotong.Text) & "'"
                        Else
                            sSql = sSql & ", pUPotong = '" & EscSql(TboxPUPotong.Text) & "'"
                        End If
                    End If

                    If TboxPSerat.Text <> OldPSerat Then
                        If sSql.Trim = "" Then
                            sSql = "pSerat = '" & EscSql(TboxPSerat.Text) & "'"
                        Else
                            sSql = sSql & ", pSerat = '" & EscSql(TboxPSerat.Text) & "'"
                        End If
                    End If

                    If TboxPPlano.Text <> OldPPlano Then
                        If sSql.Trim = "" Then
                            sSql = "pPlano = '" & EscSql(TboxPPlano.Text) & "'"
                        Else
                            sSql = sSql & ", pPlano = '" & EscSql(TboxPPlano.Text) & "'"
                        End If
                    End If

                    If TboxPPotong.Text <> OldPPotong Then
                        If sSql.Trim = "" Then
                            sSql = "pPotong = '" & EscSql(TboxPPotong.Text) & "'"
                        Else
                            sSql = sSql & ", pPotong = '" & EscSql(TboxPPotong.Text) & "'"
                        End If
                    End If

                    ' The finishing flags from here on use column names that differ from the
                    ' control names. For example, nOW1 from ChkBoxOW1 is written to Finishing_OW1.
                    If nOW1 <> OldOW1 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OW1 = " & nOW1
                        Else
                            sSql = sSql & ", Finishing_OW1 = " & nOW1
                        End If
                    End If

                    If nOW2 <> OldOW2 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OW2 = " & nOW2
                        Else
                            sSql = sSql & ", Finishing_OW2 = " & nOW2
                        End If
                    End If

                    If TBoxOFilm.Text <> OldOFilm Then
                        If sSql.Trim = "" Then
                            sSql = "OFilm = '" & EscSql(TBoxOFilm.Text) & "'"
                        Else
                            sSql = sSql & ", OFilm = '" & EscSql(TBoxOFilm.Text) & "'"
                        End If
                    End If

                    If TBoxOMesin.Text <> OldOMesin Then
                        If sSql.Trim = "" Then
                            sSql = "OMesin = '" & EscSql(TBoxOMesin.Text) & "'"
                        Else
                            sSql = sSql & ", OMesin = '" & EscSql(TBoxOMesin.Text) & "'"
                        End If
                    End If

                    ' Flags nOv1 to nOv9 map one-to-one onto Finishing_Ov1 to Finishing_Ov9.
                    If nOv1 <> OldOv1 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov1 = " & nOv1
                        Else
                            sSql = sSql & ", Finishing_Ov1 = " & nOv1
                        End If
                    End If

                    If nOv2 <> OldOv2 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov2 = " & nOv2
                        Else
                            sSql = sSql & ", Finishing_Ov2 = " & nOv2
                        End If
                    End If

                    If nOv3 <> OldOv3 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov3 = " & nOv3
                        Else
                            sSql = sSql & ", Finishing_Ov3 = " & nOv3
                        End If
                    End If

                    If nOv4 <> OldOv4 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov4 = " & nOv4
                        Else
                            sSql = sSql & ", Finishing_Ov4 = " & nOv4
                        End If
                    End If

                    If nOv5 <> OldOv5 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov5 = " & nOv5
                        Else
                            sSql = sSql & ", Finishing_Ov5 = " & nOv5
                        End If
                    End If

                    If nOv6 <> OldOv6 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov6 = " & nOv6
                        Else
                            sSql = sSql & ", Finishing_Ov6 = " & nOv6
                        End If
                    End If

                    If nOv7 <> OldOv7 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov7 = " & nOv7
                        Else
                            sSql = sSql & ", Finishing_Ov7 = " & nOv7
                        End If
                    End If

                    If nOv8 <> OldOv8 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov8 = " & nOv8
                        Else
                            sSql = sSql & ", Finishing_Ov8 = " & nOv8
                        End If
                    End If

                    If nOv9 <> OldOv9 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_Ov9 = " & nOv9
                        Else
                            sSql = sSql & ", Finishing_Ov9 = " & nOv9
                        End If
                    End If

                    ' OVL is the free-text companion of the Ov flags and is compared as a string
                    ' like the other text boxes.
                    If TBoxOVL.Text <> OldOVL Then
                        If sSql.Trim = "" Then
                            sSql = "OVL = '" & EscSql(TBoxOVL.Text) & "'"
                        Else
                            sSql = sSql & ", OVL = '" & EscSql(TBoxOVL.Text) & "'"
                        End If
                    End If

                    ' The P flags are written to Finishing_OvP1 to Finishing_OvP3, not to columns
                    ' named P1 to P3.
                    If nP1 <> OldP1 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvP1 = " & nP1
                        Else
                            sSql = sSql & ", Finishing_OvP1 = " & nP1
                        End If
                    End If

                    If nP2 <> OldP2 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvP2 = " & nP2
                        Else
                            sSql = sSql & ", Finishing_OvP2 = " & nP2
                        End If
                    End If

                    If nP3 <> OldP3 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvP3 = " & nP3
                        Else
                            sSql = sSql & ", Finishing_OvP3 = " & nP3
                        End If
                    End If

                    If TBoxPP.Text <> OldPP Then
                        If sSql.Trim = "" Then
                            sSql = "PP = '" & EscSql(TBoxPP.Text) & "'"
                        Else
                            sSql = sSql & ", PP = '" & EscSql(TBoxPP.Text) & "'"
                        End If
                    End If

                    ' nPE goes to Finishing_OvPE, while its text box TBoxPPE goes to the separate
                    ' PPE column below.
                    If nPE <> OldPE Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvPE = " & nPE
                        Else
                            sSql = sSql & ", Finishing_OvPE = " & nPE
                        End If
                    End If

                    If TBoxPPE.Text <> OldPPE Then
                        If sSql.Trim = "" Then
                            sSql = "PPE = '" & EscSql(TBoxPPE.Text) & "'"
                        Else
                            sSql = sSql & ", PPE = '" & EscSql(TBoxPPE.Text) & "'"
                        End If
                    End If

                    ' nLF1 to nLF5 map onto Finishing_OvLF1 to Finishing_OvLF5, and their text box
                    ' follows as column LF.
                    If nLF1 <> OldLF1 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLF1 = " & nLF1
                        Else
                            sSql = sSql & ", Finishing_OvLF1 = " & nLF1
                        End If
                    End If

                    If nLF2 <> OldLF2 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLF2 = " & nLF2
                        Else
                            sSql = sSql & ", Finishing_OvLF2 = " & nLF2
                        End If
                    End If

                    If nLF3 <> OldLF3 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLF3 = " & nLF3
                        Else
                            sSql = sSql & ", Finishing_OvLF3 = " & nLF3
                        End If
                    End If

                    If nLF4 <> OldLF4 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLF4 = " & nLF4
                        Else
                            sSql = sSql & ", Finishing_OvLF4 = " & nLF4
                        End If
                    End If

                    If nLF5 <> OldLF5 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLF5 = " & nLF5
                        Else
                            sSql = sSql & ", Finishing_OvLF5 = " & nLF5
                        End If
                    End If

                    If TBoxLF.Text <> OldLF Then
                        If sSql.Trim = "" Then
                            sSql = "LF = '" & EscSql(TBoxLF.Text) & "'"
                        Else
                            sSql = sSql & ", LF = '" & EscSql(TBoxLF.Text) & "'"
                        End If
                    End If

                    ' The LS group follows the same pattern: five flags go to Finishing_OvLS1 to
                    ' Finishing_OvLS5, then text goes to LS.
                    If nLS1 <> OldLS1 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLS1 = " & nLS1
                        Else
                            sSql = sSql & ", Finishing_OvLS1 = " & nLS1
                        End If
                    End If

                    If nLS2 <> OldLS2 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLS2 = " & nLS2
                        Else
                            sSql = sSql & ", Finishing_OvLS2 = " & nLS2
                        End If
                    End If

                    If nLS3 <> OldLS3 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLS3 = " & nLS3
                        Else
                            sSql = sSql & ", Finishing_OvLS3 = " & nLS3
                        End If
                    End If

                    If nLS4 <> OldLS4 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLS4 = " & nLS4
                        Else
                            sSql = sSql & ", Finishing_OvLS4 = " & nLS4
                        End If
                    End If

                    If nLS5 <> OldLS5 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_OvLS5 = " & nLS5
                        Else
                            sSql = sSql & ", Finishing_OvLS5 = " & nLS5
                        End If
                    End If

                    If TBoxLS.Text <> OldLS Then
                        If sSql.Trim = "" Then
                            sSql = "LS = '" & EscSql(TBoxLS.Text) & "'"
                        Else
                            sSql = sSql & ", LS = '" & EscSql(TBoxLS.Text) & "'"
                        End If
                    End If

                    ' LSF, LSheet and LDuplex are plain text columns. Unlike the insert, the
                    ' update never compares nLD1, so a change to ChkBoxLD1 alone adds no pair.
                    If TboxLSF.Text <> OldLSF Then
                        If sSql.Trim = "" Then
                            sSql = "LSF = '" & EscSql(TboxLSF.Text) & "'"
                        Else
                            sSql = sSql & ", LSF = '" & EscSql(TboxLSF.Text) & "'"
                        End If
                    End If

                    If TboxLSheet.Text <> OldLSheet Then
                        If sSql.Trim = "" Then
                            sSql = "LSheet = '" & EscSql(TboxLSheet.Text) & "'"
                        Else
                            sSql = sSql & ", LSheet = '" & EscSql(TboxLSheet.Text) & "'"
                        End If
                    End If

                    If TboxLDuplex.Text <> OldLDuplex Then
                        If sSql.Trim = "" Then
                            sSql = "LDuplex = '" & EscSql(TboxLDuplex.Text) & "'"
                        Else
                            sSql = sSql & ", LDuplex = '" & EscSql(TboxLDuplex.Text) & "'"
                        End If
                    End If

                    If TBoxPPond.Text <> OldPPond Then
                        If sSql.Trim = "" Then
                            sSql = "PPond = '" & EscSql(TBoxPPond.Text) & "'"
                        Else
                            sSql = sSql & ", PPond = '" & EscSql(TBoxPPond.Text) & "'"
                        End If
                    End If

                    If TBoxPpisau.Text <> OldPpisau Then
                        If sSql.Trim = "" Then
                            sSql = "PPisau = '" & EscSql(TBoxPpisau.Text) & "'"
                        Else
                            sSql = sSql & ", PPisau = '" & EscSql(TBoxPpisau.Text) & "'"
                        End If
                    End If

                    ' nPL1 to nPL4 go to Finishing_PL1 to Finishing_PL4, without the Ov prefix
                    ' used by the earlier groups.
                    If nPL1 <> OldPL1 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PL1 = " & nPL1
                        Else
                            sSql = sSql & ", Finishing_PL1 = " & nPL1
                        End If
                    End If

                    If nPL2 <> OldPL2 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PL2 = " & nPL2
                        Else
                            sSql = sSql & ", Finishing_PL2 = " & nPL2
                        End If
                    End If

                    If nPL3 <> OldPL3 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PL3 = " & nPL3
                        Else
                            sSql = sSql & ", Finishing_PL3 = " & nPL3
                        End If
                    End If

                    If nPL4 <> OldPL4 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PL4 = " & nPL4
                        Else
                            sSql = sSql & ", Finishing_PL4 = " & nPL4
                        End If
                    End If

                    If TBoxPL.Text <> OldPL Then
                        If sSql.Trim = "" Then
                            sSql = "PL = '" & EscSql(TBoxPL.Text) & "'"
                        Else
                            sSql = sSql & ", PL = '" & EscSql(TBoxPL.Text) & "'"
                        End If
                    End If

                    ' nPB1 to nPB5 go to Finishing_PB1 to Finishing_PB5.
                    If nPB1 <> OldPB1 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PB1 = " & nPB1
                        Else
                            sSql = sSql & ", Finishing_PB1 = " & nPB1
                        End If
                    End If

                    If nPB2 <> OldPB2 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PB2 = " & nPB2
                        Else
                            sSql = sSql & ", Finishing_PB2 = " & nPB2
                        End If
                    End If

                    If nPB3 <> OldPB3 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PB3 = " & nPB3
                        Else
                            sSql = sSql & ", Finishing_PB3 = " & nPB3
                        End If
                    End If

                    If nPB4 <> OldPB4 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PB4 = " & nPB4
                        Else
                            sSql = sSql & ", Finishing_PB4 = " & nPB4
                        End If
                    End If

                    If nPB5 <> OldPB5 Then
                        If sSql.Trim = "" Then
                            sSql = "Finishing_PB5 = " & nPB5
                        Else
                            sSql = sSql & ", Finishing_PB5 = " & nPB5
                        End If
                    End If

                    ' PJumlah is stored as quoted text, even though it is a count on screen.
                    If TBoxPJumlah.Text <> OldPJumlah Then
                        If sSql.Trim = "" Then
                            sSql = "PJumlah = '" & EscSql(TBoxPJumlah.Text) & "'"
                        Else
                            sSql = sSql & ", PJumlah = '" & EscSql(TBoxPJumlah.Text) & "'"
                        End If
                    End If

                    If TBoxPLayer.Text <> OldPLayer Then
                        If sSql.Trim = "" Then
                            sSql = "PLayer = '" & EscSql(TBoxPLayer.Text) & "'"
                        Else
                            sSql = sSql & ", PLayer = '" & EscSql(TBoxPLayer.Text) & "'"
                        End If
                    End If

                    ' An empty list means nothing changed, so no statement is built and the
                    ' execute step below is skipped.
                    If sSql.Trim <> "" Then
                        ' The Where clause is appended first and the "Update Data_LB1 Set" prefix
                        ' is added afterwards. Example result: "Update Data_LB1 Set No_MC = 'x'
                        ' Where Kode_Comp = '..' And Kode_Cabang = '..' And Kode_Produk = '..' And
                        ' Kode_Cust = '..';".
                        sSql = sSql & " Where Kode_Comp = '" & Ps_comID & "' And Kode_Cabang = '" & KodeCabang & "'"
                        ' The row is matched on GLSelProd rather than TBoxProduk.Text. Kode_Produk
                        ' is never in the Set list, so an edited product code is not written to
                        ' Data_LB1 by this update.
                        sSql = "Update Data_LB1 Set " & sSql & " And Kode_Produk = '" & EscSql(GLSelProd) & "' And Kode_Cust = '" & KodeCust0 & "';"
                    End If
                End If

                ' This one execute step serves both the full insert and the built update, and an
                ' empty sSql sends nothing.
                If sSql.Trim <> "" Then
                    Dim cmdUbah As New MySqlCommand(sSql, cn)
                    cmdUbah.ExecuteNonQuery()
                End If
            End If

            ' pes1 collects the value tuples for one Data_LB2 insert, and pes2 collects delete
            ' statements separated by spaces.
            pes1 = ""
            pes2 = ""
            ' Cell 0 holds the material code, cell 1 the tick, and cell 2 the quantity. Rows with
            ' an empty material code are skipped completely.
            For Each R As UltraGridRow In GrdOffsetW.Rows
                If R.Cells(0).Text <> "" Then
                    ' sSql is reused per row. The Data_LB1 statement held in it has already run at
                    ' this point.
                    sSql = ""
                    ' Every ticked row is added to a single multi-row VALUES list. Example:
                    ' two ticked rows give "Insert Into Data_LB2 Values (...),(...);". Inserts
                    ' use the code in TBoxProduk, while deletes match OldProduk. A ticked row
                    ' first deletes the row saved under the TBoxProduk code for its material, so
                    ' saving again adds no second row.
                    If R.Cells(1).Value = True Then
                        ' This delete runs immediately for each ticked row, with parameters. It
                        ' matches on TBoxProduk.Text, which may differ from GLSelProd if the code
                        ' was edited.
                        Dim cmdHapus As New MySqlCommand("Delete From Data_LB2 Where Kode_Comp = @comp And Kode_Cabang = @cab And Kode_Cust = @cust And Kode_Produk = @prod And Kode_Bahan = @bahan", cn)
                        cmdHapus.Parameters.AddWithValue("@comp", Ps_comID)
                        cmdHapus.Parameters.AddWithValue("@cab", KodeCabang)
                        cmdHapus.Parameters.AddWithValue("@cust", KodeCust0)
                        cmdHapus.Parameters.AddWithValue("@prod", TBoxProduk.Text)
                        cmdHapus.Parameters.AddWithValue("@bahan", R.Cells(0).Text)
                        cmdHapus.ExecuteNonQuery()
                        If pes1 = "" Then
                            ' The quantity from cell 2 is concatenated unquoted, so it must be
                            ' numeric text. The six values follow the column order of Data_LB2,
                            ' since the insert gives no column list.
                            pes1 = "('" & Ps_comID & "','" & KodeCabang & "','" & KodeCust0 & "','" & EscSql(TBoxProduk.Text) & "','" & EscSql(R.Cells(0).Text) & "'," & R.Cells(2).Value & ")"
                        Else
                            pes1 = pes1 & ",('" & Ps_comID & "','" & KodeCabang & "','" & KodeCust0 & "','" & EscSql(TBoxProduk.Text) & "','" & EscSql(R.Cells(0).Text) & "'," & R.Cells(2).Value & ")"
                        End If
                    ElseIf R.Cells(1).Value = False Then
                        sSql = "Kode_Comp = '" & Ps_comID & "' And Kode_Cabang = '" & KodeCabang & "' And Kode_Bahan = '" & EscSql(R.Cells(0).Text) & "'"
                        sSql = "Delete From Data_LB2 Where " & sSql & " And Kode_Cust = '" & KodeCust0 & "' And Kode_Produk = '" & EscSql(GLSelProd) & "' And Jumlah = " & R.Cells(2).Value & ";"
                        If pes2 = "" Then
                            pes2 = sSql
                        Else
                            pes2 = pes2 & " " & sSql
                        End If
                    End If
                End If
            Next

            ' Example: two ticked rows give "Insert Into Data_LB2 Values (...),(...);".
            If pes1 <> "" Then
                pes1 = "Insert Into Data_LB2 Values " & pes1 & ";"
            End If

            ' The deletes from unticked rows come first in the text, followed by the insert.
            ' Example: one unticked and two ticked rows send "Delete ...; Insert Into Data_LB2
            ' Values (...),(...);" as a single command on the same connection.
            If pes1 <> "" Or pes2 <> "" Then
                pes1 = pes2 & " " & pes1
                ' Com is assigned a new command here, so any command it held before is replaced.
                Com = New MySqlCommand(pes1, cn)
                Com.ExecuteNonQuery()
            End If

            ' The message depends only on pAksi. It is shown after all statements have run without
            ' throwing, even when no column changed and nothing was sent.
            If pAksi = "Baru" Then
                MessageBox.Show(TBoxProduk.Text & " Telah Tersimpan...!")
            Else
                MessageBox.Show(TBoxProduk.Text & " Telah Terupdate...!")
            End If

        Catch ex As Exception
            ' Statements already executed before the failure are not undone, because no
            ' transaction wraps them.
            MessageBox.Show("Proses Simpan Gagal :" & ex.Message)
        End Try
        ' Close and PClear run after both success and a caught failure, so the form is cleared
        ' even when the save fails.
        cn.Close()
        Me.Cursor = Cursors.Default
        PClear()

    End Sub

    ''' <summary>
    ''' Escapes text for placement between single quotes in MySQL. MySqlHelper.EscapeString adds a
    ''' backslash before quote and backslash characters, so a'b becomes a\'b. Nothing returns "",
    ''' which writes an empty string literal.
    ''' </summary>
    Private Function EscSql(ByVal nilai As String) As String
        If nilai Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(nilai)
    End Function
End Class
