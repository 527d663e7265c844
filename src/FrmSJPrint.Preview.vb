' Builds a Crystal Reports preview of records with TRStat=2 from the fajual tables. It covers the
' number range typed in two text boxes, or every such record when both boxes are empty.
' BtnPreview_Click runs up to four queries in a fixed order on one MySQL connection. They load
' header rows, then line rows that drive padding of each group, then subtotals written back onto
' loaded rows, then line rows appended as records of their own. All of them fill the single table
' DSJual1.Tables(NmTrans), which is cleared first and then bound to one of two report classes
' picked by RBtn1 or RBtn2. RBtn1 matches the range on JualNo2 and RBtn2 on JualNo1; the title and
' CONS parameters and the viewer's print and export buttons are set last.
Imports System
Imports MySql.Data.MySqlClient
Imports System.Data.DataTable
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmSJPrint
    Inherits System.Windows.Forms.Form

    ' The note tables (prefix, form number), the report table in DSJual, the report's title and
    ' code parameters, the title's separators, and the form code of the notes.
    Dim FAjual As String = "fajual"
    ''' <summary>
    ''' Sits between FAjual and a one-letter suffix in every table name, so with these values the
    ''' queries read fajual01a, fajual01c and fajual01d.
    ''' </summary>
    Dim NumForm As String = "01"
    Dim NmTrans As String = "NmTrans"
    Dim pjudul As String = "JUDUL"
    Dim pcons As String = "CONS"
    Dim pemisah As String = " "
    Dim nolDepan As String = "0"
    ''' <summary>
    ''' SuratJalan is passed to F_formcode, and its result KodeTr is put in front of Src1 in column
    ''' 12 of every row this form adds.
    ''' </summary>
    Private Class FKode
        Public Const SuratJalan As String = "SJ"
    End Class
    ''' <summary>
    ''' StrMng is placed between JualNo1 and MngUs in column 13 of each header row; nothing in this
    ''' code assigns it.
    ''' </summary>
    Private Class MngUsNm
        Public Shared StrMng As String = ""
    End Class

    ''' <summary>
    ''' Needs RBtn1 or RBtn2 checked: with neither, strsql stays empty, the first ExecuteReader
    ''' throws, the Catch shows its message, and no report is given to the viewer.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' The check compares text, not numbers, so a range typed as 9 to 10 is refused because
        ' "10" sorts before "9"; only TBoxNo2 is trimmed here.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            Call TBoxNo1.Focus()
            Exit Sub
        End If
        Dim ConMy As MySqlConnection = New MySqlConnection

        Me.Cursor = Cursors.WaitCursor
        Dim strsql As String = ""
        Dim RptSJPrint As Object
        Dim strjdl As String

        ' The database is the one named in CmbHRD, so the same fajual table names resolve in
        ' whichever database is picked there.
        ConMy = FKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, CmbHRD.Text.Trim)
        Try
            ConMy.Open()

            Dim trda As New WELTEVIKTra()
            Dim KodeTr As String
            KodeTr = trda.F_formcode(FKode.SuratJalan)
            ' Text in either box switches to the range filter, and both @No1 and @No2 are bound
            ' from the raw box text. In the range cases both radio choices sort by JualNo2;
            ' without a range RBtn2 sorts by JualNo1.
            If TBoxNo1.Text.Trim <> "" Or TBoxNo2.Text.Trim <> "" Then
                If RBtn1.Checked Then
                    strsql = "Select * From " & FAjual & NumForm & _
                            "a Where JualNo2 between @No1 and @No2 and " & _
                            "TRStat=2 Order By JualNo2"
                End If
                If RBtn2.Checked Then
                    strsql = "Select * From " & FAjual & NumForm & _
                            "a Where JualNo1 between @No1 and @No2 and " & _
                            "TRStat=2 Order By JualNo2"
                End If
            Else
                If RBtn1.Checked Then
                    strsql = "Select * From " & FAjual & NumForm & _
                            "a Where TRStat=2 Order By JualNo2"
                End If

                If RBtn2.Checked Then
                    strsql = "Select * From " & FAjual & NumForm & _
                            "a Where TRStat=2 Order By JualNo1"
                End If
            End If

            Dim cmdMyA As New MySqlCommand(strsql, ConMy)
            cmdMyA.Parameters.AddWithValue("@No1", TBoxNo1.Text)
            cmdMyA.Parameters.AddWithValue("@No2", TBoxNo2.Text)
            ' A MySQL connection carries only one open reader at a time, so each later query on
            ' ConMy closes the previous reader before its own ExecuteReader.
            Dim drMyA As MySqlDataReader = cmdMyA.ExecuteReader

            Dim ItmNo, ItmNo1 As String
            Dim St11, St12, St5, st6 As String
            Dim dr As DataRow
            With DSJual1
                ' The table is cleared only after the header query has run, so a failure in that
                ' query leaves the previous preview rows in place.
                .Tables(NmTrans).Clear()
            End With

            While drMyA.Read
                dr = DSJual1.Tables(NmTrans).NewRow

                ' Each header field goes to a fixed column index of NmTrans. Most nullable fields
                ' become empty text, but QtyNt is read with GetDecimal, which throws on NULL and
                ' sends control to the Catch.
                dr(0) = IIf(IsDBNull(drMyA("JualDate")), "", drMyA("JualDate"))
                dr(1) = drMyA("JualNo1")
                dr(2) = IIf(IsDBNull(drMyA("GdgCust")), "", drMyA("GdgCust"))
                dr(3) = ""
                dr(4) = IIf(IsDBNull(drMyA("Kepada")), "", drMyA("Kepada"))
                St11 = IIf(IsDBNull(drMyA("Fkt1")), "", drMyA("Fkt1"))
                St12 = IIf(IsDBNull(drMyA("Fkt2")), "", drMyA("Fkt2"))
                ' Both parts are joined even when missing, so two NULL values still leave a comma
                ' and space in column 14.
                dr(14) = St11 & ", " & St12
                st6 = IIf(IsDBNull(drMyA("JualPrn")), "", drMyA("JualPrn"))
                dr(8) = st6
                ' st6 is reused after column 8 has taken its earlier value; column 17 gets
                ' KodeCabang followed by the sales name.
                st6 = KodeCabang & IIf(IsDBNull(drMyA("SalesNm")), "", drMyA("SalesNm"))
                dr(17) = st6
                dr(16) = IIf(IsDBNull(drMyA("DriverNm")), "", drMyA("DriverNm"))
                dr(18) = IIf(IsDBNull(drMyA("LokasiNm")), "", drMyA("LokasiNm"))
                dr(19) = IIf(IsDBNull(drMyA("BrgNm")), "", drMyA("BrgNm"))
                dr(5) = drMyA.GetDecimal("QtyNt")
                dr(6) = IIf(IsDBNull(drMyA("StatShip")), "", drMyA("StatShip"))
                dr(9) = IIf(IsDBNull(drMyA("Info1")), "", drMyA("Info1"))
                dr(10) = IIf(IsDBNull(drMyA("Info2")), "", drMyA("Info2"))
                dr(11) = IIf(IsDBNull(drMyA("Info3")), "", drMyA("Info3"))
                dr(12) = KodeTr & drMyA("Src1")

                St5 = drMyA("JualNo1") & " " & _
                     MngUsNm.StrMng & " " & _
                    IIf(IsDBNull(drMyA("MngUs")), "", drMyA("MngUs"))

                dr(13) = St5
                dr(15) = IIf(IsDBNull(drMyA("Ket1")), "", drMyA("Ket1"))

                ' Columns 20 to 22 get empty text on every row this method adds, header and line
                ' rows alike.
                dr(20) = ""
                dr(21) = ""
                dr(22) = ""

                DSJual1.Tables(NmTrans).Rows.Add(dr)
            End While

            drMyA.Close()

            With DSJual1
                Dim drd As DataRow()
                ' The padding and subtotal stages run only when the header query loaded at least
                ' one row, and the appended-line stages below check the same count.
                If .Tables(NmTrans).Rows.Count > 0 Then
                    Dim len1 As Integer
                    Dim len2 As Integer
                    Dim drdA As DataRow()
                    ' Line rows of the same headers are fetched through the join
                    ' a.JualNo=f.JualNo1; each one only triggers padding and supplies the values
                    ' copied into padding rows.
                    If TBoxNo1.Text.Trim <> "" Or TBoxNo2.Text.Trim <> "" Then
                        If RBtn1.Checked Then
                            strsql = "Select a.JualNo, a.SrNo, a.BrgNm, a.QtyNt, f.Src1 From " & FAjual & NumForm & "c a, " & FAjual & NumForm & "a f Where a.JualNo=f.JualNo1 and " & _
                                    "f.JualNo2 between @No1 and @No2 and " & _
                                    "f.TrStat=2 Order by f.JualNo2, a.SrNo"
                        End If
                        If RBtn2.Checked Then
                            strsql = "Select a.JualNo, a.SrNo, a.BrgNm, a.QtyNt, f.Src1 From " & FAjual & NumForm & "c a, " & FAjual & NumForm & "a f Where a.JualNo=f.JualNo1 and " & _
                                    "f.JualNo1 between @No1 and @No2 and " & _
                                    "f.TrStat=2 Order by f.JualNo2, a.SrNo"
                        End If
                    Else
                        If RBtn1.Checked Then
                            strsql = "Select a.JualNo, a.SrNo, a.BrgNm, a.QtyNt, f.Src1 From " & FAjual & NumForm & "c a, " & FAjual & NumForm & "a f Where a.JualNo=f.JualNo1 and " & _
                                    " f.TRStat=2 Order by f.JualNo2, a.SrNo"
                        End If

                        If RBtn2.Checked Then
                            strsql = "Select a.JualNo, a.SrNo, a.BrgNm, a.QtyNt, f.Src1 From " & FAjual & NumForm & "c a, " & FAjual & NumForm & "a f Where a.JualNo=f.JualNo1 and " & _
                                    " f.TRStat=2 Order by f.JualNo1, a.SrNo"
                        End If
                    End If
                    cmdMyA = New MySqlCommand(strsql, ConMy)
                    cmdMyA.Parameters.AddWithValue("@No1", TBoxNo1.Text)
                    cmdMyA.Parameters.AddWithValue("@No2", TBoxNo2.Text)
                    drMyA = cmdMyA.ExecuteReader
                    While drMyA.Read
                        ' len1 is one more than the number of NmTrans rows whose JualNo1 equals
                        ' this JualNo. The count includes padding rows already added for an
                        ' earlier line of the same JualNo.
                        ItmNo = drMyA("JualNo")
                        drd = .Tables(NmTrans).Select("JualNo1='" & ItmNo & "'", "BrgNm")
                        len1 = 1
                        For Each drw In drd
                            len1 = len1 + 1
                        Next
                        ' The same rows are selected again only to test whether any exist. Each
                        ' branch leaves the loop after its first pass, so the body runs once per
                        ' line row, or not at all when no row matches.
                        drdA = .Tables(NmTrans).Select("JualNo1='" & ItmNo & "'", "BrgNm")

                        For Each drw In drdA
                            ' Fewer than 24 rows: add 25 - len1 rows to reach 24. Example: 3 rows
                            ' give len1 = 4, so Y runs 5 to 25 and 21 rows are added. The next
                            ' line of that JualNo then finds 24 rows and len1 = 25, and neither
                            ' branch adds anything.
                            If len1 < 25 Then
                                len2 = len1 + 1
                                For Y = len2 To 25
                                    dr = .Tables(NmTrans).NewRow
                                    ' Padding rows carry the JualNo and copy this line's BrgNm,
                                    ' QtyNt and Src1 code rather than blanks; no other column is
                                    ' set on them.
                                    dr(1) = ItmNo
                                    dr(19) = IIf(IsDBNull(drMyA("BrgNm")), "", drMyA("BrgNm"))
                                    dr(5) = drMyA.GetDecimal("QtyNt")
                                    dr(12) = KodeTr & drMyA("Src1")
                                    dr(20) = ""
                                    dr(21) = ""
                                    dr(22) = ""

                                    .Tables(NmTrans).Rows.Add(dr)
                                Next
                                Exit For
                            ElseIf (len1 > 25) Then
                                ' len2 is where the current row count falls within a block of 24.
                                ' Example: 30 rows give len1 = 31 and len2 = (29 Mod 24) + 1 = 6,
                                ' so 18 rows are added and the group holds 48, two full blocks.
                                len2 = ((len1 - 2) Mod 24) + 1
                                ' A count that is already a multiple of 24, such as 48 (len1 = 49,
                                ' len2 = 24), adds no rows.
                                If len2 < 24 Then
                                    For Y = len1 + 1 To len1 + (24 - len2)
                                        dr = .Tables(NmTrans).NewRow
                                        dr(1) = ItmNo
                                        dr(19) = IIf(IsDBNull(drMyA("BrgNm")), "", drMyA("BrgNm"))
                                        dr(5) = drMyA.GetDecimal("QtyNt")
                                        dr(12) = KodeTr & drMyA("Src1")
                                        dr(20) = ""
                                        dr(21) = ""
                                        dr(22) = ""
                                        .Tables(NmTrans).Rows.Add(dr)
                                    Next
                                ElseIf len2 = 24 Then
                                Else
                                    For y = len1 + 1 To len1 + (24 - len2) + (26 - len1)
                                        dr = .Tables(NmTrans).NewRow
                                        dr(1) = ItmNo
                                        dr(19) = IIf(IsDBNull(drMyA("BrgNm")), "", drMyA("BrgNm"))
                                        dr(5) = drMyA.GetDecimal("QtyNt")
                                        dr(12) = KodeTr & drMyA("Src1")
                                        dr(20) = ""
                                        dr(21) = ""
                                        dr(22) = ""
                                        .Tables(NmTrans).Rows.Add(dr)
                                    Next
                                End If
                                Exit For
                            End If
                            Exit For
                        Next
                    End While

                    drMyA.Close()

                    If TBoxNo1.Text.Trim <> "" Or TBoxNo2.Text.Trim <> "" Then
                        ' Like the header and line queries, this query filters on JualNo1 when
                        ' RBtn2 is checked.
                        strsql = "Select a.JualNo, a.SubTtl From " & FAjual & NumForm & "a a, " & FAjual & NumForm & "d f Where a.JualNo=f.FkJualNo and " & _
                            IIf(RBtn2.Checked, "f.JualNo1", "f.JualNo2") & " between @No1 and @No2 and " & _
                            "a.TrStat=2 Order By f.JualNo2"
                    Else
                        ' Without a range, every TrStat=2 row of the a table that has a d row
                        ' joined through FkJualNo returns a subtotal.
                        strsql = "Select a.JualNo, a.SubTtl From " & FAjual & NumForm & "a a, " & FAjual & NumForm & "d f Where a.JualNo=f.FkJualNo and " & _
                            "a.TrStat=2 Order By f.JualNo2"
                    End If
                    cmdMyA = New MySqlCommand(strsql, ConMy)
                    cmdMyA.Parameters.AddWithValue("@No1", TBoxNo1.Text)
                    cmdMyA.Parameters.AddWithValue("@No2", TBoxNo2.Text)
                    drMyA = cmdMyA.ExecuteReader
                    ' SubTtl goes into column 9 of the first row found by the JualNo column,
                    ' replacing what was put there for that row; any further matching rows keep
                    ' their value.
                    While drMyA.Read
                        ItmNo = drMyA("JualNo")
                        drd = .Tables(NmTrans).Select("JualNo='" & ItmNo & "'")

                        For Each drw In drd
                            drw(9) = drMyA("SubTtl")
                            Exit For
                        Next
                    End While
                    drMyA.Close()

                End If
                ' Appends each line row as a record of its own after the padding has run, so these
                ' rows are not counted by it. Because the query also joins the d table on
                ' a.JualNo=f.JualNo1, a header with no matching d row adds no lines here.
                If RBtn1.Checked Then
                    If .Tables(NmTrans).Rows.Count > 0 Then
                        If TBoxNo1.Text.Trim <> "" Or TBoxNo2.Text.Trim <> "" Then
                            strsql = "Select a.JualNo, a.Src1, b.SrNo, b.BrgNm, b.QtyNt From " & FAjual & NumForm & "c b, " & FAjual & NumForm & "a a, " & FAjual & NumForm & "d f Where a.JualNo=b.JualNo and " & _
                                     "a.JualNo=f.JualNo1 and " & _
                                     "f.JualNo2 between @No1 and @No2 and " & _
                                     "a.TrStat=2 Order By f.JualNo2, b.SrNo"
                        Else
                            strsql = "Select a.JualNo, a.Src1, b.SrNo, b.BrgNm, b.QtyNt From " & FAjual & NumForm & "c b, " & FAjual & NumForm & "a a, " & FAjual & NumForm & "d f Where a.JualNo=b.JualNo and " & _
                                     "a.JualNo=f.JualNo1 and " & _
                                     "a.TrStat=2 Order By f.JualNo2, b.SrNo"
                        End If
                        cmdMyA = New MySqlCommand(strsql, ConMy)
                        cmdMyA.Parameters.AddWithValue("@No1", TBoxNo1.Text)
                        cmdMyA.Parameters.AddWithValue("@No2", TBoxNo2.Text)
                        drMyA = cmdMyA.ExecuteReader

                        While drMyA.Read
                            ' ItmNo is a String, so a NULL SrNo arrives as the text 0, and that
                            ' text fills column 0, which holds the date on header rows.
                            ItmNo = IIf(IsDBNull(drMyA("SrNo")), 0, drMyA("SrNo"))
                            drd = .Tables(NmTrans).Select("SrNo=" & ItmNo, "SrNo")

                            dr = .Tables(NmTrans).NewRow

                            dr(0) = ItmNo
                            dr(1) = drMyA("JualNo")
                            dr(19) = IIf(IsDBNull(drMyA("BrgNm")), "", drMyA("BrgNm"))
                            dr(5) = drMyA.GetDecimal("QtyNt")
                            dr(12) = KodeTr & drMyA("Src1")
                            dr(20) = ""
                            dr(21) = ""
                            dr(22) = ""

                            .Tables(NmTrans).Rows.Add(dr)
                            ItmNo1 = drMyA("JualNo")
                        End While
                        drMyA.Close()
                    End If
                End If

                ' This stage matches the one for RBtn1 except that the range is applied to
                ' f.JualNo1.
                If RBtn2.Checked Then
                    If .Tables(NmTrans).Rows.Count > 0 Then
                        If TBoxNo1.Text.Trim <> "" Or TBoxNo2.Text.Trim <> "" Then
                            strsql = "Select a.JualNo, a.Src1, b.SrNo, b.BrgNm, b.QtyNt From " & FAjual & NumForm & "c b, " & FAjual & NumForm & "a a, " & FAjual & NumForm & "d f Where a.JualNo=b.JualNo and " & _
                                     "a.JualNo=f.JualNo1 and " & _
                                     "f.JualNo1 between @No1 and @No2 and " & _
                                     "a.TrStat=2 Order By f.JualNo2, b.SrNo"
                        Else
                            strsql = "Select a.JualNo, a.Src1, b.SrNo, b.BrgNm, b.QtyNt From " & FAjual & NumForm & "c b, " & FAjual & NumForm & "a a, " & FAjual & NumForm & "d f Where a.JualNo=b.JualNo and " & _
                                     "a.JualNo=f.JualNo1 and " & _
                                     "a.TrStat=2 Order By f.JualNo2, b.SrNo"
                        End If
                        cmdMyA = New MySqlCommand(strsql, ConMy)
                        cmdMyA.Parameters.AddWithValue("@No1", TBoxNo1.Text)
                        cmdMyA.Parameters.AddWithValue("@No2", TBoxNo2.Text)
                        drMyA = cmdMyA.ExecuteReader

                        While drMyA.Read
                            ItmNo = IIf(IsDBNull(drMyA("SrNo")), 0, drMyA("SrNo"))
                            drd = .Tables(NmTrans).Select("SrNo=" & ItmNo, "SrNo")

                            dr = .Tables(NmTrans).NewRow

                            dr(0) = ItmNo
                            dr(1) = drMyA("JualNo")
                            dr(19) = IIf(IsDBNull(drMyA("BrgNm")), "", drMyA("BrgNm"))
                            dr(5) = drMyA.GetDecimal("QtyNt")
                            dr(12) = KodeTr & drMyA("Src1")
                            dr(20) = ""
                            dr(21) = ""
                            dr(22) = ""

                            .Tables(NmTrans).Rows.Add(dr)
                            ItmNo1 = drMyA("JualNo")
                        End While
                        drMyA.Close()
                    End If
                End If

        End With

        Catch ex As Exception
            ' After the message, execution carries on. The connection is closed and the report is
            ' still bound to whatever rows DSJual1 holds at that point.
            MessageBox.Show("Proses Transaksi Tidak Berhasil, " & ex.Message)

        End Try

        ' Runs after both success and a caught failure, closing the connection that all readers
        ' shared.
        ConMy.Close()

        If RBtn1.Checked Then
            ' RBtn1 shows RptFrmSJPrint, with both print and export enabled only when intfprint is
            ' 1.
            RptSJPrint = New RptFrmSJPrint

            ' The title is the upper-cased company name, then the date and time separated by
            ' pemisah. Right(nolDepan & n, 2) keeps the last two characters, so a one-digit
            ' month or day gets nolDepan in front. Hour, minute and second are not padded.
            strjdl = Trim(Ps_comID.ToUpper) & _
                   pemisah & Year(Now) & Strings.Right(nolDepan & Month(Now), 2) & _
                   Strings.Right(nolDepan & DateAndTime.Day(Now), 2) & pemisah & _
                   Hour(TimeOfDay) & pemisah & Minute(TimeOfDay) & pemisah & _
                    Second(TimeOfDay)

            ' Data and both parameters are set before the report becomes the viewer's source;
            ' RptSJPrint is declared as Object, so these calls are resolved at run time.
            RptSJPrint.SetDataSource(DSJual1)
            RptSJPrint.SetParameterValue(pjudul, strjdl)
            RptSJPrint.SetParameterValue(pcons, strcons)

            CRptV.Visible = True
            SetReportSource(CRptV, RptSJPrint)
            If intfprint = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True

            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If

        If RBtn2.Checked Then
            ' RBtn2 uses RptFrmPLPrint over the same DSJual1 and the same title, built the same
            ' way as above. Its print button stays hidden in both cases, and only export follows
            ' intfprint.
            RptSJPrint = New RptFrmPLPrint

            strjdl = Trim(Ps_comID.ToUpper) & _
                   pemisah & Year(Now) & Strings.Right(nolDepan & Month(Now), 2) & _
                   Strings.Right(nolDepan & DateAndTime.Day(Now), 2) & pemisah & _
                   Hour(TimeOfDay) & pemisah & Minute(TimeOfDay) & pemisah & _
                    Second(TimeOfDay)

            RptSJPrint.SetDataSource(DSJual1)
            RptSJPrint.SetParameterValue(pjudul, strjdl)
            RptSJPrint.SetParameterValue(pcons, strcons)

            CRptV.Visible = True
            SetReportSource(CRptV, RptSJPrint)
            If intfprint = 1 Then
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = True

            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If

        ' The cursor set to wait at the start returns to default once the report, if any, has been
        ' shown.
        Me.Cursor = Cursors.Default
    End Sub

End Class
