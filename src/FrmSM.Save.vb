Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmSM
    Inherits Form

    ''' <summary>
    ''' MsgReq is the error text placed on the type combo. M_Auto nonzero means the voucher number
    ''' comes from F_Generate, and zero means it is typed into TBoxNo. adNew is the option value
    ''' that Simpan treats as the new-record path.
    ''' </summary>
    Dim MsgReq As String = "Masukkan Jenis Transaksi", M_Auto As Integer = 1, cNoAuto As String = "", adNew As String = ""
    ''' <summary>
    ''' FormatTgl formats dates for SQL and for date comparisons, and sFormatAngka formats
    ''' quantities in stock messages. DT01 maps each location (LOKASI) to a NO value, which becomes
    ''' cNo in Simpan.
    ''' </summary>
    Dim strSQL As String, FormatTgl As String = "yyyy-MM-dd", sFormatAngka As String = "#,##0.00", DT01 As New DataTable
    ''' <summary>
    ''' con_AWAL is the marker compared against the KOLOM_HIDDEN and KodeA grid cells to choose how
    ''' each row is checked, written and posted to stock. KET_PENERIMAAN is compared with the
    ''' lowercased type text to switch on the receipt statements.
    ''' </summary>
    Dim con_AWAL As Integer = 0, KDMODULE As String = "SM", KET_PENERIMAAN As String = "penerimaan", KEY_HEADER As String = "", FieldT02 As String = ""
    ''' <summary>
    ''' dTglBukti is passed to F_Generate. dTglLama and cKetLama hold the loaded date and note, so a
    ''' manual-number edit writes only the header fields that changed.
    ''' </summary>
    Dim dTglBukti, dTglLama As Date, cKetLama As String = ""
    ''' <summary>
    ''' One connection per form instance, opened and closed inside each Simpan call.
    ''' </summary>
    Dim Con1 As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

    ''' <summary>
    ''' Validates the form, checks stock for each filled grid row, writes header and line SQL, posts
    ''' stock movements through StokUpd, then clears the form. cOpt equal to adNew selects the
    ''' insert path, and any other value selects the edit path.
    ''' </summary>
    Private Sub Simpan(ByVal cOpt As String)
        Me.Cursor = Cursors.WaitCursor

        ' Failures only set this flag, so every error marker is placed before the save is refused
        ' instead of stopping at the first one.
        Dim iCounter As Boolean = False
        ' Commits a pending cell edit so the cell values read below include what the user is still
        ' typing.
        GridSM.UpdateData()

        Dim cPeriode As String, cNo As String, cKode As String
        Dim cls As New WELTEVIKTra
        Dim varMax As Integer, varSPK As Integer
        Dim dblP As Decimal

        ' The period F_Period derives from the chosen date must equal the active period in
        ' Label_PERIODE. Otherwise nothing is checked or saved, and the cursor is restored before
        ' returning.
        If cls.F_Period(Me.DtpTgl.Value) <> Me.Label_PERIODE.Text Then
            MessageBox.Show("Transaksi tgl " + Me.DtpTgl.Value.ToString("dd MMMM yyyy") + " diluar periode aktif")
            Me.Cursor = Cursors.Default
            Return
        End If

        'cek combo
        If Me.CBoJenis.Text.Trim = "" Then
            Me.ErrProv.SetError(Me.CBoJenis, MsgReq)
            iCounter = True
        End If

        'cek combo
        If Me.CboLokasi.Text.Trim = "" Then
            Me.ErrProv.SetError(Me.CboLokasi, "Masukkan Lokasi Transaksi")
            iCounter = True
        End If

        ' With manual numbering (M_Auto = 0), the typed number must equal cNoAuto. The error
        ' marker is attached to the date picker.
        If M_Auto = 0 And TBoxNo.Text.Trim <> cNoAuto.Trim Then
            Me.ErrProv.SetError(DtpTgl, "Nomor Bukti Kosong")
            iCounter = True
        End If

        ' On the edit path, saving is refused when DTSM has no rows or when any grid row has a
        ' non-empty column0.
        If cOpt <> adNew Then
            If DTSM.Rows.Count <= 0 Then
                MessageBox.Show("Transaksi ini Tdk BISA di Edit / Hapus")
                iCounter = True
            Else
                Dim cekRow As Boolean = False
                ' Stops at the first row with column0 filled, since one such row is enough to
                ' refuse the edit.
                For i As Integer = 0 To GridSM.Rows.Count - 1
                    If GridSM.Rows(i).Cells("column0").Value <> "" Then
                        cekRow = True
                        Exit For
                    End If
                Next
                If cekRow = True Then
                    MessageBox.Show("Transaksi ini Tdk BISA di Edit / Hapus")
                    iCounter = True
                End If
            End If
        End If

        ' Any validation failure skips everything below but still reaches the cursor reset at the
        ' end.
        If Not iCounter Then
            varSPK = 0
            ' A blank or non-numeric SPK box leaves varSPK at 0 instead of stopping the save.
            Try
                varSPK = Integer.Parse(Me.TBoxSPK.Text)
            Catch ex As Exception

            End Try

            't01
            strSQL = ""
            cNo = ""
            cPeriode = Me.DtpTgl.Value.ToString(FormatTgl)
            ' Takes NO from the first DT01 row for the selected location. With no match, cNo stays
            ' empty.
            For Each row As DataRow In DT01.Select(" LOKASI ='" & Me.CboLokasi.Text.Trim & "' ", "")
                cNo = CStr(row("NO"))
                Exit For
            Next
            cKode = Me.CBoJenis.Text

            ' Stock check pass over rows with a filled column0. The first failing row shows a
            ' message and returns before any database work.
            For Each row1 As UltraGridRow In GridSM.Rows
                If row1.Cells("column0").Value <> "" Then
                    ' A blank result from FTampilProduk for the Column1 code stops the save for
                    ' that product.
                    If FTampilProduk(row1.Cells("Column1").Text, "").Trim = "" Then
                        MessageBox.Show("Produk Belum di inputkan " + row1.Cells("Column1").Text + "")
                        Me.Cursor = Cursors.Default
                        Return
                    End If
                    ' Rows with KOLOM_HIDDEN and KodeA both equal to con_AWAL get the comparison
                    ' checks below. Rows whose KOLOM_HIDDEN differs go to the Else branch, which
                    ' checks the full Column9 quantity.
                    If row1.Cells("KOLOM_HIDDEN").Value = con_AWAL Then
                        If row1.Cells("KodeA").Value = con_AWAL Then
                            ' F_stok is only called when a column pair differs (2/3, 4/5, 6/7) or
                            ' Column9 differs from Column11. It is passed Column2, Column6,
                            ' column0, Column4 and Column9.
                            If row1.Cells("Column2").Text <> row1.Cells("Column3").Text Or row1.Cells("Column4").Text <> row1.Cells("Column5").Text Or row1.Cells("Column6").Text <> row1.Cells("Column7").Text Or row1.Cells("Column9").Value <> row1.Cells("Column11").Value Then
                                dblP = cls.F_stok(row1.Cells("Column2").Text, row1.Cells("Column6").Text, row1.Cells("column0").Text, row1.Cells("Column4").Text, row1.Cells("Column9").Value)

                                ' When Column11 exceeds the available dblP, any of the three
                                ' following conditions refuses the save with the same message
                                ' showing dblP.
                                If row1.Cells("Column11").Value > dblP Then
                                    If row1.Cells("Column3").Text <> row1.Cells("Column5").Text Or row1.Cells("Column7").Value <> row1.Cells("Column9").Value Then
                                        MessageBox.Show("Stock tdk cukup untuk " + row1.Cells("Column1").Text.Trim + " Qty = " + Format(dblP, sFormatAngka))
                                        Me.Cursor = Cursors.Default
                                        Return
                                    End If
                                    If row1.Cells("Column3").Text <> row1.Cells("Column5").Text Then
                                        MessageBox.Show("Stock tdk cukup untuk " + row1.Cells("Column1").Text.Trim + " Qty = " + Format(dblP, sFormatAngka))
                                        Me.Cursor = Cursors.Default
                                        Return
                                    End If
                                    If row1.Cells("Column5").Text <> row1.Cells("Column7").Text Then
                                        MessageBox.Show("Stock tdk cukup untuk " + row1.Cells("Column1").Text.Trim + " Qty = " + Format(dblP, sFormatAngka))
                                        Me.Cursor = Cursors.Default
                                        Return
                                    End If
                                End If
                            End If
                            ' When Column9 is above Column11, only the increase must be available.
                            ' Example: Column11 = 10, Column9 = 15, dblP = 3 gives 5 > 3, so the
                            ' save stops and the message shows 10 + 3 = 13.
                            If row1.Cells("Column9").Value > row1.Cells("Column11").Value Then
                                dblP = cls.F_stok(row1.Cells("Column2").Text, row1.Cells("Column6").Text, row1.Cells("column0").Text, row1.Cells("Column4").Text, row1.Cells("Column9").Value)

                                If (row1.Cells("Column9").Value - row1.Cells("Column11").Value) > dblP Then
                                    MessageBox.Show("Stock tdk cukup untuk " + row1.Cells("Column1").Text.Trim + " Qty = " + Format(row1.Cells("Column11").Value + dblP, sFormatAngka))
                                    Me.Cursor = Cursors.Default
                                    Return
                                End If
                            End If
                        End If
                    Else
                        ' The whole Column9 quantity must be available. Column9 = 8 against dblP =
                        ' 5 is refused, and the message shows 5.
                        dblP = cls.F_stok(row1.Cells("Column2").Text, row1.Cells("Column6").Text, row1.Cells("column0").Text, row1.Cells("Column4").Text, row1.Cells("Column9").Value)
                        If row1.Cells("Column9").Value > dblP Then
                            MessageBox.Show("Stock tdk cukup untuk " + row1.Cells("Column1").Text.Trim + " Qty = " + Format(dblP, sFormatAngka))
                            Me.Cursor = Cursors.Default
                            Return
                        End If
                    End If
                End If
            Next

            Try
                ' All statements below share this connection. An exception anywhere is shown in a
                ' message, and the connection is closed after the Try either way.
                Con1.Open()
                'proses Header
                If M_Auto Then
                    ' A result of 0 means no voucher number was produced. The connection is closed
                    ' and the save abandoned.
                    varMax = cls.F_Generate(KDMODULE, dTglBukti)
                    If varMax = 0 Then
                        MessageBox.Show("Nomor Bukti Kosong")
                        Con1.Close()
                        Me.Cursor = Cursors.Default
                        Return
                    End If
                Else
                    ' A non-numeric TBoxNo throws here and is reported by the Catch.
                    varMax = Integer.Parse(Me.TBoxNo.Text)
                End If

                strSQL = ""
                ' The new path runs one header command. For the receipt type, it then runs one
                ' more command whose text is concatenated from every grid row's Column11, varSPK
                ' and escaped Column2.
                If cOpt = adNew Then
                    strSQL = "" & KDMODULE & "" & varMax & ""
                    strSQL = strSQL & "" & KDMODULE & "" & varMax & ""
                    CMD = New MySqlCommand(strSQL, Con1)
                    CMD.ExecuteNonQuery()

                    If Me.CBoJenis.Text.ToLower = KET_PENERIMAAN Then
                        strSQL = ""
                        For Each rowG As UltraGridRow In Me.GridSM.Rows
                            strSQL = strSQL & "" & KEY_HEADER & "" & FieldT02 & "" & rowG.Cells("Column11").Value & "" & KDMODULE & "" & varSPK & "" & MySqlHelper.EscapeString(rowG.Cells("Column2").Text) & ""
                        Next
                        If strSQL <> "" Then
                            CMD = New MySqlCommand(strSQL, Con1)
                            CMD.ExecuteNonQuery()
                        End If
                    End If
                Else
                    strSQL = ""
                    ' On edit with automatic numbering, the header text is rebuilt in full from
                    ' number, date, type, SPK, location number and note.
                    If M_Auto Then
                        strSQL = ""
                        strSQL = strSQL & "" & KEY_HEADER & "" & FieldT02 & "','" & KDMODULE & "'," & varMax & ",'" & cPeriode & "','" & MySqlHelper.EscapeString(cKode) & "'," & varSPK & ",'" & cNo & "','" & MySqlHelper.EscapeString(Me.TBoxKet.Text) & ""
                    Else
                        ' With manual numbering, only a changed date and a changed note are
                        ' gathered into a comma-joined list. When neither changed, no header
                        ' command runs.
                        If Me.DtpTgl.Value.ToString(FormatTgl) <> dTglLama.ToString(FormatTgl) Then
                            If strSQL.Trim = "" Then
                                strSQL = " PERIODE='" & cPeriode & "' "
                            Else
                                strSQL = strSQL & " , PERIODE='" & cPeriode & "' "
                            End If
                        End If
                        If Me.TBoxKet.Text <> cKetLama Then
                            If strSQL.Trim = "" Then
                                strSQL = " CATATAN='" & MySqlHelper.EscapeString(Me.TBoxKet.Text) & "' "
                            Else
                                strSQL = strSQL & " , CATATAN='" & MySqlHelper.EscapeString(Me.TBoxKet.Text) & "' "
                            End If
                        End If

                        If strSQL.Trim <> "" Then
                            strSQL = " update " & KEY_HEADER & "" & FieldT02 & "'," & strSQL
                            strSQL = "" & strSQL & "" & KDMODULE & "" & varMax & ""
                        End If
                    End If
                    If strSQL <> "" Then
                        CMD = New MySqlCommand(strSQL, Con1)
                        CMD.ExecuteNonQuery()
                    End If

                    ' T02
                    Dim CMdAdd As String = "", CMdEdit As String = "", CMdTerima As String = "", cKode1 As String = ""
                    Dim Row_ As UltraGridRow
                    Dim kodeA As String, cNama1 As String, NamaA As String, sat As String
                    Dim Jumlah As Decimal, JumlahA As Decimal, Harga As Decimal, Qtyorg As Decimal
                    Dim JnsKodeA As Short, JnsKode As Short, Urt_ As Short
                    ' Text cells are escaped with MySqlHelper.EscapeString before use in SQL.
                    ' Numeric cells are converted to Decimal or Short, so a non-numeric value
                    ' throws into the Catch.
                    For Each Row_ In GridSM.Rows
                        kodeA = MySqlHelper.EscapeString(Row_.Cells("Column2").Text)
                        NamaA = MySqlHelper.EscapeString(Row_.Cells("Column3").Text)
                        cKode1 = MySqlHelper.EscapeString(Row_.Cells("Column1").Text)
                        Jumlah = Row_.Cells("Column8").Value
                        JumlahA = Row_.Cells("Column9").Value
                        cNama1 = MySqlHelper.EscapeString(Row_.Cells("Column5").Text)
                        sat = MySqlHelper.EscapeString(Row_.Cells("Column4").Text)
                        JnsKode = Row_.Cells("KOLOM_HIDDEN").Value
                        JnsKodeA = Row_.Cells("KodeA").Value
                        Urt_ = Row_.Cells("Urt").Value
                        Harga = Row_.Cells("Column10").Value
                        Qtyorg = Row_.Cells("Column11").Value

                        ' Rows lacking a Column2 code, a positive Column8, a Column5 value or a
                        ' unit are skipped without a message.
                        If kodeA.Trim <> "" And Jumlah > 0 And Jumlah > 0 And cNama1.Trim <> "" And sat.Trim <> "" Then
                            strSQL = ""
                            ' KOLOM_HIDDEN equal to con_AWAL adds a row to CMdAdd. Otherwise,
                            ' KodeA equal to con_AWAL adds an update keyed by module, voucher
                            ' number and Urt. Rows matching neither are not written.
                            If JnsKode = con_AWAL Then
                                If CMdAdd = "" Then
                                    CMdAdd = "" & KEY_HEADER & "" & FieldT02 & "','" & KDMODULE & "','" & varMax & "','" & cKode1 & "','" & kodeA & "','" & NamaA & "'," & Jumlah & ",'" & cNama1 & "'," & JumlahA & ",'" & sat & "'," & Harga & "," & Row_.Cells("Column11").Value & "," & Row_.Cells("Urt").Value & ");"
                                Else
                                    CMdAdd = CMdAdd & "" & KEY_HEADER & "" & FieldT02 & "','" & KDMODULE & "','" & varMax & "','" & cKode1 & "','" & kodeA & "','" & NamaA & "'," & Jumlah & ",'" & cNama1 & "'," & JumlahA & ",'" & sat & "'," & Harga & "," & Row_.Cells("Column11").Value & "," & Row_.Cells("Urt").Value & ");"
                                End If
                                If Me.CBoJenis.Text.ToLower = KET_PENERIMAAN Then
                                    CMdTerima = CMdTerima & "" & KEY_HEADER & "" & FieldT02 & "" & Row_.Cells("Column8").Value & "" & KDMODULE & "" & varSPK & "" & MySqlHelper.EscapeString(Row_.Cells("Column2").Text) & ""
                                End If
                            ElseIf JnsKodeA = con_AWAL Then
                                strSQL = " update " & KEY_HEADER & "" & FieldT02 & "" & cKode1 & "" & kodeA & "" & NamaA & "" & Jumlah & "" & cNama1 & "" & JumlahA & "" & sat & "" & Harga & "" & Row_.Cells("Column11").Value
                                strSQL = "" & strSQL & "" & KDMODULE & "" & varMax & "" & Urt_ & ""
                                If CMdEdit = "" Then
                                    CMdEdit = strSQL
                                Else
                                    CMdEdit = CMdEdit & "" & strSQL
                                End If
                                If Me.CBoJenis.Text.ToLower = KET_PENERIMAAN Then
                                    ' For updated receipt rows only the change is applied.
                                    ' Example: Column8 = 12 against an old Column11 = 10
                                    ' contributes 2.
                                    CMdTerima = CMdTerima & "" & KEY_HEADER & "" & FieldT02 & "" & (Jumlah - Row_.Cells("Column11").Value) & "" & KDMODULE & "" & varSPK & "" & MySqlHelper.EscapeString(Row_.Cells("Column2").Text) & ""
                                End If
                            End If
                        End If
                    Next
                    If CMdAdd <> "" Then
                        CMdAdd = "" & CMdAdd & ""
                    End If
                    If CMdAdd <> "" Or CMdEdit <> "" Then
                        ' Updates come first, then additions, then receipt adjustments, all sent
                        ' in a single ExecuteNonQuery.
                        CMdAdd = CMdEdit & "" & CMdAdd & "" & CMdTerima
                        CMD = New MySqlCommand(CMdAdd, Con1)
                        CMD.ExecuteNonQuery()
                    End If
                End If

                ' For new records, every row with positive Column9 and a Column1 code calls
                ' StokUpd twice, with +Column9 for the Column1 code and −Column9 for cNo.
                If cOpt = adNew Then
                    For Each row_ As UltraGridRow In GridSM.Rows
                        'call Stock Produksi
                        If row_.Cells("Column9").Value > 0 And row_.Cells("Column1").Text <> "" Then
                            cls.StokUpd(KDMODULE, row_.Cells("Column1").Text, row_.Cells("Column3").Text, row_.Cells("Column5").Text, row_.Cells("Column7").Text, row_.Cells("Column10").Value, row_.Cells("Column9").Value)
                            cls.StokUpd(KDMODULE, cNo, row_.Cells("Column3").Text, row_.Cells("Column5").Text, row_.Cells("Column7").Text, row_.Cells("Column10").Value, -row_.Cells("Column9").Value)
                        End If
                    Next
                    MessageBox.Show(TBoxCons.Text.Trim & " berhasil di input dgn Nomor Bukti " & varMax & "")
                Else
                    ' On edit, KOLOM_HIDDEN rows call StokUpd with −Column11 for Column1 and
                    ' +Column11 for cNo. KodeA rows apply the new Column9 and reverse the old
                    ' Column11. Old 10 and new 15 nets +5 for Column1 and −5 for cNo.
                    For Each row_ As UltraGridRow In GridSM.Rows
                        If row_.Cells("Column1").Text.Trim <> "" And row_.Cells("Column9").Value > 0 Then
                            'call untuk Stock Produksi
                            If row_.Cells("KOLOM_HIDDEN").Value = con_AWAL Then
                                cls.StokUpd(KDMODULE, row_.Cells("Column1").Text, row_.Cells("Column3").Text, row_.Cells("Column5").Text, row_.Cells("Column7").Text, row_.Cells("Column10").Value, -row_.Cells("Column11").Value)
                                cls.StokUpd(KDMODULE, cNo, row_.Cells("Column3").Text, row_.Cells("Column5").Text, row_.Cells("Column7").Text, row_.Cells("Column10").Value, row_.Cells("Column11").Value)
                            ElseIf row_.Cells("KodeA").Value = con_AWAL Then
                                cls.StokUpd(KDMODULE, row_.Cells("Column1").Text, row_.Cells("Column3").Text, row_.Cells("Column5").Text, row_.Cells("Column7").Text, row_.Cells("Column10").Value, row_.Cells("Column9").Value)
                                cls.StokUpd(KDMODULE, cNo, row_.Cells("Column3").Text, row_.Cells("Column5").Text, row_.Cells("Column7").Text, row_.Cells("Column10").Value, -row_.Cells("Column9").Value)
                                cls.StokUpd(KDMODULE, row_.Cells("Column1").Text, row_.Cells("Column3").Text, row_.Cells("Column5").Text, row_.Cells("Column7").Text, row_.Cells("Column10").Value, -row_.Cells("Column11").Value)
                                cls.StokUpd(KDMODULE, cNo, row_.Cells("Column3").Text, row_.Cells("Column5").Text, row_.Cells("Column7").Text, row_.Cells("Column10").Value, row_.Cells("Column11").Value)
                            End If
                        End If
                    Next

                    MessageBox.Show(TBoxCons.Text.Trim & " berhasil di input dgn Nomor Bukti " & varMax & "")
                End If

            Catch ex As Exception
                ' Any failure after the connection opens shows this message. Execution then
                ' continues to close the connection and clear the form.
                MessageBox.Show("saving error : " & ex.Message)
            End Try
            Con1.Close()
            Me.Cursor = Cursors.Default
            ' PClear runs after both success and a caught error, so the form is reset either way.
            PClear()
        End If
        ' Also reached when validation fails, restoring the cursor set at the start.
        Me.Cursor = Cursors.Default
    End Sub

End Class
