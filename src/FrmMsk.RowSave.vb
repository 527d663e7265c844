' Saves one row of GridMasuk with its receipt header to MySQL, then updates stock and marks the
' row as saved. PSavedBaris checks the period and the required header fields, looks up the
' location code and source group, and builds one SQL text. That text holds a header insert for a
' new receipt or an update of only the changed header fields, plus a detail insert or update, and
' for "masuk lain" and "masuk retur" an adjustment of ygharus. Only when that text runs without
' error does it call StokUpd, copy the header into the F* fields and store the saved values in
' cells 13 to 18, which the next save of the same receipt and row reads back.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win

Partial Public Class FrmMsk
    Inherits Form

    ' The row save: new-receipt flag with the number kept, statement text, the filters of the
    ' source lists, the number's kind, the date format of the SQL, its connection, and the header
    ' as last saved.
    Dim IsUpd As Boolean = True, FNoMKSJ As String = ""
    ''' <summary>
    ''' Scratch buffer for SQL fragments; it is reset before the header text and again before the
    ''' detail text is built.
    ''' </summary>
    Dim SimpanBarang As String
    Dim DtTokoFilter As New DataTable, DtLokasiFilter As New DataTable
    ''' <summary>
    ''' JenisTra is passed to F_Generate when a new number is drawn; MyFormatTgl formats every date
    ''' written to SQL and is also used to compare the picker date with FTglMKSJ.
    ''' </summary>
    Dim JenisTra As String = "", MyFormatTgl As String = "yyyy-MM-dd"
    ''' <summary>
    ''' A new connection is made on each save that has SQL to run, and it is closed right after the
    ''' command.
    ''' </summary>
    Dim CMysql As MySqlConnection
    Dim CMysqlCmd As MySqlCommand
    ''' <summary>
    ''' Header values as of the last successful save; PSavedBaris compares the date, surat jalan and
    ''' catatan against them so an existing receipt's update sets only the fields that changed.
    ''' </summary>
    Dim FTglMKSJ As Date
    Dim FSuratJalan, FCatatan, FJenisMKSJ, FKodeSumMKSJ, FGrupMKSJ, FDariMKSJ, FNoSjMKSJ As String
    ''' <summary>
    ''' Re-reads Now on every access, so the header and detail stamps of one save can differ if the
    ''' clock ticks between them.
    ''' </summary>
    ReadOnly Property MyTglJam As String
        Get
            Return Now.ToString("yyyy-MM-dd HH:mm:ss")
        End Get
    End Property

    ''' <summary>
    ''' intbaris is the grid row index. The method does nothing persistent unless every validation
    ''' passes and the SQL command succeeds.
    ''' </summary>
    Public Sub PSavedBaris(ByVal intbaris As Integer)
        Me.Cursor = Cursors.WaitCursor
        ' Becomes True only after ExecuteNonQuery returns; it gates every stock and grid change
        ' below.
        Dim HapusProduk As Boolean
        Dim BolHasil As Boolean = True
        ' Commits any pending cell edit so the cell values read below are current.
        GridMasuk.UpdateData()
        Dim Tra As New WELTEVIKTra
        ' A date outside the open period aborts before any field is validated.
        If Tra.F_Period(DtpTgl.Value) <> Periode_ Then
            MessageBox.Show(MSG0001 & DtpTgl.Value.ToString(MyFormatTgl) & MSG0002)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' All checks run, so every missing field gets its error mark in one pass; BolHasil records
        ' whether any failed.
        If CBoJenis.Text.Trim = "" Then
            ErrProv.SetError(CBoJenis, MSG8044)
            BolHasil = False
        End If
        If CboLokasi.Text.Trim = "" Then
            ErrProv.SetError(CboLokasi, MSG8048)
            BolHasil = False
        End If

        If CBoDari.Text.Trim = "" Then
            ErrProv.SetError(CBoDari, MSG8064)
            BolHasil = False
        End If
        ' For a receipt not yet saved, the number box must still equal FNoMKSJ; a mismatch is
        ' reported on the date picker.
        If IsUpd = True And TBoxNo.Text.Trim <> FNoMKSJ.Trim Then
            ErrProv.SetError(DtpTgl, MSG8068)
            BolHasil = False
        End If
        If BolHasil = True Then
            Dim NoBaru As Integer
            Dim NoSjBaru As Integer = 0
            ' A non-numeric TBoxNo1 leaves NoSjBaru at 0; that 0 is then saved in the header and
            ' used as the ygharus idtransaksi.
            Try
                NoSjBaru = Integer.Parse(TBoxNo1.Text)
            Catch ex As Exception
            End Try
            SimpanBarang = ""
            Dim TglSimpan As String = DtpTgl.Value.ToString(MyFormatTgl)
            Dim KodeLokasi As String = ""
            For Each r As DataRow In DtLokasi.Rows
                If r(1).ToString.Trim = CboLokasi.Text.Trim Then
                    ' If no location name matches, KodeLokasi stays empty and is still saved and
                    ' used for stock.
                    KodeLokasi = r(0)
                    Exit For
                End If
            Next
            Dim Grupnya As String = ""
            Dim JenisDari As String = "semua"
            ' Grupnya comes from the first matching row: column 2 for "semua", column 0 otherwise.
            ' An unknown source keeps JenisDari at "semua" with an empty group.
            Select Case CBoDari1.Text.Trim.ToLower
                Case "semua"
                    JenisDari = "semua"
                    For Each rDari As DataRow In DtTokoFilter.Select("grupkode='" & CBoDari.Text.Trim & "'", "grupkode")
                        Grupnya = rDari(2)
                        Exit For
                    Next
                Case "lokasi"
                    JenisDari = "lokasi"
                    For Each rDari As DataRow In DtLokasiFilter.Select("grupkode='" & CBoDari.Text.Trim & "'", "grupkode")
                        Grupnya = rDari(0)
                        Exit For
                    Next
                Case "konso"
                    JenisDari = "konso"
                    For Each rDari As DataRow In DtLokasi.Select("grupkode='" & CBoDari.Text.Trim & "'", "grupkode")
                        Grupnya = rDari(0)
                        Exit For
                    Next
            End Select
            ' A row with a name must have a non-empty result from FTampilProduk for its cell 3
            ' text, otherwise the save stops with a message.
            If GridMasuk.Rows(intbaris).Cells(1).Value <> "" Then
                If FTampilProduk(GridMasuk.Rows(intbaris).Cells(3).Text, "pesan").Trim = "" Then
                    MessageBox.Show(MSG0007 & GridMasuk.Rows(intbaris).Cells(2).Text & MSG0004)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            Dim SqlSimpan As String = ""
            Dim ProdID As String = GridMasuk.Rows(intbaris).Cells(0).Value
            Dim ProdNama As String = GridMasuk.Rows(intbaris).Cells(1).Text
            Dim QtySjM As Decimal = GridMasuk.Rows(intbaris).Cells(2).Value
            Dim QtySjK As Decimal = GridMasuk.Rows(intbaris).Cells(3).Value
            Dim ProdKode As String = GridMasuk.Rows(intbaris).Cells(4).Text
            Dim ProdSatuan As String = GridMasuk.Rows(intbaris).Cells(5).Text
            Dim ProdStatus As Short = GridMasuk.Rows(intbaris).Cells(6).Value
            Dim ProdJenis As Short = GridMasuk.Rows(intbaris).Cells(7).Value
            Dim ProdKategori As Short = GridMasuk.Rows(intbaris).Cells(8).Value
            Dim QtyBeliRp As Decimal = GridMasuk.Rows(intbaris).Cells(9).Value
            Dim QtyLabaRp As Decimal = GridMasuk.Rows(intbaris).Cells(10).Value


            ' Rows without an id, code or unit, or with a quantity of zero or less, build no SQL,
            ' so HapusProduk stays False and the row is silently left unsaved.
            If ProdID.Trim <> "" And QtySjM > 0 And QtySjM > 0 And ProdKode.Trim <> "" And ProdSatuan.Trim <> "" Then
                If IsUpd Then
                    ' A new receipt draws its number here; a result of 0 means generation failed,
                    ' and the save stops before any SQL runs.
                    NoBaru = Tra.F_Generate(KodeCabang, JenisTra)
                    If NoBaru = 0 Then
                        MessageBox.Show("Kode Gagal Diupdate")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    NoBaru = Integer.Parse(TBoxNo.Text)
                End If
                SimpanBarang = ""
                If IsUpd Then
                    SimpanBarang = "insert into pbj"
                    SimpanBarang += " values('" & Ps_User & "','" & MyTglJam & "','" & KodeCabang & "'," & NoBaru & ",'" & TglSimpan & "','" & MySqlHelper.EscapeString(CBoJenis.Text) & "'," & NoSjBaru & ",'" & JenisDari & "','" & MySqlHelper.EscapeString(Grupnya) & "','" & MySqlHelper.EscapeString(KodeLokasi) & "','" & MySqlHelper.EscapeString(TBoxSj.Text) & "','" & MySqlHelper.EscapeString(TBoxKet.Text) & "','" & MySqlHelper.EscapeString(TBoxSPK.Text) & "');"
                Else
                    ' Only changed header fields are added. For example, if only the note changed,
                    ' the result is "update pbj set tgladm=...,tglupd=...,catatan='x' where
                    ' idinvent=... and idtransaksi=N;". If nothing changed, no header statement is
                    ' produced.
                    If DtpTgl.Value.ToString(MyFormatTgl) <> FTglMKSJ.ToString(MyFormatTgl) Then
                        If SimpanBarang.Trim = "" Then
                            SimpanBarang = "tgl='" & TglSimpan & "'"
                        Else
                            SimpanBarang += ",tgl='" & TglSimpan & "'"
                        End If
                    End If
                    If TBoxSj.Text.Trim <> FSuratJalan Then
                        If SimpanBarang.Trim = "" Then
                            SimpanBarang = "suratjalan='" & MySqlHelper.EscapeString(TBoxSj.Text.Trim) & "'"
                        Else
                            SimpanBarang += ",suratjalan='" & MySqlHelper.EscapeString(TBoxSj.Text.Trim) & "'"
                        End If
                    End If
                    If TBoxKet.Text <> FCatatan Then
                        If SimpanBarang.Trim = "" Then
                            SimpanBarang = "catatan='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                        Else
                            SimpanBarang += ",catatan='" & MySqlHelper.EscapeString(TBoxKet.Text) & "'"
                        End If
                    End If
                    If SimpanBarang.Trim <> "" Then
                        SimpanBarang = "tgladm='" & Ps_User & "',tglupd='" & MyTglJam & "'," & SimpanBarang
                        SimpanBarang = "update pbj set " & SimpanBarang & " where idinvent='" & KodeCabang & "' and idtransaksi=" & NoBaru & ";"
                    End If
                End If

                ' The header statement, possibly empty, goes first; the detail statements are
                ' appended to it, and everything runs as one command text.
                SqlSimpan = SimpanBarang
                SimpanBarang = ""
                ' Status 1 marks a row that has not been stored yet and gets an insert. Jenis 0
                ' marks a stored row that is updated by kategori. A row in neither state adds no
                ' detail SQL.
                If ProdStatus = 1 Then
                    SimpanBarang = "insert into pbjdet"
                    SimpanBarang += " values('" & Ps_User & "','" & MyTglJam & "','" & KodeCabang & "','" & NoBaru & "','" & MySqlHelper.EscapeString(ProdID) & "','" & MySqlHelper.EscapeString(ProdNama) & "'," & QtySjM & ",'" & MySqlHelper.EscapeString(ProdKode) & "'," & QtySjK & ",'" & MySqlHelper.EscapeString(ProdSatuan) & "'," & QtyBeliRp & "," & QtyLabaRp & "," & ProdKategori & ");"
                    SqlSimpan += SimpanBarang
                    If CBoJenis.Text.ToLower = "masuk lain" Or CBoJenis.Text.ToLower = "masuk retur" Then
                        ' For a new row, the whole received quantity is taken off the matching
                        ' ygharus line.
                        SqlSimpan = SqlSimpan & "update ygharus set tgladm='" & Ps_User & "',tglupd='" & MyTglJam & "',nilai=nilai-" & QtySjM & " where idtoko='" & KodeCabang & "' and idtransaksi=" & NoSjBaru & " and idproduk='" & MySqlHelper.EscapeString(ProdID) & "';"
                    End If
                ElseIf ProdJenis = 0 Then
                    SimpanBarang = "tgladm='" & Ps_User & "',tglupd='" & MyTglJam & "',idproduk='" & MySqlHelper.EscapeString(ProdID) & "',nama='" & MySqlHelper.EscapeString(ProdNama) & "',qtymasuk=" & QtySjM & ",kode='" & MySqlHelper.EscapeString(ProdKode) & "',qtykonversi=" & QtySjK & ",satuan='" & MySqlHelper.EscapeString(ProdSatuan) & "',hargabeli=" & QtyBeliRp & ",nilai=" & QtyLabaRp
                    SimpanBarang = "update pbjdet set " & SimpanBarang & " where idinvent='" & KodeCabang & "' and idtransaksi=" & NoBaru & " and kategori=" & ProdKategori & ";"
                    SqlSimpan += SimpanBarang
                    If CBoJenis.Text.ToLower = "masuk lain" Or CBoJenis.Text.ToLower = "masuk retur" Then
                        ' For an edited row, only the change since the last save is applied, using
                        ' cell 15 as the quantity saved before. For example, 5 saved and 8 now
                        ' takes 3 off nilai, while 5 saved and 3 now adds 2 back.
                        SqlSimpan = SqlSimpan & "update ygharus set tgladm='" & Ps_User & "',tglupd='" & MyTglJam & "',nilai=nilai-" & (QtySjM - GridMasuk.Rows(intbaris).Cells(15).Value) & " where idtoko='" & KodeCabang & "' and idtransaksi=" & NoSjBaru & " and idproduk='" & MySqlHelper.EscapeString(ProdID) & "';"
                    End If
                End If

                If SqlSimpan <> "" Then
                    CMysql = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                    Try
                        CMysql.Open()
                        CMysqlCmd = New MySqlCommand(SqlSimpan, CMysql)
                        ' Any exception shows the MySQL message and leaves HapusProduk False, so
                        ' stock and grid stay unchanged; the connection is closed in either case.
                        Dim Hasil As Integer = CMysqlCmd.ExecuteNonQuery
                        HapusProduk = True
                    Catch ex As Exception
                        MessageBox.Show("Pesan Kesalahan Mysql:" & ex.Message)
                    End Try
                    CMysql.Close()
                End If
            End If

            If HapusProduk Then

                If ProdStatus = 1 Then
                    ' A newly stored row adds its full quantity to stock at the resolved location.
                    Tra.StokUpd(KodeCabang, KodeLokasi, ProdID, ProdNama, ProdSatuan, QtyLabaRp, QtySjM)
                ElseIf ProdJenis = 0 Then
                    ' An edited row first removes the previously saved product and quantity (cells
                    ' 16, 17, 18 and 15), then adds the current product and quantity. For example,
                    ' 5 of A saved and now 8 of B gives -5 for A and +8 for B.
                    Tra.StokUpd(KodeCabang, KodeLokasi, GridMasuk.Rows(intbaris).Cells(16).Text, GridMasuk.Rows(intbaris).Cells(17).Text, GridMasuk.Rows(intbaris).Cells(5).Text, GridMasuk.Rows(intbaris).Cells(18).Value, -GridMasuk.Rows(intbaris).Cells(15).Value)
                    Tra.StokUpd(KodeCabang, KodeLokasi, GridMasuk.Rows(intbaris).Cells(0).Text, GridMasuk.Rows(intbaris).Cells(1).Text, GridMasuk.Rows(intbaris).Cells(5).Text, GridMasuk.Rows(intbaris).Cells(10).Value, GridMasuk.Rows(intbaris).Cells(2).Value)
                End If
                ' From now on this receipt counts as saved: later rows take the update path with
                ' this number, and the check on TBoxNo against FNoMKSJ compares against it.
                IsUpd = False
                TBoxNo.Text = NoBaru
                FNoMKSJ = NoBaru
                FTglMKSJ = DtpTgl.Value
                FJenisMKSJ = CBoJenis.Text
                FKodeSumMKSJ = KodeLokasi
                FGrupMKSJ = Grupnya
                FDariMKSJ = JenisDari
                FNoSjMKSJ = NoSjBaru
                FSuratJalan = TBoxSj.Text
                FCatatan = TBoxKet.Text
                If (CBoJenis.Text.ToLower = "masuk lain" Or CBoJenis.Text.ToLower = "masuk retur") Then
                    Try
                        GridMasuk.Rows(intbaris).Cells(11).Value += GridMasuk.Rows(intbaris).Cells(10).Value - GridMasuk.Rows(intbaris).Cells(12).Value
                        GridMasuk.Rows(intbaris).Cells(10).Value = GridMasuk.Rows(intbaris).Cells(2).Value * GridMasuk.Rows(intbaris).Cells(4).Value
                    Catch ex As Exception
                    End Try
                End If
                ' Setting cell 6 to 0 and cell 7 to its text makes the next save of this row take
                ' the update branch instead of the insert branch.
                GridMasuk.Rows(intbaris).Cells(13).Value = 1
                GridMasuk.Rows(intbaris).Cells(3).Value = 0
                GridMasuk.Rows(intbaris).Cells(4).Value = GridMasuk.Rows(intbaris).Cells(3).Text
                GridMasuk.Rows(intbaris).Cells(6).Value = 0
                GridMasuk.Rows(intbaris).Cells(7).Value = GridMasuk.Rows(intbaris).Cells(6).Text
                GridMasuk.Rows(intbaris).Cells(14).Value = GridMasuk.Rows(intbaris).Cells(13).Value
                ' Cells 15 to 18 keep the saved quantity, id, name and value, which the next save
                ' uses for its ygharus difference and its stock reversal.
                GridMasuk.Rows(intbaris).Cells(15).Value = GridMasuk.Rows(intbaris).Cells(2).Value
                GridMasuk.Rows(intbaris).Cells(16).Value = GridMasuk.Rows(intbaris).Cells(0).Text
                GridMasuk.Rows(intbaris).Cells(17).Value = GridMasuk.Rows(intbaris).Cells(1).Text
                GridMasuk.Rows(intbaris).Cells(18).Value = GridMasuk.Rows(intbaris).Cells(10).Value
                GridMasuk.UpdateData()
                CboLokasi.Enabled = True
                CBoJenis.Enabled = True
                CBoDari.Enabled = True
                CBoDari1.Enabled = True
                TBoxNo1.Enabled = True
                Dim CekAdmDet As Boolean = False
                Dim RCekadmdet2 As DataRow
                ' Toolbar tool 3 is enabled only if no row in DTMasuk has tgladm 'system'.
                For Each RCekadmdet2 In DTMasuk.Select("tgladm='system'", "tgladm")
                    CekAdmDet = True
                    Exit For
                Next
                If CekAdmDet = False Then
                    TBarMgr.Tools(3).SharedProps.Enabled = True
                End If
            End If
        End If
        ' Reached both after a validation failure and after a save; the early exits above reset
        ' the cursor on their own.
        Me.Cursor = Cursors.Default
    End Sub
End Class
