' Lets the user pick a range of CoCd numbers from tr_coout1, checks each typed number against the
' database, and shows the matching rows in a report viewer. Each number box is filled by typing,
' by F3 or by right-click through FrmBrowse, and on Enter its value is checked by F_Cocd; a valid
' first number is also copied into the second box. BtnPreview_Click reads the rows into the mCOut1
' table of DSJual1, turning each TglVerf value into words with KonvertInd, which splits the number
' into three-digit groups for RatusanInd. strpes, strcons and intfprint are public and only read
' here: they give the range error text, the CONS report parameter and whether print and export are
' offered.
Imports MySql.Data.MySqlClient
Public Class FrmCOPrint
    ''' <summary>
    ''' Supplies the MySQL connections used by F_Cocd and BtnPreview_Click through F_con.
    ''' </summary>
    Dim IniWELTEVIK As New WELTEVIK
    ''' <summary>
    ''' Only used to get the form code that prefixes each Remark in the preview.
    ''' </summary>
    Dim TrIni As New WELTEVIKTra
    Public strpes As String
    Public strcons As String
    ''' <summary>
    ''' Only the value 1 shows the viewer's print and export buttons; any other value hides them.
    ''' </summary>
    Public intfprint As Integer
    ''' <summary>
    ''' Holds the mCOut1 table the report is bound to; each preview clears it before refilling, so
    ''' rows never pile up across previews.
    ''' </summary>
    Public DSJual1 As New DSJual
    ''' <summary>
    ''' Focus returns to the first number box every time the form is activated, not only when it is
    ''' first shown.
    ''' </summary>
    Private Sub FrmCOPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        TBoxNo1.Focus()
    End Sub
    Private Sub FrmCOPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form must be an MDI child of FrmMain; the parent's width caps this form's width at
        ' 1000 pixels, while the height is always 675.
        Dim FrmUtama As FrmMain = Me.MdiParent
        If FrmUtama.Width >= 1000 Then
            Me.Size = New System.Drawing.Size(1000, 675)
        Else
            Me.Size = New System.Drawing.Size(FrmUtama.Width, 675)
        End If

        TTips.SetToolTip(TBoxNo1, "Tekan Enter Untuk Memilih NoForm")
        TTips.SetToolTip(TBoxNo2, "Tekan Enter Untuk Memilih NoForm")
    End Sub

    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Only an exact height of 390 counts as expanded, so any other height is expanded to 390
        ' on click. The viewer's top padding follows the group box so the report stays below it.
        If UltraGroupBox1.Height = 390 Then
            UltraGroupBox1.Height = 52
            LblMin.Text = "Maximize (+)"
            CRptV.DockPadding.Top = 35
        Else
            LblMin.Text = "Minimize ^"
            UltraGroupBox1.Height = 390
            CRptV.DockPadding.Top = 205
        End If
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-click replaces the box text with what FBrw returns when given the field name
            ' and the current text.
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("BNo_Verf", TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F3 Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("BNo_Verf", TBoxNo1.Text)
        End If
        ' An empty box skips validation and just moves focus on; a number F_Cocd rejects is
        ' cleared and keeps focus. A valid number is copied to TBoxNo2, so a single number is the
        ' default range: entering 15 gives 15 to 15.
        If e.KeyCode = Keys.Enter Then
            If TBoxNo1.Text.Trim <> "" Then
                If F_Cocd(TBoxNo1.Text) = False Then
                    ErrProv.SetError(TBoxNo1, "Pilih NoForm Lain !")
                    Me.TBoxNo1.Text = ""
                    Me.TBoxNo1.Focus()
                    Exit Sub
                End If
                ErrProv.SetError(TBoxNo1, "")
                Me.TBoxNo2.Text = Me.TBoxNo1.Text
            End If
            Me.TBoxNo2.Focus()
        End If
    End Sub

    Private Sub TBoxNo2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("BNo_Verf", TBoxNo2.Text)
        End If
    End Sub

    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F3 Then
            Me.TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("BNo_Verf", TBoxNo2.Text)
        End If
        ' Same checks as TBoxNo1, but a valid number moves focus to the preview button instead of
        ' being copied anywhere.
        If e.KeyCode = Keys.Enter Then
            If TBoxNo2.Text.Trim <> "" Then
                If F_Cocd(TBoxNo2.Text) = False Then
                    ErrProv.SetError(TBoxNo2, "Pilih NoForm Lain !")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                End If
                ErrProv.SetError(TBoxNo2, "")
            End If
            Me.BtnPreview.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when tr_coout1 has a row for the number with a Cnt above 0. Jmlrec is
    ''' overwritten on each row read, so with several rows only the last one's Cnt counts, and a
    ''' null Cnt counts as 0. A query error shows a message and returns False; the connection is
    ''' closed either way because Close sits after the Try.
    ''' </summary>
    Private Function F_Cocd(ByVal COcd As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim tCon As New MySqlConnection
        tCon = IniWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim Readerku As MySqlDataReader
        Dim SQLcop As String
        Dim Jmlrec As Integer = 0
        Dim AdaData As Boolean = False

        SQLcop = "Select Cnt,DATE_FORMAT(TglVerf,'yyyyMMdd') as FTglVerf" _
        & " from " & SvrDB_ & ".tr_coout1 Where CoCd = @COcd"
        Try
            tCon.Open()
            Dim Cmd As New MySqlCommand(SQLcop, tCon)
            Cmd.Parameters.AddWithValue("@COcd", COcd)
            Readerku = Cmd.ExecuteReader()
            While Readerku.Read
                Jmlrec = IIf(IsDBNull(Readerku.Item("Cnt")), 0, Readerku.Item("Cnt"))
            End While
            Readerku.Close()
        Catch myerror As Exception
            MessageBox.Show("Error Message : " & myerror.Message)
        End Try
        tCon.Close()
        If Jmlrec > 0 Then
            AdaData = True
        End If
        Me.Cursor = Cursors.Default
        Return AdaData
    End Function
    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Compares the two numbers as numbers, so 9 to 10 is a valid range. strpes is the message
        ' set by the caller.
        If Val(TBoxNo2.Text.Trim) < Val(Me.TBoxNo1.Text) Then
            ' With TBoxNo1 at 5 and TBoxNo2 empty, 0 is less than 5 and the error shows; with
            ' TBoxNo1 empty it reads as 0, so any TBoxNo2 passes.
            ErrProv.SetError(TBoxNo1, strpes)
            Me.TBoxNo1.Focus()
            Exit Sub
        End If
        Dim TCon As New MySqlConnection
        Dim Readerku As MySqlDataReader
        Dim SQLcop As String
        Dim Headr, FAlmt1, FAlmt2, FBahan As String
        Dim CoCd As Integer
        Dim i, j As Long
        Dim KodeRib As String
        Me.Cursor = Cursors.WaitCursor
        ' Fetched once per preview and later put in front of each Remark that is not the N/A
        ' marker.
        Headr = TrIni.F_formcode("NEMorMr")
        SQLcop = ""
        TCon = IniWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            TCon.Open()
            ' Either box empty loads every row ordered by CoCd. Both parameters are still added
            ' below, but only the filtered query uses them; the box texts are passed as strings
            ' and compared by MySQL.
            If Me.TBoxNo1.Text.Trim = "" Or Me.TBoxNo2.Text.Trim = "" Then
                SQLcop = "Select *"
                SQLcop = SQLcop & " from " & SvrDB_ & ".tr_coout1 order by CoCd"
            Else
                SQLcop = "Select *"
                SQLcop = SQLcop & " from " & SvrDB_ _
                & ".tr_coout1 Where CoCd>=@No1" _
                & " And  CoCd<=@No2" _
                & " order by CoCd"
            End If
            Dim Cmd As New MySqlCommand(SQLcop, TCon)
            Cmd.Parameters.AddWithValue("@No1", Me.TBoxNo1.Text)
            Cmd.Parameters.AddWithValue("@No2", Me.TBoxNo2.Text)
            Readerku = Cmd.ExecuteReader()
            ' Cleared before reading, so a second preview replaces the earlier rows instead of
            ' appending to them.
            DSJual1.Tables("mCOut1").Clear()
            KodeRib = ""
            ' i holds this row's TglVerf and j the last converted value; with j starting at 0, a
            ' null TglVerf (read as 0) before any other value leaves KdRbu empty and No_Urut 0.
            i = 0
            j = 0
            While Readerku.Read
                Dim row As DataRow = DSJual1.Tables("mCOut1").NewRow
                row.Item("BNo_Verf") = IIf(IsDBNull(Readerku.Item("BNo_Verf")), "", Readerku.Item("BNo_Verf"))
                row.Item("BCust") = Readerku.Item("BCust")
                row.Item("BName") = IIf(IsDBNull(Readerku.Item("BName")), "", Readerku.Item("BName"))
                CoCd = IIf(IsDBNull(Readerku.Item("CoCd")), 0, Readerku.Item("CoCd"))
                ' A null CoCd becomes 0, giving "0/BS/TALSATIX/". If any conversion in this loop
                ' throws, the Catch shows the message and the report still opens with the rows
                ' added before the error.
                row.Item("No_PER") = CoCd & "/BS/TALSATIX/"
                row.Item("SC_Tag") = Readerku.Item("SC_Tag")
                row.Item("No_Suplier") = IIf(IsDBNull(Readerku.Item("No_Suplier")), "", Readerku.Item("No_Suplier"))
                row.Item("KnNmr10") = IIf(IsDBNull(Readerku.Item("KnNmr10")), "", Readerku.Item("KnNmr10"))
                FAlmt1 = IIf(IsDBNull(Readerku.Item("BName")), "", Readerku.Item("BName"))
                FAlmt2 = IIf(IsDBNull(Readerku.Item("NmBrng")), "", Readerku.Item("NmBrng"))
                FBahan = IIf(IsDBNull(Readerku.Item("Bahan")), "", Readerku.Item("Bahan"))
                ' Builds two lines: BName, then NmBrng and Bahan joined by a hyphen, e.g. Name1, a
                ' line break, then Pipe-Steel.
                row.Item("tJdl") = FAlmt1 & vbNewLine & FAlmt2 & "-" & FBahan
                row.Item("No1") = IIf(IsDBNull(Readerku.Item("No1")), "", Readerku.Item("No1"))
                row.Item("No_noIes") = IIf(IsDBNull(Readerku.Item("No_noIes")), "", Readerku.Item("No_noIes"))
                row.Item("LNo27") = IIf(IsDBNull(Readerku.Item("LNo27")), "", Readerku.Item("LNo27"))
                row.Item("Qty_Sat") = IIf(IsDBNull(Readerku.Item("Qty_Sat")), 0, Readerku.Item("Qty_Sat"))
                row.Item("MeaN") = IIf(IsDBNull(Readerku.Item("MeaN")), "", Readerku.Item("MeaN"))
                row.Item("HrgSat") = IIf(IsDBNull(Readerku.Item("HrgSat")), 0, Readerku.Item("HrgSat"))
                ' Computed from the already null-guarded values, so a null quantity or price gives
                ' 0; e.g. 3 times 2500 gives 7500.
                row.Item("TnkFCif") = row.Item("Qty_Sat") * row.Item("HrgSat")
                row.Item("TnkUkurn") = IIf(IsDBNull(Readerku.Item("TnkUkurn")), 0, Readerku.Item("TnkUkurn"))
                row.Item("KursVal") = IIf(IsDBNull(Readerku.Item("KursVal")), 0, Readerku.Item("KursVal"))
                row.Item("TnkRupiah") = IIf(IsDBNull(Readerku.Item("TnkRupiah")), 0, Readerku.Item("TnkRupiah"))
                row.Item("TnkTarif") = IIf(IsDBNull(Readerku.Item("TnkTarif")), 0, Readerku.Item("TnkTarif"))
                row.Item("JnsBrng") = IIf(IsDBNull(Readerku.Item("JnsBrng")), "", Readerku.Item("JnsBrng"))
                row.Item("No_Jns") = IIf(IsDBNull(Readerku.Item("No_Jns")), "", Readerku.Item("No_Jns"))
                i = IIf(IsDBNull(Readerku.Item("TglVerf")), 0, Readerku.Item("TglVerf"))
                ' KonvertInd runs only when TglVerf differs from the previous row's, so
                ' consecutive rows with the same value reuse the words already built.
                If i <> j Then
                    j = i
                    KodeRib = KonvertInd(j)
                End If
                row.Item("KdRbu") = KodeRib
                row.Item("No_Urut") = j
                row.Item("Remark") = IIf(IsDBNull(Readerku.Item("Remark")), "", Readerku.Item("Remark"))
                ' Only the exact text "[ N/A" is blanked; every other Remark, an empty one too,
                ' gets Headr and a dot in front, so an empty Remark becomes Headr followed by a
                ' dot.
                If row.Item("Remark") = "[ N/A" Then
                    row.Item("Remark") = ""
                Else
                    row.Item("Remark") = Headr & "." & row.Item("Remark")
                End If
                row.Item("Bahan") = IIf(IsDBNull(Readerku.Item("Bahan")), "", Readerku.Item("Bahan"))
                DSJual1.Tables("mCOut1").Rows.Add(row)
            End While
            Readerku.Close()
        Catch ex As Exception
            MessageBox.Show("Error Message : " & ex.Message)
        End Try
        ' Closed after the Try so it also runs after a read error; the report is then built from
        ' whatever rows were added.
        TCon.Close()
        Dim CJul As New RptFrmCOPrint
        Dim TNowSmua As String
        ' The date is zero-padded to yyyyMMdd and the time parts too, so 9:05:07 prints as
        ' "090507".
        TNowSmua = "TNOW&SMUA=" & "CO Data Per: " & Ps_comID.ToUpper.Trim _
        & " Pada Tanggal : " & Now.Year _
        & Strings.Right("0" & Now.Month, 2) _
        & Strings.Right("0" & Now.Day, 2) _
        & " Pada Tanggal : " & Strings.Right("0" & Now.TimeOfDay.Hours, 2) _
        & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) _
        & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)
        CJul.SetDataSource(DSJual1)
        ' The parameter value repeats its own name as a prefix, followed by the upper-cased
        ' Ps_comID and the current date and time.
        CJul.SetParameterValue("TNOW&SMUA", TNowSmua)
        CJul.SetParameterValue("CONS", strcons)
        CRptV.Visible = True
        SetReportSource(CRptV, CJul)
        If intfprint = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Turns a number into Indonesian number words followed by " Rupiah ". A decimal separator in
    ''' the number's text splits it, and the digits after it are read as a new whole number, so
    ''' leading zeros drop: 12.05 gives 12 and 5, joined by " Titik " and ended with " Sen". On any
    ''' exception a message box is shown and the result is just " Rupiah ".
    ''' </summary>
    Public Function KonvertInd(ByVal mNilai As Decimal) As String
        ' Holds the word appended after each of the five three-digit groups, indexed by group
        ' position from the left; the last group appends nothing.
        Dim B(4) As String

        B(0) = "Nol"
        B(1) = "Satu"
        B(2) = "Dua"
        B(3) = "Tiga"
        B(4) = ""

        Dim mSen As Decimal
        Dim mTmpstr, mTmP2, btg, mTmP, RibSen As String
        Dim i As Byte
        mSen = 0
        mTmP = ""
        mTmpstr = ""
        mTmP2 = ""
        RibSen = ""

        Try
            ' InStr turns the Decimal into text using the current culture, so which separator is
            ' found depends on that culture.
            If InStr(mNilai, ",") <> 0 Then
                mSen = Mid(mNilai, InStr(mNilai, ",") + 1)
                mNilai = AmbilSblmKoma(mNilai)
                RibSen = " Koma "
            ElseIf InStr(mNilai, ".") <> 0 Then
                mSen = Mid(mNilai, InStr(mNilai, ".") + 1)
                mNilai = AmbilSblmKoma(mNilai)
                RibSen = " Titik "
            End If

            ' A whole part longer than 15 characters gives a limit message in place of words.
            If Len(CStr(mNilai)) > 15 Then
                mTmpstr = "Batas Maksimal 9.99 Kwadriliun !"
            Else
                ' Zero-pads to 15 digits and reads five 3-digit groups from the left, skipping
                ' zero groups. E.g. 12 becomes 000000000000012, and only the last group, 012, is
                ' spelled, as Dua Belas.
                btg = Format(mNilai, New String("0"c, 15))
                For i = 1 To 5
                    If Val(Mid(btg, (i - 1) * 3 + 1, 3)) > 0 Then
                        mTmpstr = mTmpstr + RatusanInd(Mid(btg, (i - 1) * 3 + 1, 3), i)
                        mTmpstr = mTmpstr + B(i - 1)
                    End If
                Next i
            End If

            If Len(CStr(mSen)) > 15 Then
                mTmP2 = "Batas Maksimal 9.99 Kwadriliun !"
            Else
                ' The fractional part goes through the same grouping and the same 15-character
                ' limit.
                btg = Format(mSen, New String("0"c, 15))
                For i = 1 To 5
                    If Val(Mid(btg, (i - 1) * 3 + 1, 3)) > 0 Then
                        mTmP2 = mTmP2 + RatusanInd(Mid(btg, (i - 1) * 3 + 1, 3), i)
                        mTmP2 = mTmP2 + B(i - 1)
                    End If
                Next i
            End If

            ' With no fractional part, the separator word and Sen are left out.
            If mSen <> 0 Then
                mTmP = mTmpstr + RibSen + mTmP2 + " Sen"
            Else
                mTmP = mTmpstr
            End If
        Catch ex As Exception
            MsgBox(ex.Source & "; Error : " & ex.Message, MsgBoxStyle.Critical, "KonvertInd")
        End Try
        ' StrConv capitalises the first letter of each space-separated word and lowercases the
        ' rest.
        KonvertInd = StrConv(Trim(mTmP), vbProperCase) & " Rupiah "
    End Function

    ''' <summary>
    ''' Spells one three-digit group, reading its digits left to right. Tingkat2 is the group
    ''' position; KonvertInd passes 1 to 5, and it only matters for a units digit of 1. A tens digit
    ''' of 1 also consumes the units digit by advancing mX, so 115 gives Seratus, then Lima Belas,
    ''' and the loop ends.
    ''' </summary>
    Public Function RatusanInd(ByVal Pecahan As String, ByVal Tingkat2 As Byte) As String
        Dim B(8), BB(2), mSTR As String
        Dim mX As Integer
        Dim Angka As Byte

        B(0) = "Satu" : B(1) = "Dua"
        B(2) = "Tiga" : B(3) = "Empat"
        B(4) = "Lima" : B(5) = "Enam"
        B(6) = "Tujuh" : B(7) = "Delapan"
        B(8) = "Sembilan"
        BB(1) = "Puluh"
        BB(2) = "Seratus"
        BB(0) = ""

        mSTR = ""
        Try
            For mX = 1 To 3
                ' A character that is not a digit reads as 0 through Val and adds nothing.
                Angka = CByte(Val(Mid$(Pecahan, mX, 1)))
                Select Case Angka
                    Case 1
                        If mX = 1 Then
                            mSTR = "Seratus"
                        ElseIf mX = 2 Then
                            mX = mX + 1
                            Angka = CByte(Val(Mid$(Pecahan, mX, 1)))
                            Select Case Angka
                                Case 0
                                    mSTR = mSTR + " Sepuluh"
                                Case 1
                                    mSTR = mSTR + " Sebelas"
                                Case Else
                                    mSTR = mSTR & B(Angka - 1) & " Belas"
                            End Select
                        Else
                            ' Units digit 1: groups 2 and 4 (also 6, 10 and 12) give Satu, while
                            ' the other groups give " Se"; e.g. 001 in group 4 gives Satu and in
                            ' group 5 gives " Se".
                            If Tingkat2 = 1 And Val(Pecahan) = 1 Then
                                mSTR = mSTR & " Se"
                            ElseIf Tingkat2 = 2 Or Tingkat2 = 4 Or Tingkat2 = 6 Or Tingkat2 = 10 Or Tingkat2 = 12 Or Val(Pecahan) = 0 Then
                                mSTR = mSTR & "Satu"
                            Else
                                mSTR = mSTR & " Se"
                            End If
                        End If
                    Case Is <> 0
                        mSTR = mSTR & B(Angka - 1) & BB(mX - 1)
                End Select
            Next mX
        Catch ex As Exception
            MsgBox(ex.Source & "; Error : " & ex.Message, MsgBoxStyle.Critical, "RatusanInd")
        End Try
        RatusanInd = mSTR
    End Function

    Public Function AmbilSblmKoma(ByVal NilaiNya As Decimal) As Decimal
        ' Returns the part before the first period in the Decimal's text, so the value's text must
        ' contain a period; e.g. 12.05 gives 12.
        AmbilSblmKoma = Strings.Left(NilaiNya, InStr(NilaiNya, ".") - 1)
    End Function
End Class
