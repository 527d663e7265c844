' Loads one product, chosen by the code in TBoxProduk, from the MySQL tables named with DBPrefix
' and pushes every column into form-level fields and controls. The Product row is read first, and
' its Offset rows are then copied into DtOffset; when Product has no row, only name, type and unit
' are taken from Offset instead. Fields filled inside the read loop, such as GBoxHPP, CBoAddrChk
' and BBoxPKertas, are read again after the connection closes to fill the address box and the
' paper name. SelP records which of the two tables supplied the data.
Imports MySql.Data.MySqlClient
Partial Public Class FrmBOM
    ''' <summary>
    ''' Loads the product code in TBoxProduk into the form. It returns True when the Product table
    ''' or, failing that, the Offset table has a row for the code and the load ends without error.
    ''' </summary>
    Public Function FTampil() As Boolean
        Dim Cn As New MySqlConnection
        Dim Cmd As MySqlCommand
        Dim Dr1 As MySqlDataReader
        Dim Found As Boolean
        Dim SqlStr As String

        Cn = c.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' Found becomes True as soon as either table returns a row. It decides whether the fallback
        ' query runs and is also the return value.
        Found = False
        ' DtOffset is emptied before any query, so it never shows a previous product's rows. It
        ' stays empty when the code is missing, when only the Offset fallback matched, or when the
        ' load fails.
        DtOffset.Rows.Clear()
        Try
            ' The connection is opened inside the Try, so a failed open is shown by the Catch and
            ' the function returns False.
            Cn.Open()
            ' The table name is built by concatenation because a parameter cannot name a table.
            ' The product code itself is passed only through @ProdCode.
            SqlStr = "Select * From  " & DBPrefix & "Product Where ProdCode = @ProdCode"
            Cmd = New MySqlCommand(SqlStr, Cn)
            Cmd.Parameters.AddWithValue("@ProdCode", TBoxProduk.Text)
            Dr1 = Cmd.ExecuteReader

            ' If several Product rows share the code, each pass overwrites the same fields and
            ' controls, so the last row read is what the form shows.
            While Dr1.Read
                Found = True
                ' SelP False marks that the data came from Product. The fallback branch sets it to
                ' True.
                SelP = False
                GLSelProd = TBoxProduk.Text
                ' IIf evaluates both of its arguments. That is harmless here because reading a
                ' null column yields DBNull instead of throwing, and the null case maps to an
                ' empty string.
                TBoxNama.Text = IIf(IsDBNull(Dr1!ProdName), "", Dr1!ProdName)
                TBoxTIpe.Text = IIf(IsDBNull(Dr1!ProdType), "", Dr1!ProdType)
                ' NoMC is held in a field and copied to TBoxNoMC only after the date has loaded.
                NoMC = IIf(IsDBNull(Dr1!MCInitial), "", Dr1!MCInitial)
                TBoxStdu.Text = IIf(IsDBNull(Dr1!Std_Unit), "", Dr1!Std_Unit)

                'Advance
                GBoxHPP = IIf(IsDBNull(Dr1!CstCtr_Code), "", Dr1!CstCtr_Code)
                ' GBoxHPP and GBoxHPS keep the raw codes. The display names come from matching
                ' dtCus and dtSales below.
                GBoxHPS = IIf(IsDBNull(Dr1!Cus_Addr_Code), "", Dr1!Cus_Addr_Code)
                ' CBoAddrChk is kept for later, when the address box is filled after PAddr has
                ' run.
                CBoAddrChk = IIf(IsDBNull(Dr1!CBoAddrChk), "", Dr1!CBoAddrChk)
                ' Tgl has no DBNull guard. CDate throws on a null date, control jumps to the
                ' Catch, and the remaining fields of this row stay unloaded; the Catch turns Found
                ' back to False.
                DtpTgl.Value = CDate(Dr1!Tgl)
                TBoxNoMC.Text = NoMC
                ' EDChange is taken from the picker, so it holds the date just loaded from Tgl.
                EDChange = DtpTgl.Value

                ' The box is blanked first, so a code with no match in dtCus shows nothing instead
                ' of the previous customer.
                CboCus.Text = ""
                Dim oRowC() As DataRow
                ' Doubling single quotes keeps the DataTable filter valid; for example, code A'1
                ' becomes Code = 'A''1'. Column 1 of the first matching row becomes the text.
                oRowC = dtCus.Select("Code = '" & Replace(GBoxHPP, "'", "''") & "'", "")
                For Each oRowCus As DataRow In oRowC
                    CboCus.Text = CStr(oRowCus(1))
                    ' Only the first match is used, even if dtCus has duplicate codes.
                    Exit For
                Next oRowCus

                CBoSales.Text = ""
                Dim oRowSales() As DataRow
                ' This is the same lookup as for the customer, but it uses the GBoxHPS code
                ' against dtSales.
                oRowSales = dtSales.Select("Code = '" & Replace(GBoxHPS, "'", "''") & "'", "")
                For Each oRowSales1 As DataRow In oRowSales
                    CBoSales.Text = CStr(oRowSales1(1))
                    Exit For
                Next oRowSales1

                ' The address stays blank here. It is filled only after the load, and only when
                ' dtAddr has more than one row.
                CboAddr.Text = ""
                ' A null flag becomes 0. Only a stored value of 1 checks the matching box, so 0, 2
                ' or null all leave it clear.
                PBoxHead1Chk = IIf(IsDBNull(Dr1!PBoxHead1Chk), 0, Dr1!PBoxHead1Chk)
                PBoxHead2Chk = IIf(IsDBNull(Dr1!PBoxHead2Chk), 0, Dr1!PBoxHead2Chk)
                PBoxHead3Chk = IIf(IsDBNull(Dr1!PBoxHead3Chk), 0, Dr1!PBoxHead3Chk)
                PBoxHead4Chk = IIf(IsDBNull(Dr1!PBoxHead4Chk), 0, Dr1!PBoxHead4Chk)
                PBoxHead5Chk = IIf(IsDBNull(Dr1!PBoxHead5Chk), 0, Dr1!PBoxHead5Chk)
                PBoxHead6Chk = IIf(IsDBNull(Dr1!PBoxHead6Chk), 0, Dr1!PBoxHead6Chk)
                PBoxHead7Chk = IIf(IsDBNull(Dr1!PBoxHead7Chk), 0, Dr1!PBoxHead7Chk)
                PBoxHead8Chk = IIf(IsDBNull(Dr1!PBoxHead8Chk), 0, Dr1!PBoxHead8Chk)
                PBoxHead9Chk = IIf(IsDBNull(Dr1!PBoxHead9Chk), 0, Dr1!PBoxHead9Chk)
                PBoxHead10Chk = IIf(IsDBNull(Dr1!PBoxHead10Chk), 0, Dr1!PBoxHead10Chk)
                PBoxHead11Chk = IIf(IsDBNull(Dr1!PBoxHead11Chk), 0, Dr1!PBoxHead11Chk)
                ' All eleven boxes are cleared before the flags are applied, so no box stays
                ' checked from the previously loaded product.
                ChkBox1.Checked = False
                ChkBox2.Checked = False
                ChkBox3.Checked = False
                ChkBox4.Checked = False
                ChkBox5.Checked = False
                ChkBox6.Checked = False
                ChkBox7.Checked = False
                ChkBox8.Checked = False
                ChkBox9.Checked = False
                ChkBox10.Checked = False
                ChkBox11.Checked = False
                If PBoxHead1Chk = 1 Then
                    ChkBox1.Checked = True
                End If
                If PBoxHead2Chk = 1 Then
                    ChkBox2.Checked = True
                End If
                If PBoxHead3Chk = 1 Then
                    ChkBox3.Checked = True
                End If
                If PBoxHead4Chk = 1 Then
                    ChkBox4.Checked = True
                End If
                If PBoxHead5Chk = 1 Then
                    ChkBox5.Checked = True
                End If
                If PBoxHead6Chk = 1 Then
                    ChkBox6.Checked = True
                End If
                If PBoxHead7Chk = 1 Then
                    ChkBox7.Checked = True
                End If
                If PBoxHead8Chk = 1 Then
                    ChkBox8.Checked = True
                End If
                If PBoxHead9Chk = 1 Then
                    ChkBox9.Checked = True
                End If
                If PBoxHead10Chk = 1 Then
                    ChkBox10.Checked = True
                End If
                If PBoxHead11Chk = 1 Then
                    ChkBox11.Checked = True
                End If

                'Preparasi
                BBoxPDimensi = IIf(IsDBNull(Dr1!PDimensi), "", Dr1!PDimensi)
                ' Each value is stored in a BBox field and then copied into its text box.
                ' BBoxPKertas is read again after the load to look up the paper name.
                BBoxPCruise = IIf(IsDBNull(Dr1!PCruise), "", Dr1!PCruise)
                BBoxPUp = IIf(IsDBNull(Dr1!PUp), "", Dr1!PUp)
                BBoxPKertas = IIf(IsDBNull(Dr1!PKertas), "", Dr1!PKertas)
                BBoxPProses = IIf(IsDBNull(Dr1!PProses), "", Dr1!PProses)
                BBoxPUPotong = IIf(IsDBNull(Dr1!PUPotong), "", Dr1!PUPotong)
                BBoxPSerat = IIf(IsDBNull(Dr1!PSerat), "", Dr1!PSerat)
                BBoxPPlano = IIf(IsDBNull(Dr1!PPlano), "", Dr1!PPlano)
                BBoxPPotong = IIf(IsDBNull(Dr1!PPotong), "", Dr1!PPotong)
                TboxPDimensi.Text = BBoxPDimensi
                TboxPCruise.Text = BBoxPCruise
                TboxPUp.Text = BBoxPUp
                TboxPKertas.Text = BBoxPKertas
                TboxPProses.Text = BBoxPProses
                TboxPUPotong.Text = BBoxPUPotong
                TboxPSerat.Text = BBoxPSerat
                TboxPPlano.Text = BBoxPPlano
                TboxPPotong.Text = BBoxPPotong

                ' Column names do not always match the field names. For example, column ChkBoxOv8
                ' feeds POv8Chk and OverComming feeds OverComm. A null flag becomes 0 and a null
                ' text becomes an empty string.
                PKertasChk = IIf(IsDBNull(Dr1!PKertasChk), 0, Dr1!PKertasChk)
                PProsesChk = IIf(IsDBNull(Dr1!PProsesChk), 0, Dr1!PProsesChk)
                OffFilm = IIf(IsDBNull(Dr1!OfsouwFilm), "", Dr1!OfsouwFilm)
                OffMesin = IIf(IsDBNull(Dr1!OffsouwMesin), "", Dr1!OffsouwMesin)
                PUPotongChk = IIf(IsDBNull(Dr1!PUPotongChk), 0, Dr1!PUPotongChk)
                PSeratChk = IIf(IsDBNull(Dr1!PSeratChk), 0, Dr1!PSeratChk)
                PPlanoChk = IIf(IsDBNull(Dr1!PPlanoChk), 0, Dr1!PPlanoChk)
                PPotongChk = IIf(IsDBNull(Dr1!PPotongChk), 0, Dr1!PPotongChk)
                PDimensiChk = IIf(IsDBNull(Dr1!PDimensiChk), 0, Dr1!PDimensiChk)
                PCruiseChk = IIf(IsDBNull(Dr1!PCruiseChk), 0, Dr1!PCruiseChk)
                PUpChk = IIf(IsDBNull(Dr1!PUpChk), 0, Dr1!PUpChk)
                POv8Chk = IIf(IsDBNull(Dr1!ChkBoxOv8), 0, Dr1!ChkBoxOv8)
                POv9Chk = IIf(IsDBNull(Dr1!ChkBoxOv9), 0, Dr1!ChkBoxOv9)
                OverComm = IIf(IsDBNull(Dr1!OverComming), "", Dr1!OverComming)

                'OFFseT
                ChkBoxOW1.Checked = False
                ' Each checkbox follows the same rule: clear it first, then check it only when its
                ' flag equals 1.
                If PKertasChk = 1 Then
                    ChkBoxOW1.Checked = True
                End If
                ChkBoxOW2.Checked = False
                If PProsesChk = 1 Then
                    ChkBoxOW2.Checked = True
                End If
                ' Film and machine text are copied unchanged from the OfsouwFilm and OffsouwMesin
                ' columns.
                TBoxOFilm.Text = OffFilm
                TBoxOMesin.Text = OffMesin
                'OverComming
                ChkBoxOv1.Checked = False
                If PUPotongChk = 1 Then
                    ChkBoxOv1.Checked = True
                End If
                ChkBoxOv2.Checked = False
                If PSeratChk = 1 Then
                    ChkBoxOv2.Checked = True
                End If
                ChkBoxOv3.Checked = False
                If PPlanoChk = 1 Then
                    ChkBoxOv3.Checked = True
                End If
                ChkBoxOv4.Checked = False
                If PPotongChk = 1 Then
                    ChkBoxOv4.Checked = True
                End If
                ChkBoxOv5.Checked = False
                If PDimensiChk = 1 Then
                    ChkBoxOv5.Checked = True
                End If
                ChkBoxOv6.Checked = False
                If PCruiseChk = 1 Then
                    ChkBoxOv6.Checked = True
                End If
                ChkBoxOv7.Checked = False
                If PUpChk = 1 Then
                    ChkBoxOv7.Checked = True
                End If
                ChkBoxOv8.Checked = False
                If POv8Chk = 1 Then
                    ChkBoxOv8.Checked = True
                End If
                ChkBoxOv9.Checked = False
                If POv9Chk = 1 Then
                    ChkBoxOv9.Checked = True
                End If
                ' The free-text column OverComming is shown as read, with null already turned into
                ' an empty string.
                TBoxOVL.Text = OverComm

                'PLatee
                PP1Chk = IIf(IsDBNull(Dr1!ChkBoxP1), 0, Dr1!ChkBoxP1)
                ' Plate flags and texts are read by column name. The PP1Chk to PP3Chk flags and
                ' PPEChk drive ChkBoxP1 to ChkBoxP3 and ChkBoxPE.
                PP2Chk = IIf(IsDBNull(Dr1!ChkBoxP2), 0, Dr1!ChkBoxP2)
                PP3Chk = IIf(IsDBNull(Dr1!ChkBoxP3), 0, Dr1!ChkBoxP3)
                PPStr = IIf(IsDBNull(Dr1!TBoxPP), "", Dr1!TBoxPP)
                PPEChk = IIf(IsDBNull(Dr1!ChkBoxPE), 0, Dr1!ChkBoxPE)
                PPEStr = IIf(IsDBNull(Dr1!TBoxPPE), "", Dr1!TBoxPPE)
                ' Clearing each box before the test keeps the result independent of the previous
                ' product.
                ChkBoxP1.Checked = False
                If PP1Chk = 1 Then
                    ChkBoxP1.Checked = True
                End If
                ChkBoxP2.Checked = False
                If PP2Chk = 1 Then
                    ChkBoxP2.Checked = True
                End If
                ChkBoxP3.Checked = False
                If PP3Chk = 1 Then
                    ChkBoxP3.Checked = True
                End If
                TBoxPP.Text = PPStr
                ChkBoxPE.Checked = False
                If PPEChk = 1 Then
                    ChkBoxPE.Checked = True
                End If
                TBoxPPE.Text = PPEStr

                'Laminating
                LF1Chk = IIf(IsDBNull(Dr1!ChkBoxLF1), 0, Dr1!ChkBoxLF1)
                ' The five LF flags and the five LS flags follow the same null-to-0 rule. The four
                ' text columns follow the null-to-empty rule.
                LF2Chk = IIf(IsDBNull(Dr1!ChkBoxLF2), 0, Dr1!ChkBoxLF2)
                LF3Chk = IIf(IsDBNull(Dr1!ChkBoxLF3), 0, Dr1!ChkBoxLF3)
                LF4Chk = IIf(IsDBNull(Dr1!ChkBoxLF4), 0, Dr1!ChkBoxLF4)
                LF5Chk = IIf(IsDBNull(Dr1!ChkBoxLF5), 0, Dr1!ChkBoxLF5)
                LFStr = IIf(IsDBNull(Dr1!TboxLF), "", Dr1!TboxLF)
                LS1Chk = IIf(IsDBNull(Dr1!ChkBoxLS1), 0, Dr1!ChkBoxLS1)
                LS2Chk = IIf(IsDBNull(Dr1!ChkBoxLS2), 0, Dr1!ChkBoxLS2)
                LS3Chk = IIf(IsDBNull(Dr1!ChkBoxLS3), 0, Dr1!ChkBoxLS3)
                LS4Chk = IIf(IsDBNull(Dr1!ChkBoxLS4), 0, Dr1!ChkBoxLS4)
                LS5Chk = IIf(IsDBNull(Dr1!ChkBoxLS5), 0, Dr1!ChkBoxLS5)
                LSStr = IIf(IsDBNull(Dr1!TBoxLS), "", Dr1!TBoxLS)
                LSFStr = IIf(IsDBNull(Dr1!TboxLSF), "", Dr1!TboxLSF)
                LSheetStr = IIf(IsDBNull(Dr1!TboxLSheet), "", Dr1!TboxLSheet)
                LDuplexStr = IIf(IsDBNull(Dr1!TboxLDuplex), "", Dr1!TboxLDuplex)
                ' The LF boxes and LS boxes are each reset and then checked only for a flag value
                ' of 1.
                ChkBoxLF1.Checked = False
                If LF1Chk = 1 Then
                    ChkBoxLF1.Checked = True
                End If
                ChkBoxLF2.Checked = False
                If LF2Chk = 1 Then
                    ChkBoxLF2.Checked = True
                End If
                ChkBoxLF3.Checked = False
                If LF3Chk = 1 Then
                    ChkBoxLF3.Checked = True
                End If
                ChkBoxLF4.Checked = False
                If LF4Chk = 1 Then
                    ChkBoxLF4.Checked = True
                End If
                ChkBoxLF5.Checked = False
                If LF5Chk = 1 Then
                    ChkBoxLF5.Checked = True
                End If
                TBoxLF.Text = LFStr
                ChkBoxLS1.Checked = False
                If LS1Chk = 1 Then
                    ChkBoxLS1.Checked = True
                End If
                ChkBoxLS2.Checked = False
                If LS2Chk = 1 Then
                    ChkBoxLS2.Checked = True
                End If
                ChkBoxLS3.Checked = False
                If LS3Chk = 1 Then
                    ChkBoxLS3.Checked = True
                End If
                ChkBoxLS4.Checked = False
                If LS4Chk = 1 Then
                    ChkBoxLS4.Checked = True
                End If
                ChkBoxLS5.Checked = False
                If LS5Chk = 1 Then
                    ChkBoxLS5.Checked = True
                End If
                TBoxLS.Text = LSStr
                TboxLSF.Text = LSFStr
                TboxLSheet.Text = LSheetStr
                TboxLDuplex.Text = LDuplexStr

                'Putdown
                PPondStr = IIf(IsDBNull(Dr1!TBoxPPond), "", Dr1!TBoxPPond)
                ' The put-down values are read the same way: pond and knife texts, four PL flags,
                ' five PB flags, then quantity and layer texts.
                PPisauStr = IIf(IsDBNull(Dr1!TBoxPpisau), "", Dr1!TBoxPpisau)
                PL1Chk = IIf(IsDBNull(Dr1!ChkBoxPL1), 0, Dr1!ChkBoxPL1)
                PL2Chk = IIf(IsDBNull(Dr1!ChkBoxPL2), 0, Dr1!ChkBoxPL2)
                PL3Chk = IIf(IsDBNull(Dr1!ChkBoxPL3), 0, Dr1!ChkBoxPL3)
                PL4Chk = IIf(IsDBNull(Dr1!ChkBoxPL4), 0, Dr1!ChkBoxPL4)
                PLStr = IIf(IsDBNull(Dr1!TBoxPL), "", Dr1!TBoxPL)
                PB1Chk = IIf(IsDBNull(Dr1!ChkBoxPB1), 0, Dr1!ChkBoxPB1)
                PB2Chk = IIf(IsDBNull(Dr1!ChkBoxPB2), 0, Dr1!ChkBoxPB2)
                PB3Chk = IIf(IsDBNull(Dr1!ChkBoxPB3), 0, Dr1!ChkBoxPB3)
                PB4Chk = IIf(IsDBNull(Dr1!ChkBoxPB4), 0, Dr1!ChkBoxPB4)
                PB5Chk = IIf(IsDBNull(Dr1!ChkBoxPB5), 0, Dr1!ChkBoxPB5)
                PJumlahStr = IIf(IsDBNull(Dr1!TBoxPJumlah), "", Dr1!TBoxPJumlah)
                PLayerStr = IIf(IsDBNull(Dr1!TBoxPLayer), "", Dr1!TBoxPLayer)
                TBoxPPond.Text = PPondStr
                TBoxPpisau.Text = PPisauStr
                ' The PL and PB checkbox groups use the reset-then-set rule for every box.
                ChkBoxPL1.Checked = False
                If PL1Chk = 1 Then
                    ChkBoxPL1.Checked = True
                End If
                ChkBoxPL2.Checked = False
                If PL2Chk = 1 Then
                    ChkBoxPL2.Checked = True
                End If
                ChkBoxPL3.Checked = False
                If PL3Chk = 1 Then
                    ChkBoxPL3.Checked = True
                End If
                ChkBoxPL4.Checked = False
                If PL4Chk = 1 Then
                    ChkBoxPL4.Checked = True
                End If
                TBoxPL.Text = PLStr
                ChkBoxPB1.Checked = False
                If PB1Chk = 1 Then
                    ChkBoxPB1.Checked = True
                End If
                ChkBoxPB2.Checked = False
                If PB2Chk = 1 Then
                    ChkBoxPB2.Checked = True
                End If
                ChkBoxPB3.Checked = False
                If PB3Chk = 1 Then
                    ChkBoxPB3.Checked = True
                End If
                ChkBoxPB4.Checked = False
                If PB4Chk = 1 Then
                    ChkBoxPB4.Checked = True
                End If
                ChkBoxPB5.Checked = False
                If PB5Chk = 1 Then
                    ChkBoxPB5.Checked = True
                End If
                TBoxPJumlah.Text = PJumlahStr
                TBoxPLayer.Text = PLayerStr

            End While
            ' The reader is closed before the next command because a MySqlConnection allows only
            ' one open reader at a time.
            Dr1.Close()
            ' The fallback runs only when the Product query returned no row.
            If Found = False Then

                ' SelP is set before the query, so it stays True even if Offset has no row for the
                ' code either.
                SelP = True
                ' Only name, type and unit are read here. All other fields and controls are left
                ' as they were before this call.
                SqlStr = "Select ProdName, ProdType, Std_Unit From  " & DBPrefix & "Offset Where ProdCode = @ProdCode"
                Cmd = New MySqlCommand(SqlStr, Cn)
                Cmd.Parameters.AddWithValue("@ProdCode", TBoxProduk.Text)
                Dr1 = Cmd.ExecuteReader
                ' A single Offset row is enough to turn Found to True. With several rows, the last
                ' one read fills the three boxes.
                While Dr1.Read
                    Found = True
                    TBoxNama.Text = IIf(IsDBNull(Dr1!ProdName), "", Dr1!ProdName)
                    TBoxTIpe.Text = IIf(IsDBNull(Dr1!ProdType), "", Dr1!ProdType)
                    TBoxStdu.Text = IIf(IsDBNull(Dr1!Std_Unit), "", Dr1!Std_Unit)
                End While
                Dr1.Close()
            Else
                ' When Product matched, every Offset row for the code becomes one DtOffset row.
                ' Column 0 is PaBoxHead, with blank for null, and column 1 is SeqNo, with 0 for
                ' null. For example, three Offset rows give three DtOffset rows, in the order the
                ' server returns them.
                SqlStr = "Select PaBoxHead, SeqNo From  " & DBPrefix & "Offset Where ProdCode = @ProdCode"
                Cmd = New MySqlCommand(SqlStr, Cn)
                Cmd.Parameters.AddWithValue("@ProdCode", TBoxProduk.Text)
                Dr1 = Cmd.ExecuteReader
                While Dr1.Read
                    Dim NewDR As DataRow = DtOffset.NewRow
                    NewDR(0) = IIf(IsDBNull(Dr1!PaBoxHead), "", Dr1!PaBoxHead)
                    NewDR(1) = IIf(IsDBNull(Dr1!SeqNo), 0, Dr1!SeqNo)
                    DtOffset.Rows.Add(NewDR)
                End While
                Dr1.Close()
            End If
        Catch ex As Exception
            ' The message is shown and Found is reset, so a row read before the error does not
            ' count as a successful load.
            MessageBox.Show(ex.Message)
            Found = False
        End Try
        ' The connection is closed after the Try block. That line is reached on both paths because
        ' the Catch does not rethrow.
        Cn.Close()

        ' Tool 0 is disabled first and stays disabled unless the product was found.
        TBarMgr.Tools(0).SharedProps.Enabled = False
        If Found = True Then
            ' PAddr is called with the customer code before dtAddr is searched.
            PAddr(GBoxHPP)
            ' An address is picked only when dtAddr has more than one row. Otherwise CboAddr
            ' keeps the blank set earlier. Rows are sorted by SeqNo and the first one's column 1
            ' is shown.
            If dtAddr.Rows.Count > 1 Then
                Dim oRowC() As DataRow
                oRowC = dtAddr.Select("Custaddr_id = " & CBoAddrChk, "SeqNo")
                For Each oRowCusAddr As DataRow In oRowC
                    CboAddr.Text = CStr(oRowCusAddr(1))
                    Exit For
                Next oRowCusAddr
            End If
            ' The paper name is looked up by passing BBoxPKertas, set from the PKertas column, to
            ' FTampilProduk. In the fallback case that field is not reassigned by this call.
            TboxPKertasNm.Text = FTampilProduk(BBoxPKertas)

            ' Tool 0 is enabled on every successful load, whatever the value of Ps_ap11.
            TBarMgr.Tools(0).SharedProps.Enabled = True
            If Ps_ap11 = KEY_MANAGER Then
                TBarMgr.Tools(0).SharedProps.Enabled = True
            End If
        End If
        ' False means neither table had the code, or a query or a row's read failed.
        Return Found
    End Function
End Class
