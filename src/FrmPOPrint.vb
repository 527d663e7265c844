' Prints purchase orders for a range of order numbers through a Crystal Reports viewer. The user
' picks a start and end number in two text boxes, either typed and checked against the order table
' by F_Exist or chosen through FrmBrowse.FBrw. BtnPreview_Click then reads the matching rows into
' a DSBeli dataset, pads each order with filler lines, and binds the dataset to RptFrmPOPrint.
' KonvertInd, helped by RatusanInd and AmbilSblmKoma, turns a number into Indonesian words that
' are stored on each order's rows. Every query opens its own connection from mdlWELTEVIK.F_con
' using the shared server, user, password and database values.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win

Public Class FrmPOPrint
    ''' <summary>
    ''' Provides F_con, which builds the MySQL connection used by both F_Exist and BtnPreview_Click.
    ''' </summary>
    Dim mdlWELTEVIK As New WELTEVIK
    Dim mdlWELTEVIKTra As New WELTEVIKTra
    ' The table of printed purchase orders.
    Dim TblPO As String = "tblpo"

    ''' <summary>
    ''' Message shown on TBoxNo1 when the preview range is reversed; it is read only by
    ''' BtnPreview_Click.
    ''' </summary>
    Public strpes As String
    ''' <summary>
    ''' Passed unchanged to the report as its txt2 parameter.
    ''' </summary>
    Public strcons As String
    ''' <summary>
    ''' Only the value 1 turns on the viewer's print and export buttons; any other value hides them.
    ''' </summary>
    Public intfprint As Integer

    ''' <summary>
    ''' Puts the cursor in the start-number box each time the form becomes active, not only when it
    ''' first opens.
    ''' </summary>
    Private Sub FrmPOPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.TBoxNo1.Focus()
    End Sub

    Private Sub FrmPOPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is 695 pixels wide, or narrower if the MDI parent is narrower, so it never
        ' spills past its parent; the height stays at 199.
        Dim FrmMDI As FrmMain = Me.MdiParent
        If FrmMDI.Width >= 695 Then
            Me.Size = New Size(695, 199)
        Else
            Me.Size = New Size(FrmMDI.Width, 199)
        End If
        Me.TTips.SetToolTip(Me.TBoxNo1, "Klik untuk mencari data...")
        Me.TTips.SetToolTip(Me.TBoxNo2, "Klik untuk mencari data...")
    End Sub

    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Collapses the filter group to a 25-pixel strip or restores it to 199; the check against
        ' exactly 199 is what decides the current state, so the height used here must match the
        ' one restored below.
        If Me.UltraGroupBox1.Height = 199 Then
            Me.UltraGroupBox1.Height = 25
            Me.LblMin.Text = "Buka"
            Me.CRptV.DockPadding.Top = 2
        Else
            Me.LblMin.Text = "Tutup"
            Me.UltraGroupBox1.Height = 199
            Me.CRptV.DockPadding.Top = 3
        End If
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Right-click opens the browse list; the current text is passed in and the returned
            ' text replaces it.
            Me.TBoxNo1.Text = FrmBrowse.FBrw("txt_pono", Me.TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F5 Then
            Me.TBoxNo1.Text = FrmBrowse.FBrw("txt_pono", Me.TBoxNo1.Text)
        End If
        ' Enter with an empty box skips the lookup and moves straight to the end box, which later
        ' means all orders are printed.
        If e.KeyCode = Keys.Enter Then
            If Me.TBoxNo1.Text.Trim <> "" Then
                ' An unknown number is cleared and focus stays here, so the user cannot leave an
                ' invalid start value by pressing Enter.
                If Not F_Exist(Me.TBoxNo1.Text) Then
                    Me.ErrProv.SetError(Me.TBoxNo1, "Tidak temukan No. dalam Riwayat! Silahkan cari dengan F5 atau klik kanan Mouse!")
                    Me.TBoxNo1.Text = ""
                    Me.TBoxNo1.Focus()
                    Exit Sub
                Else
                    Me.ErrProv.SetError(Me.TBoxNo1, "")
                    ' A valid start number is copied into the end box, so pressing Enter twice
                    ' previews a single order.
                    Me.TBoxNo2.Text = Me.TBoxNo1.Text
                End If
            End If
            Me.TBoxNo2.Focus()
        End If
    End Sub
    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = MouseButtons.Right Then
            Me.TBoxNo2.Text = FrmBrowse.FBrw("txt_pono", Me.TBoxNo2.Text)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TBoxNo1_KeyUp, except it does not copy anything and sends focus to the preview
    ''' button afterwards.
    ''' </summary>
    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F5 Then
            Me.TBoxNo2.Text = FrmBrowse.FBrw("txt_pono", Me.TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If Me.TBoxNo2.Text.Trim <> "" Then
                If Not F_Exist(Me.TBoxNo2.Text) Then
                    Me.ErrProv.SetError(Me.TBoxNo2, "Tidak temukan No. dalam Riwayat! Silahkan cari dengan F5 atau klik kanan Mouse!")
                    Me.TBoxNo2.Text = ""
                    Me.TBoxNo2.Focus()
                    Exit Sub
                End If
                Me.ErrProv.SetError(Me.TBoxNo2, "")
            End If
            Me.BtnPreview.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one row in tblpo has this order number. If the connection or
    ''' query fails, the error is shown and JmlRecord stays 0, so the result is False and the caller
    ''' clears the box.
    ''' </summary>
    Private Function F_Exist(ByVal strParam As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim mycon As New MySqlConnection
        mycon = mdlWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim sqlstr As String
        Dim Exist As Boolean = False
        Dim JmlRecord As Integer = 0
        sqlstr = "SELECT Count(txt_pono) AS JmlRecord FROM " & TblPO & _
                 " WHERE txt_pono = @pono"
        Try
            mycon.Open()
            Dim cmd4 As New MySqlCommand(sqlstr, mycon)
            cmd4.Parameters.AddWithValue("@pono", strParam)
            Dim reader4 As MySqlDataReader = cmd4.ExecuteReader
            Do While reader4.Read()
                ' COUNT yields a single row; a null count is treated as zero.
                JmlRecord = IIf(IsDBNull(reader4("JmlRecord")), 0, reader4("JmlRecord"))
            Loop
            reader4.Close()
        Catch exc As Exception
            MessageBox.Show("Terjadi kesalahan pada method F_Exist! Error Message:" & exc.Message)
        End Try
        ' Closing happens outside the Try, so it runs whether or not the query succeeded.
        mycon.Close()
        If JmlRecord > 0 Then
            Exist = True
        End If
        Me.Cursor = Cursors.Default
        Return Exist
    End Function

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' The comparison is on text, not numbers: for example "10" sorts before "9", so that range
        ' is refused. An empty end with a filled start is also refused, because "" sorts before
        ' any text; an empty start with a filled end passes and then prints every order.
        If Me.TBoxNo2.Text.Trim < Me.TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If
        Dim mycon As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim sqlstr As String = ""
        mycon = mdlWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim ds As New DSBeli
        Try
            mycon.Open()
            ' If either box is empty the range is dropped and the whole table is read; the
            ' parameters are still added below but this query does not refer to them.
            If Me.TBoxNo1.Text.Trim = "" Or Me.TBoxNo2.Text.Trim = "" Then
                sqlstr = "SELECT * "
                sqlstr = sqlstr & " FROM " & TblPO & " ORDER BY txt_pono, txt_soppono"
            Else
                sqlstr = "SELECT * "
                sqlstr = sqlstr & " FROM " & TblPO & " WHERE txt_pono BETWEEN @pono1 AND @pono2 ORDER BY txt_pono, txt_soppono"
            End If
            Dim cmd1 As New MySqlCommand(sqlstr, mycon)
            cmd1.Parameters.AddWithValue("@pono1", Me.TBoxNo1.Text)
            cmd1.Parameters.AddWithValue("@pono2", Me.TBoxNo2.Text)
            Dim reader As MySqlDataReader = cmd1.ExecuteReader

            Dim drow As DataRow
            ' The dataset table is emptied first, so it holds only rows from this preview.
            ds.Tables("tblPO").Clear()
            Dim intppn As Integer = 0
            Dim strpono, strtglpo, strtgljtp, strtglppn, strppn, strket, strterbilang As String
            Dim longpoid As Long = 0
            Dim long2poid As Long = 0
            strterbilang = ""
            ' Each database row becomes one dataset row; null text columns become "" and null
            ' numbers become 0 through the IIf guards.
            Do While reader.Read
                drow = ds.Tables("tblPO").NewRow
                drow.Item(0) = IIf(IsDBNull(reader.Item("txt_pono")), "", reader.Item("txt_pono"))
                drow.Item(1) = reader.Item("txt_sppcno")
                drow.Item(2) = IIf(IsDBNull(reader.Item("txt_pocusno")), "", reader.Item("txt_pocusno"))
                intppn = IIf(IsDBNull(reader.Item("txt_ppnst")), 0, reader.Item("txt_ppnst"))
                drow.Item(4) = IIf(IsDBNull(reader.Item("txt_potgl")), "", reader.Item("txt_potgl"))
                If drow.Item(4).ToString.Trim = "22-02-2010" And intppn > 0 Then
                    drow.Item(5) = CStr(intppn) & "%"
                Else
                    drow.Item(5) = ""
                End If
                drow.Item(3) = reader.Item("date_pocust")
                strpono = IIf(IsDBNull(reader.Item("CONCAT")), "", reader.Item("CONCAT"))
                strtglpo = IIf(IsDBNull(reader.Item("txt_podate")), "", reader.Item("txt_podate"))
                strtgljtp = IIf(IsDBNull(reader.Item("txt_pojtpdate")), "", reader.Item("txt_pojtpdate"))
                strtglppn = IIf(IsDBNull(reader.Item("txt_pkpppndate")), "", reader.Item("txt_pkpppndate"))
                strppn = IIf(IsDBNull(reader.Item("txt_pkpppn")), "", reader.Item("txt_pkpppn"))
                strket = IIf(IsDBNull(reader.Item("txt_pkpalamat")), "", reader.Item("txt_pkpalamat"))
                ' Combines order number, order date, due date, tax date, tax number and the
                ' address-like text into one line, for example "A B C - D / E, F".
                drow.Item(6) = strpono & " " & strtglpo & " " & strtgljtp & " - " & strtglppn & " / " & strppn & ", " & strket
                drow.Item(7) = IIf(IsDBNull(reader.Item("txt_supid")), "", reader.Item("txt_supid"))
                drow.Item(8) = IIf(IsDBNull(reader.Item("txt_supshortname")), "", reader.Item("txt_supshortname"))
                drow.Item(9) = IIf(IsDBNull(reader.Item("txt_supshortname2")), "", reader.Item("txt_supshortname2"))
                drow.Item(13) = IIf(IsDBNull(reader.Item("txt_sppcamount")), 0, reader.Item("txt_sppcamount"))
                drow.Item(14) = IIf(IsDBNull(reader.Item("txt_sppcbsn")), "", reader.Item("txt_sppcbsn"))
                drow.Item(15) = IIf(IsDBNull(reader.Item("txt_poqty")), 0, reader.Item("txt_poqty"))
                ' Column 17 is column 13 multiplied by column 15; both have already been turned
                ' from null into 0, so the product is 0 rather than an error when either is
                ' missing.
                drow.Item(17) = drow.Item(13) * drow.Item(15)
                drow.Item(18) = IIf(IsDBNull(reader.Item("txt_price")), 0, reader.Item("txt_price"))
                drow.Item(19) = IIf(IsDBNull(reader.Item("txt_itemamount")), 0, reader.Item("txt_itemamount"))
                drow.Item(20) = IIf(IsDBNull(reader.Item("txt_pokgwd")), 0, reader.Item("txt_pokgwd"))
                drow.Item(21) = IIf(IsDBNull(reader.Item("txt_kgwd4")), 0, reader.Item("txt_kgwd4"))
                drow.Item(22) = IIf(IsDBNull(reader.Item("txt_k")), 0, reader.Item("txt_k"))
                longpoid = IIf(IsDBNull(reader.Item("txt_poid")), 0, reader.Item("txt_poid"))
                ' Results are ordered by order number, so rows of one order arrive together and
                ' the number is converted to words only when txt_poid changes. Because long2poid
                ' starts at 0, leading rows with a zero or null id keep the empty text.
                If longpoid <> long2poid Then
                    long2poid = longpoid
                    strterbilang = KonvertInd(long2poid)
                End If
                drow.Item(26) = IIf(IsDBNull(reader.Item("txt_pocatatan")), "", reader.Item("txt_pocatatan"))
                drow.Item(27) = strterbilang
                drow.Item(28) = long2poid
                ds.Tables("tblPO").Rows.Add(drow)
            Loop
            ' The first reader must be closed before the second command runs on the same
            ' connection, because a MySQL connection allows only one open reader at a time.
            reader.Close()
            ' Pads each order's detail lines with filler rows so the printed form gets a fixed
            ' block of lines. This runs once per row of the second query, which returns one row
            ' per order with its last detail number.
            If ds.Tables("tblPO").Rows.Count > 0 Then
                If Me.TBoxNo1.Text.Trim = "" Or Me.TBoxNo2.Text.Trim = "" Then
                    sqlstr = "SELECT txt_pono, MAX(txt_podono) AS txt_podono "
                    sqlstr = sqlstr & " FROM " & TblPO & " GROUP BY txt_pono ORDER BY txt_pono"
                Else
                    sqlstr = "SELECT txt_pono, MAX(txt_podono) AS txt_podono "
                    sqlstr = sqlstr & " FROM " & TblPO & " WHERE txt_pono BETWEEN @pono1 AND @pono2 GROUP BY txt_pono ORDER BY txt_pono"
                End If
                Dim cmd2 As New MySqlCommand(sqlstr, mycon)
                cmd2.Parameters.AddWithValue("@pono1", Me.TBoxNo1.Text)
                cmd2.Parameters.AddWithValue("@pono2", Me.TBoxNo2.Text)
                Dim reader2 As MySqlDataReader = cmd2.ExecuteReader
                Do While reader2.Read
                    ' txt_pono must convert to Integer here; if it does not, the exception goes to
                    ' the outer Catch and the report is still shown with the rows gathered up to
                    ' that point.
                    Dim intpono As Integer = IIf(IsDBNull(reader2("txt_pono")), 0, reader2("txt_pono"))
                    Dim intdetno As Integer = IIf(IsDBNull(reader2("txt_podono")), 0, reader2("txt_podono"))
                    ' The dataset is searched for rows of this order; if none match, the inner
                    ' loop does nothing.
                    Dim rowpo() As DataRow = ds.Tables("tblPO").Select("txt_pono = " & CStr(intpono), "txt_pono")
                    Dim it As Integer = 0
                    ' Each branch below ends with Exit Do, so only the first matching row is used
                    ' as the template for the filler rows.
                    Do While it < rowpo.Length
                        With rowpo(it)
                            If intdetno < 50 Then
                                Dim j As Integer
                                For j = intdetno + 1 To 50
                                    Dim rowdr As DataRow = ds.Tables("tblPO").NewRow
                                    rowdr.Item(15) = intpono
                                    ' Filler rows copy columns 16 to 28 from the template row, so
                                    ' they carry the same order-level values such as the amount
                                    ' words in 27 and the id in 28, while column 29 is left blank.
                                    rowdr.Item(16) = .Item(16)
                                    rowdr.Item(17) = .Item(17)
                                    rowdr.Item(18) = .Item(18)
                                    rowdr.Item(19) = .Item(19)
                                    rowdr.Item(20) = .Item(20)
                                    rowdr.Item(21) = .Item(21)
                                    rowdr.Item(22) = .Item(22)
                                    rowdr.Item(23) = .Item(23)
                                    rowdr.Item(24) = .Item(24)
                                    rowdr.Item(25) = .Item(25)
                                    rowdr.Item(26) = .Item(26)
                                    rowdr.Item(27) = .Item(27)
                                    rowdr.Item(28) = .Item(28)
                                    rowdr.Item(29) = ""
                                    ds.Tables("tblPO").Rows.Add(rowdr)
                                Next
                                Exit Do
                            ElseIf intdetno <= 50 Then
                                Exit Do
                            Else
                                ' Above 50, k is intdetno - 50 and rows run from intdetno+1 to 100.
                                ' Example: 63 gives k = 13 and 37 filler rows.
                                Dim k As Integer = intdetno - 50
                                If k < 50 Then
                                    Dim ii As Integer
                                    For ii = intdetno + 1 To 100
                                        Dim rowdr As DataRow = ds.Tables("tblPO").NewRow
                                        rowdr.Item(15) = intpono
                                        rowdr.Item(16) = .Item(16)
                                        rowdr.Item(17) = .Item(17)
                                        rowdr.Item(18) = .Item(18)
                                        rowdr.Item(19) = .Item(19)
                                        rowdr.Item(20) = .Item(20)
                                        rowdr.Item(21) = .Item(21)
                                        rowdr.Item(22) = .Item(22)
                                        rowdr.Item(23) = .Item(23)
                                        rowdr.Item(24) = .Item(24)
                                        rowdr.Item(25) = .Item(25)
                                        rowdr.Item(26) = .Item(26)
                                        rowdr.Item(27) = .Item(27)
                                        rowdr.Item(28) = .Item(28)
                                        rowdr.Item(29) = ""
                                        ds.Tables("tblPO").Rows.Add(rowdr)
                                    Next
                                    Exit Do
                                ElseIf k < 100 Then
                                    Dim ii As Integer
                                    For ii = intdetno + 1 To 150
                                        Dim rowdr As DataRow = ds.Tables("tblPO").NewRow
                                        rowdr.Item(15) = intpono
                                        rowdr.Item(16) = .Item(16)
                                        rowdr.Item(17) = .Item(17)
                                        rowdr.Item(18) = .Item(18)
                                        rowdr.Item(19) = .Item(19)
                                        rowdr.Item(20) = .Item(20)
                                        rowdr.Item(21) = .Item(21)
                                        rowdr.Item(22) = .Item(22)
                                        rowdr.Item(23) = .Item(23)
                                        rowdr.Item(24) = .Item(24)
                                        rowdr.Item(25) = .Item(25)
                                        rowdr.Item(26) = .Item(26)
                                        rowdr.Item(27) = .Item(27)
                                        rowdr.Item(28) = .Item(28)
                                        rowdr.Item(29) = ""
                                        ds.Tables("tblPO").Rows.Add(rowdr)
                                    Next
                                    Exit Do
                                Else
                                    Exit Do
                                End If
                            End If
                        End With
                    Loop
                Loop
                reader2.Close()
            End If
        Catch exc As Exception
            MessageBox.Show("Terjadi kesalahan pada method FrmFAKPrint.Ceklap! Error Message:" & exc.Message)
        End Try
        mycon.Close()
        Dim rpt As New RptFrmPOPrint
        ' Header text: the printing user in upper case, followed by the date as year, month and
        ' day and the time as hours, minutes and seconds.
        Dim pliterangan As String
        ' Month, day, hours, minutes and seconds are zero-padded to two digits. For
        ' example, 9:05:07 becomes 090507.
        pliterangan = "Dicetak Oleh : " & Ps_User.ToUpper.Trim & " " & Now.Year & _
                      Microsoft.VisualBasic.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & _
                      " " & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Seconds, 2)
        ' The report is bound even if a query failed, so the viewer then shows whatever rows were
        ' loaded.
        rpt.SetDataSource(ds)
        rpt.SetParameterValue("txtHeader", pliterangan)
        rpt.SetParameterValue("txt2", strcons)
        Me.CRptV.Visible = True
        SetReportSource(Me.CRptV, rpt)
        If intfprint = 1 Then
            Me.CRptV.ShowPrintButton = True
            Me.CRptV.ShowExportButton = True
        Else
            Me.CRptV.ShowPrintButton = False
            Me.CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Spells an amount in Indonesian and appends " rupiah". For example, 1250 becomes "Seribu Dua
    ''' Ratus Lima Puluh rupiah", and 0 gives just " rupiah" because no group produces words.
    ''' </summary>
    Function KonvertInd(ByVal mNilai As Decimal) As String

        Dim strIslah As String
        Dim SatuanInd(8) As String
        Dim mCacah As Decimal = 0
        Dim strRet As String = ""
        Dim lastnillah As String = ""
        Dim lastdesimal As String = ""
        Dim comma As String = ""

        SatuanInd(0) = "trilyun "    '1000000000000
        SatuanInd(1) = "milyar "     '1000000000
        SatuanInd(2) = "juta "
        SatuanInd(3) = "ribu "
        SatuanInd(4) = ""

        Try
            ' The separator is looked for in the number's text form. Digits after it are read as a
            ' whole number for the sen part, so 12.5 with "." as the separator gives 5 sen.
            If InStr(CStr(mNilai), ",") Then
                mCacah = CDec(Mid(CStr(mNilai), InStr(CStr(mNilai), ",") + 1))
                mNilai = AmbilSblmKoma(mNilai)
                comma = " koma "
            ElseIf InStr(CStr(mNilai), ".") Then
                mCacah = CDec(Mid(CStr(mNilai), InStr(CStr(mNilai), ".") + 1))
                mNilai = AmbilSblmKoma(mNilai)
                comma = " .."
            End If
            ' More than 15 characters cannot fit the five three-digit groups, so a fixed "not
            ' available" phrase is used instead.
            If Len(CStr(mNilai)) > 15 Then
                lastnillah = "Tidak tersedia..."
            Else
                ' The value is zero-padded to 15 digits and read as five groups of three, from
                ' trillions down to units. For example, 1250 gives groups 000, 000, 000, 001 and
                ' 250.
                strIslah = Format(mNilai, New String("0"c, 15))
                Dim Tingkat2 As Byte
                For Tingkat2 = 1 To 5
                    ' All-zero groups are skipped, so neither their words nor their scale word
                    ' ("juta", "ribu" and so on) appears.
                    If Val(Mid(strIslah, (Tingkat2 - 1) * 3 + 1, 3)) > 0 Then
                        lastnillah = lastnillah & RatusanInd(Mid(strIslah, (Tingkat2 - 1) * 3 + 1, 3), Tingkat2)
                        lastnillah = lastnillah & SatuanInd(Tingkat2 - 1)
                    End If
                Next Tingkat2
            End If
            If Len(CStr(mCacah)) > 15 Then
                lastdesimal = "Tidak tersedia..."
            Else
                ' The sen part is split the same way; when mCacah is 0 every group is zero and
                ' lastdesimal stays empty.
                strIslah = Format(mCacah, New String("0"c, 15))
                Dim Tingkat2 As Byte
                For Tingkat2 = 1 To 5
                    If Val(Mid(strIslah, (Tingkat2 - 1) * 3 + 1, 3)) > 0 Then
                        lastdesimal = lastdesimal & RatusanInd(Mid(strIslah, (Tingkat2 - 1) * 3 + 1, 3), Tingkat2)
                        lastdesimal = lastdesimal & SatuanInd(Tingkat2 - 1)
                    End If
                Next Tingkat2
            End If
            If mCacah <> 0 Then
                strRet = lastnillah & comma & lastdesimal & " sen"
            Else
                strRet = lastnillah
            End If
        Catch ex As Exception
            MsgBox(ex.Source & ";" & ex.Message, vbOKOnly, " Error >> ")
        End Try

        ' Proper case capitalises every word of the amount; the " rupiah" suffix is added
        ' afterwards and stays lower case.
        KonvertInd = StrConv(Trim(strRet), vbProperCase) & " rupiah"

    End Function

    ''' <summary>
    ''' Turns one three-digit group into words, reading the hundreds, tens and units digits in turn.
    ''' Tingkat2 is the group's position from KonvertInd (1 for trillions to 5 for units), and it
    ''' matters only for the digit 1 in the units place.
    ''' </summary>
    Function RatusanInd(ByVal Pecahan As String, ByVal Tingkat2 As Byte) As String

        Dim Angka(10) As String
        Dim StrRtn As String
        Dim i As Integer
        Dim SatuanInd(9) As String

        Angka(0) = "satu "
        Angka(1) = "dua "
        Angka(2) = "tiga "
        Angka(3) = "empat "
        Angka(4) = "lima "
        Angka(5) = "enam "
        Angka(6) = "tujuh "
        Angka(7) = "delapan "
        Angka(8) = "sembilan "

        SatuanInd(0) = "ratus "
        SatuanInd(1) = "puluh "
        SatuanInd(2) = ""
        StrRtn = ""

        Try
            For i = 1 To 3
                ' Zero digits match no Case and add nothing.
                Select Case CByte(Val(Mid(Pecahan, i, 1)))
                    Case 1
                        If i = 1 Then
                            ' A 1 in the hundreds place gives "seratus"; plain assignment is
                            ' enough because this is always the first digit read.
                            StrRtn = "seratus "
                        ElseIf i = 2 Then
                            ' A 1 in the tens place consumes the units digit as well, giving 10 to
                            ' 19 as one word. For example, "115" gives "seratus lima belas". The
                            ' For loop then moves i past 3, so the units digit is not read twice.
                            i = i + 1
                            Select Case CByte(Val(Mid(Pecahan, i, 1)))
                                Case 0
                                    StrRtn = StrRtn & "sepuluh "
                                Case 1
                                    StrRtn = StrRtn & "sebelas "
                                Case Else
                                    StrRtn = StrRtn & Angka(CByte(Val(Mid(Pecahan, i, 1))) - 1) & "belas "
                            End Select
                        Else
                            ' Only a group of exactly 001 at the thousands level becomes "se",
                            ' giving "seribu". For example, 101 at that level gives "seratus satu
                            ' ribu".
                            If Tingkat2 = 4 And Val(Pecahan) = 1 Then
                                'Kasus khusus satuan : 1 ribu
                                StrRtn = StrRtn & "se"
                            ElseIf Tingkat2 = 4 Or Tingkat2 = 3 Or Tingkat2 = 5 Or Tingkat2 = 2 Or Tingkat2 = 1 Or Val(Pecahan) = 0 Then
                                StrRtn = StrRtn & "satu "
                            Else
                                StrRtn = StrRtn & "se"
                            End If
                        End If
                    Case Is <> 0
                        ' Digits 2 to 9 take their word from Angka, where index 0 holds "satu",
                        ' plus "ratus", "puluh" or nothing depending on their place.
                        StrRtn = StrRtn & Angka(CByte(Val(Mid(Pecahan, i, 1))) - 1) & SatuanInd(i - 1)
                End Select
            Next i
        Catch exc As Exception
            MsgBox(exc.Source & ";" & exc.Message, vbOKOnly, " Error >> ")
        End Try

        RatusanInd = StrRtn

    End Function

    Function AmbilSblmKoma(ByVal NilaiNya As Decimal) As Decimal
        ' Keeps the text before the first "." and converts it back, so 12.5 becomes 12; it is
        ' called only after KonvertInd has found a separator.
        AmbilSblmKoma = CDec(Microsoft.VisualBasic.Left(CStr(NilaiNya), InStr(CStr(NilaiNya), ".") - 1))
    End Function
End Class
