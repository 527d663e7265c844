' Previews a report of po_r records and their detail lines for a range of numbers typed into two
' text boxes. Each box can be filled from FrmBrowse by right click or the End key. On Enter,
' CekKode checks the box against po_r, and a valid first number is copied into the second box.
' BtnPreview_Click runs one joined query and copies every reader row into the cerdetP table of a
' DSBeli dataset by column position. It adds an amount in words built by KonvertInd and
' RatusanInd, then shows RptFrmPORPrint in CRptV. The public fields strpes, strcons and intfprint
' are read here but never assigned in this class.
Imports MySql.Data.MySqlClient

Public Class FrmPORPrint
    ''' <summary>
    ''' Cn1 supplies a new MySQL connection on each F_con call; KnT1 supplies the prefix text from
    ''' F_formcode.
    ''' </summary>
    Dim Cn1 As New WELTEVIK
    Dim KnT1 As New WELTEVIKTra
    ''' <summary>
    ''' strpes is the error text placed on TBoxNo1 when the range is reversed; strcons is passed to
    ''' the report as the crsnama parameter.
    ''' </summary>
    Public strpes, strcons As String
    ''' <summary>
    ''' When intfprint is 0 the viewer shows its print and export buttons; any other value hides
    ''' both.
    ''' </summary>
    Public intfprint As Integer

    Private Sub FrmPORPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmPORPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form keeps a height of 628 and caps its width at 879 while the MDI parent is at
        ' least 884 wide, e.g. a parent 800 wide gives an 800 x 628 form.
        Dim mdiku As FrmMain = Me.MdiParent
        If mdiku.Width >= 884 Then
            Me.Size = New Size(879, 628)
        Else
            Me.Size = New Size(mdiku.Width, 628)
        End If
        TTips.SetToolTip(TBoxNo1, "doubleclik untuk browsing database")
        TTips.SetToolTip(TBoxNo2, "doubleclik untuk browsing database")

    End Sub

    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Any height other than 95 counts as collapsed and is expanded to 95; the viewer's top
        ' padding moves with it so the report stays clear of the group box.
        If UltraGroupBox1.Height = 95 Then
            UltraGroupBox1.Height = 90
            LblMin.Text = "v"
            CRptV.DockPadding.Top = 5
        Else
            LblMin.Text = "^"
            UltraGroupBox1.Height = 95
            CRptV.DockPadding.Top = 96
        End If

    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The browse dialog starts from the current text and its return value replaces the box
            ' text.
            TBoxNo1.Text = FrmBrowse.FBrw("no", TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Windows.Forms.Keys.End Then
            TBoxNo1.Text = FrmBrowse.FBrw("no", TBoxNo1.Text)
        End If

        ' Enter validates. An unknown number clears the box and keeps the focus
        ' there. A known one is copied into the second box, so a single request is the default
        ' range.
        If e.KeyCode = Keys.Enter Then
            ' A blank box skips the check and only moves the focus on, leaving the second box
            ' unchanged.
            If TBoxNo1.Text.Trim <> "" Then
                If Not CekKode(TBoxNo1.Text) Then
                    ErrProv.SetError(TBoxNo1, "Tidak Ada Nomor Pembelian Tsb.")
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                End If
                ErrProv.SetError(TBoxNo1, "")
                TBoxNo2.Text = TBoxNo1.Text
            End If
            TBoxNo2.Focus()
        End If

    End Sub

    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo2.Text = FrmBrowse.FBrw("no", TBoxNo2.Text)
        End If
    End Sub

    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Windows.Forms.Keys.End Then
            TBoxNo2.Text = FrmBrowse.FBrw("no", TBoxNo2.Text)
        End If

        ' Same check as the first box, but nothing is copied; a valid or blank number moves the
        ' focus to the preview button.
        If e.KeyCode = Keys.Enter Then
            If TBoxNo2.Text.Trim <> "" Then
                If Not CekKode(TBoxNo2.Text) Then
                    ErrProv.SetError(TBoxNo2, "Tidak Ada Nomor Pembelian Tsb.")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                End If
                ErrProv.SetError(TBoxNo2, "")
            End If
            BtnPreview.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Counts po_r rows whose trnomor equals kd and returns True only for a count above zero. A
    ''' connection or query error is shown in a message box and leaves Ada at 0, so the number is
    ''' then treated as unknown.
    ''' </summary>
    Private Function CekKode(ByVal kd As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim Cn2 As New MySqlConnection
        ' Each call opens its own connection, and it is closed after the Try block whether or not
        ' the query failed.
        Cn2 = Cn1.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim SqlStr As String
        Dim Ada As Integer
        Ada = 0
        CekKode = False
        ' Only the schema name is concatenated; the number itself goes in as the @kd parameter.
        SqlStr = "Select count(*) as ada from " & SvrDB_ & ".po_r where trnomor=@kd"

        Try
            Cn2.Open()
            Dim Cmd As New MySqlCommand(SqlStr, Cn2)
            Cmd.Parameters.AddWithValue("@kd", kd)
            Dim Dr1 As MySqlDataReader
            Dr1 = Cmd.ExecuteReader

            Do While Dr1.Read
                Ada = IIf(IsDBNull(Dr1.Item("ada")), 0, Dr1.Item("ada"))
            Loop
            Dr1.Close()
        Catch myerror As Exception
            MessageBox.Show("Kesalahan Pada pembentukan Koneksi=>" & myerror.Message)
        End Try
        Cn2.Close()

        If Ada > 0 Then
            CekKode = True
        End If

        Me.Cursor = Cursors.Default
    End Function

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click

        ' The numbers are compared as text, so "10" counts as lower than "9". A blank second box
        ' fails this check whenever the first box holds any text.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If

        Dim Cn2 As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim SqlStr As String = ""
        Cn2 = Cn1.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim rds1 As New DSBeli
        Dim rptku1 As RptFrmPORPrint

        Try
            Cn2.Open()

            ' This branch runs only when the first box is blank, and then every po_r record is
            ' listed.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                SqlStr = " Select a.trnomor,a.trtanggal as narpor, c.supnama,c.supalamat,c.supalmkota,a.purnomor," & _
                "a.pursupnomor,a.purprsnomor,prs.prsnama,a.purpptnomor,ptt.pttnama,a.purpbrnomor,pbr.pbrnama,f.msanama,a.purmsanomor," & _
                "o.personalname,e.supnamateknik,e.suptlp,u.oporderno,b.pur2brgkode,d.brgnama, b.pur2jumlah, e.supfax,d.brgsatuan," & _
                "b.pur2hrgsatuan, d.brgjmlstok, b.pur2hargaM, b.pur2disc1, b.pur2disc2, a.trkd2nilai, b.pur2sisahari,b.pur2keterangan as pesan"
                ' po_rd2 is left-joined, but the inner join to brg on b.pur2brgkode drops requests
                ' that have no lines. Only po_r is qualified with SvrDB_; the other tables
                ' resolve in the connection's default database.
                SqlStr = SqlStr & " From " & SvrDB_ & ".po_r a left join po_rd2 b on a.trnomor = b.pur2porr join sup c on c.supkode = a.pursupnomor" & _
                " left join brgd3sup e on e.supkode = b.pur2brgsup and e.brgkode = b.pur2brgkode" & _
                " join brg d on d.brgkode=b.pur2brgkode left join prs on prs.prskode = a.purprsnomor left join " & _
                "pttd1 on pttd1.pttkode = a.purpptnomor left join pttd2 ptt on ptt.pttkode = pttd1.pttkode and " & _
                "ptt.prskode = a.purprsnomor left join pbr on pbr.pbrkode = a.purpbrnomor left join " & _
                "mesin f on f.msakode = a.purmsanomor left join l_personal o on o.personalnip = a.purpengguna " & _
                "left join orderpembelianh u on u.nopor = a.pur2nomor Order By a.trnomor, b.pur2brgkode Asc"
            Else
                ' BETWEEN includes both ends, so equal boxes print a single record.
                SqlStr = " Select a.trnomor,a.trtanggal as narpor, c.supnama,c.supalamat,c.supalmkota,a.purnomor," & _
                "a.pursupnomor,a.purprsnomor,prs.prsnama,a.purpptnomor,ptt.pttnama,a.purpbrnomor,pbr.pbrnama,f.msanama,a.purmsanomor," & _
                "o.personalname,e.supnamateknik,e.suptlp,u.oporderno,b.pur2brgkode,d.brgnama, b.pur2jumlah, e.supfax,d.brgsatuan," & _
                "b.pur2hrgsatuan, d.brgjmlstok, b.pur2hargaM, b.pur2disc1, b.pur2disc2, a.trkd2nilai, b.pur2sisahari,b.pur2keterangan as pesan"
                SqlStr = SqlStr & " From " & SvrDB_ & ".po_r a left join po_rd2 b on a.trnomor = b.pur2porr join sup c on c.supkode = a.pursupnomor" & _
                " left join brgd3sup e on e.supkode = b.pur2brgsup and e.brgkode = b.pur2brgkode" & _
                " join brg d on d.brgkode=b.pur2brgkode left join prs on prs.prskode = a.purprsnomor left join " & _
                "pttd1 on pttd1.pttkode = a.purpptnomor left join pttd2 ptt on ptt.pttkode = pttd1.pttkode and " & _
                "ptt.prskode = a.purprsnomor left join pbr on pbr.pbrkode = a.purpbrnomor left join " & _
                "mesin f on f.msakode = a.purmsanomor left join l_personal o on o.personalnip = a.purpengguna " & _
                "left join orderpembelianh u on u.nopor = a.pur2nomor where a.trnomor between @no1 And @no2" & _
                " Order By a.trnomor, b.pur2brgkode Asc"
            End If

            Dim Cmd As New MySqlCommand(SqlStr, Cn2)
            ' Both parameters are added in either branch; the unfiltered query simply does not use
            ' them.
            Cmd.Parameters.AddWithValue("@no1", TBoxNo1.Text)
            Cmd.Parameters.AddWithValue("@no2", TBoxNo2.Text)
            Dim Dr1 As MySqlDataReader
            Dr1 = Cmd.ExecuteReader

            rds1.Tables("cerdetP").Clear()
            ' The text returned by F_formcode("3") is put in front of trkd2nilai in column 237 of
            ' every row.
            Dim f_codecurr As String = KnT1.F_formcode("3")
            Dim oldnomor As String = ""
            Dim nomor As Long
            Dim nomor2 As Long

            Do While Dr1.Read
                Dim BarisBaru As DataRow = rds1.Tables("cerdetP").NewRow
                ' Columns are set by ordinal position, so reordering the cerdetP columns in DSBeli
                ' changes where each value lands. Null text becomes "" and null numbers become 0.
                BarisBaru(226) = IIf(IsDBNull(Dr1.Item("trnomor")), "", Dr1.Item("trnomor"))
                BarisBaru(225) = Dr1.Item("narpor")
                BarisBaru(227) = IIf(IsDBNull(Dr1.Item("supnama")), "", Dr1.Item("supnama"))
                Dim strcbngalmt As String = IIf(IsDBNull(Dr1.Item("supalamat")), "", Dr1.Item("supalamat"))
                Dim strcbngkota As String = IIf(IsDBNull(Dr1.Item("supalmkota")), "", Dr1.Item("supalmkota"))
                Dim strcbngtlp As String = IIf(IsDBNull(Dr1.Item("suptlp")), "", Dr1.Item("suptlp"))
                Dim strcbngnama As String = IIf(IsDBNull(Dr1.Item("supnamateknik")), "", Dr1.Item("supnamateknik"))
                Dim strcbngfax As String = IIf(IsDBNull(Dr1.Item("supfax")), "", Dr1.Item("supfax"))
                ' Empty parts still keep their separators, e.g. a supplier with no address data
                ' gives ", , Telp : , Kontak : , Fax : ".
                BarisBaru(228) = strcbngalmt & ", " & strcbngkota & ", Telp : " & strcbngtlp & ", Kontak : " & strcbngnama & ", Fax : " & strcbngfax
                BarisBaru(230) = IIf(IsDBNull(Dr1.Item("prsnama")), "", Dr1.Item("prsnama"))
                BarisBaru(231) = IIf(IsDBNull(Dr1.Item("pttnama")), "", Dr1.Item("pttnama"))
                BarisBaru(232) = IIf(IsDBNull(Dr1.Item("pbrnama")), "", Dr1.Item("pbrnama"))
                BarisBaru(22) = IIf(IsDBNull(Dr1.Item("pur2jumlah")), 0, Dr1.Item("pur2jumlah")) 'pur2jumlah
                BarisBaru(24) = IIf(IsDBNull(Dr1.Item("pur2sisahari")), "", Dr1.Item("pur2sisahari"))
                BarisBaru(25) = IIf(IsDBNull(Dr1.Item("brgjmlstok")), 0, Dr1.Item("brgjmlstok")) 'stok
                BarisBaru(27) = IIf(IsDBNull(Dr1.Item("pur2hrgsatuan")), 0, Dr1.Item("pur2hrgsatuan")) 'hrgsatuan
                ' Column 26 is unit price times quantity, e.g. 2500 x 4 = 10000, so it must follow
                ' the assignments of columns 27 and 22.
                BarisBaru(26) = BarisBaru(27) * BarisBaru(22)
                BarisBaru(29) = IIf(IsDBNull(Dr1.Item("pur2hargaM")), 0, Dr1.Item("pur2hargaM")) 'hrgM
                BarisBaru(31) = IIf(IsDBNull(Dr1.Item("pur2disc1")), 0, Dr1.Item("pur2disc1")) 'disc1
                BarisBaru(32) = IIf(IsDBNull(Dr1.Item("pur2disc2")), 0, Dr1.Item("pur2disc2")) 'disc2
                BarisBaru(33) = IIf(IsDBNull(Dr1.Item("brgsatuan")), 0, Dr1.Item("brgsatuan")) 'brgsatuan
                BarisBaru(237) = f_codecurr & IIf(IsDBNull(Dr1.Item("trkd2nilai")), "", Dr1.Item("trkd2nilai")) 'trkd2nilai
                ' Assigning to a Long rounds away any fraction, so the words never contain a Sen
                ' part here. Words are rebuilt only when the value differs from the previous row.
                ' Because nomor2 starts at 0, a first value of 0 leaves oldnomor empty.
                nomor = IIf(IsDBNull(Dr1("trkd2nilai")), 0, Dr1("trkd2nilai"))
                If nomor <> nomor2 Then
                    nomor2 = nomor
                    oldnomor = KonvertInd(nomor2)
                End If
                BarisBaru(240) = oldnomor
                BarisBaru(241) = nomor2
                rds1.Tables("cerdetP").Rows.Add(BarisBaru)
            Loop
            Dr1.Close()

        Catch myerror As Exception
            ' Rows added before an error stay in the table, and the report below is still built
            ' and shown.
            MessageBox.Show(" Kesalahan Pada Mengelola Data =>" & myerror.Message)
        End Try
        Cn2.Close()

        rptku1 = New RptFrmPORPrint
        ' Month and day are zero-padded and so are the time parts, e.g. 7:05:09 prints as "070509".
        Dim strUser As String = "Dicetak tgl " & Ps_User.ToUpper.Trim & " (" & Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & " (" & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
        rptku1.SetDataSource(rds1)
        rptku1.SetParameterValue("strUser", strUser)
        rptku1.SetParameterValue("crsnama", strcons)

        CRptV.Visible = True
        SetReportSource(CRptV, rptku1)
        If intfprint = 0 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Spells an amount in Indonesian words followed by " Rupiah". Any digits after a comma or
    ''' period become Nilai and are spelled as Sen. The integer part is padded to 15 digits and read
    ''' as five three-digit groups, each spelled by RatusanInd with its scale word. For example,
    ''' 1250000 gives groups 000, 000, 001, 250, 000 and the text "Satu Juta Dua Ratus Lima Puluh
    ''' Ribu Rupiah".
    ''' </summary>
    Public Function KonvertInd(ByVal mNilai As Decimal) As String
        Dim Satuan() As String = {"Trilyun ", "Milyar ", "Juta ", "Ribu ", ""}
        Dim mTeks, mTeks1, mTeks2, mDesimal As String
        Dim n As Byte
        Dim Nilai As Decimal = 0

        mTeks = ""
        mTeks1 = ""
        mTeks2 = ""
        Dim PecahanRp As String = ""
        Try
            If InStr(CStr(mNilai), Chr(44)) <> 0 Then
                Nilai = CDec(Mid(CStr(mNilai), InStr(CStr(mNilai), Chr(44)) + 1))
                mNilai = AmbilSblmKoma(mNilai)
                PecahanRp = " Dan"
            ElseIf InStr(CStr(mNilai), Chr(46)) <> 0 Then
                Nilai = CDec(Mid(CStr(mNilai), InStr(CStr(mNilai), Chr(46)) + 1))
                mNilai = AmbilSblmKoma(mNilai)
                PecahanRp = " Dan "
            End If
            ' More than 15 integer digits cannot fit the five groups, so a fixed message replaces
            ' the words.
            If Len(CStr(mNilai)) > 15 Then
                mTeks1 = "Tidak Terhingga Bilangannya ...!!"
            Else
                mDesimal = Format(mNilai, New String("0"c, 15))
                ' n runs from 1 to 5 over the groups from trillions down to units; Satuan(n - 1)
                ' is that group's scale word, and all-zero groups are skipped.
                For n = 1 To 5
                    If Val(Mid(mDesimal, (n - 1) * 3 + 1, 3)) > 0 Then
                        mTeks1 &= RatusanInd(Mid(mDesimal, (n - 1) * 3 + 1, 3), n)
                        mTeks1 &= Satuan(n - 1)
                    End If
                Next
            End If

            ' A fraction longer than two digits gets the fixed message instead of words.
            If Len(CStr(Nilai)) > 2 Then
                mTeks2 = "Tidak Terhingga Bilangannya ...!!"
            Else
                mDesimal = Format(Nilai, New String("0"c, 15))
                For n = 1 To 5
                    If Val(Mid(mDesimal, (n - 1) * 3 + 1, 3)) > 0 Then
                        mTeks2 &= RatusanInd(Mid(mDesimal, (n - 1) * 3 + 1, 3), n)
                        mTeks2 &= Satuan(n - 1)
                    End If
                Next
            End If
            ' "Sen" is appended only for a nonzero fraction, joined to the integer words by
            ' PecahanRp.
            If Nilai <> 0 Then
                mTeks = mTeks1 & PecahanRp & mTeks2 & " Sen"
            Else
                mTeks = mTeks1
            End If
        Catch err As Exception
            MsgBox(err.Source & "; " & err.Message, MsgBoxStyle.Critical, "KonvertInd")
        End Try
        ' Zero, or an error raised before any words were built, still returns " Rupiah" with a
        ' leading space.
        KonvertInd = StrConv(Trim(mTeks), VbStrConv.ProperCase) & " Rupiah"
    End Function

    ''' <summary>
    ''' Spells one three-digit group by walking the hundreds, tens and units digits, adding place
    ''' words "Ratus" and "Puluh". A 1 in the hundreds gives "Seratus". A 1 in the tens reads the
    ''' next digit and skips it, so "115" gives "Seratus Lima Belas".
    ''' </summary>
    Public Function RatusanInd(ByVal Pecahan As String, ByVal Tingkat2 As Byte) As String
        Dim Angka() As String = {"Satu ", "Dua ", "Tiga ", "Empat ", "Lima ", _
                              "Enam ", "Tujuh ", "Delapan ", "Sembilan "}
        Dim Tingkat() As String = {"Ratus ", "Puluh ", ""}
        Dim Tykt As Integer
        Dim mTmp As String = ""

        Try
            Tykt = 1
            Do
                ' Val turns a non-digit character into 0, which adds nothing.
                Dim mAngka As Byte = CByte(Val(Mid(Pecahan, Tykt, 1)))
                If mAngka = 1 Then
                    If Tykt = 1 Then
                        mTmp = "Seratus "
                    ElseIf Tykt = 2 Then
                        Tykt = Tykt + 1
                        mAngka = CByte(Val(Mid(Pecahan, Tykt, 1)))
                        If mAngka = 0 Then
                            mTmp = mTmp & "Sepuluh "
                        ElseIf mAngka = 1 Then
                            mTmp = mTmp & "Sebelas "
                        Else
                            mTmp = mTmp & Angka(mAngka - 1) & "Belas "
                        End If
                    ElseIf Tingkat2 = 5 And Val(Pecahan) = 1 Then
                        mTmp = mTmp & "Seribu "
                    ElseIf Tingkat2 = 9 Or Tingkat2 = 6 Or Tingkat2 = 3 Or Tingkat2 = 2 Or Tingkat2 = 1 Or Val(Pecahan) = 1 Then
                        mTmp = mTmp & "Satu "
                    Else
                        mTmp = mTmp & "Seribu "
                    End If
                ElseIf mAngka <> 0 Then
                    ' Any other nonzero digit adds its word plus the place word for its position.
                    mTmp = mTmp & Angka(mAngka - 1) & Tingkat(Tykt - 1)
                End If
                Tykt = Tykt + 1
            Loop While Tykt <= 3

        Catch err As Exception
            MsgBox(err.Source & "; " & err.Message, MsgBoxStyle.Critical, "RatusanInd")
        End Try

        RatusanInd = mTmp
    End Function

    ''' <summary>
    ''' Returns the text of NilaiNya before the first period as a Decimal, e.g. 12.5 gives 12.
    ''' Without a period, Strings.Left gets a length of -1 and raises an exception.
    ''' </summary>
    Public Function AmbilSblmKoma(ByVal NilaiNya As Decimal) As Decimal
        AmbilSblmKoma = CDec(Strings.Left(CStr(NilaiNya), InStr(CStr(NilaiNya), Chr(46)) - 1))
    End Function
End Class
