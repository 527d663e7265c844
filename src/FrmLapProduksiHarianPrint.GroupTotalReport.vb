' PPH2 fills the ITBuat table of a new DSLapProduksi dataset from two MySQL queries, then shows
' that dataset in CRptV. Both queries cover branch KodeCabang and the dates from Dtp1 to Dtp2. The
' first query adds one table row per result row. The second writes a value into HR0006 of the rows
' whose HR0001 matches its key. A final pass sums the split quantities in HR0006 and HRPPJ for
' each HR0001 group and writes a "Kg…g" total into HRPERSEN of that group's rows, so it depends on
' the second query having run first. Every SQL fragment, table name, column name, number and
' caption comes from resource-backed read-only properties, and the parameterless Format() supplies
' the caption date pattern.
Imports MySql.Data.MySqlClient
Partial Public Class FrmLapProduksiHarianPrint
    Inherits System.Windows.Forms.Form

    Sub PPH2()
        Dim MysqlConn As New MySql.Data.MySqlClient.MySqlConnection
        Dim ReportName As String
        Me.Cursor = Cursors.WaitCursor
        Dim SqlStr As String = ""
        ' creditt becomes the prefix of HR0001k and debitt the prefix of HRFK; each is joined to
        ' its value with ":".
        Dim creditt As String = ClsTra.F_formcode(CrCore)
        Dim debitt As String = ClsTra.F_formcode(SaCore)

        ' The connection is opened inside the Try but closed after it, so Close runs whether the
        ' queries succeed or fail.
        MysqlConn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        If Not CBoLok.Text.Trim = "" AndAlso CBoLok.ActiveRow IsNot Nothing Then
            Dim lokstr As String = CBoLok.ActiveRow.Cells(C_LokasiCORE).Text.Trim
        End If
        Dim ds As New DSLapProduksi
        Dim oDataReader As MySqlDataReader

        Try
            MysqlConn.Open()

            ' Only the text "' and '" between the two dates is written here. Any quote before the
            ' first date or after the second must come from SqlTglMulai and SqlOrder, which are
            ' concatenated around the dates.
            SqlStr = MeCore
            SqlStr += MeCoreWhere
            SqlStr += SqlCabang & KodeCabang & SqlTglMulai & Dtp1.Value.ToString("yyyy-MM-dd") & "' and '" & Dtp2.Value.ToString("yyyy-MM-dd") & SqlOrder
            oDataReader = New MySqlCommand(SqlStr, MysqlConn).ExecuteReader
            ds.Tables(ITBuat).Clear()

            Do While oDataReader.Read
                Dim dr As DataRow = ds.Tables(ITBuat).NewRow
                ' IIf evaluates both of its branches, so Item is read even when the value is null.
                ' Null text columns become "" and null numeric ones become A0.
                dr(HR0001) = IIf(IsDBNull(oDataReader.Item(HCHARACTERISTICSNAME)), A0, oDataReader.Item(HCHARACTERISTICSNAME))
                ' HR0001k carries the creditt prefix only when HR0001 is above A0; otherwise it
                ' copies the bare value.
                If dr(HR0001) > A0 Then
                    dr(HR0001k) = creditt & ":" & dr(HR0001)
                Else : dr(HR0001k) = dr(HR0001)
                End If

                dr(HR0002) = oDataReader.Item(VPRODUCTID)
                dr(HR0003) = IIf(IsDBNull(oDataReader.Item(VNAME)), "", oDataReader.Item(VNAME))
                dr(HR0004) = IIf(IsDBNull(oDataReader.Item(HCHARACTERISTICSLONGDESCR)), "", oDataReader.Item(HCHARACTERISTICSLONGDESCR))
                dr(HR0004k) = IIf(IsDBNull(oDataReader.Item(IMStartDate)), "", oDataReader.Item(IMStartDate))
                ' HRFK always gets the debitt prefix, even when a null customer name has been
                ' turned into "".
                dr(HRFK) = debitt & ":" & IIf(IsDBNull(oDataReader.Item(VNAMECUSTOMER)), "", oDataReader.Item(VNAMECUSTOMER))
                dr(HR0005) = oDataReader.Item(VNO)
                dr(HR0006) = IIf(IsDBNull(oDataReader.Item(ICREATEDBY)), "", oDataReader.Item(ICREATEDBY))
                dr(HR0007) = IIf(IsDBNull(oDataReader.Item(VQA0008)), A0, oDataReader.Item(VQA0008))
                dr(HR0008) = IIf(IsDBNull(oDataReader.Item(VQA0015)), "", oDataReader.Item(VQA0015))
                dr(HR0009) = IIf(IsDBNull(oDataReader.Item(VQA0033)), "", oDataReader.Item(VQA0033))
                dr(HR0010) = IIf(IsDBNull(oDataReader.Item(VQA0032)), "", oDataReader.Item(VQA0032))
                dr(HR0011) = IIf(IsDBNull(oDataReader.Item(VQA0027)), "", oDataReader.Item(VQA0027))
                dr(HR0012) = IIf(IsDBNull(oDataReader.Item(VNOEFAKTUR)), "", oDataReader.Item(VNOEFAKTUR))
                dr(HR0013) = IIf(IsDBNull(oDataReader.Item(VQA0020)), A0, oDataReader.Item(VQA0020))
                ds.Tables(ITBuat).Rows.Add(dr)

            Loop
            oDataReader.Close()

            ' The second query and the totals run only if the first query returned rows. With no
            ' rows the report is still built, from an empty table.
            If ds.Tables(ITBuat).Rows.Count > A0 Then

                SqlStr = MeCore2
                SqlStr += MeCore2Where
                ' The second query reuses the branch and period, but with its own date clause
                ' SqlTglMulai2 and closing clause SqlGroup2.
                SqlStr += SqlCabang & KodeCabang & SqlTglMulai2 & Dtp1.Value.ToString("yyyy-MM-dd") & "' and '" & Dtp2.Value.ToString("yyyy-MM-dd") & SqlGroup2
                oDataReader = New MySqlCommand(SqlStr, MysqlConn).ExecuteReader
                While oDataReader.Read
                    ' Each result row gives a key from MERECID and a value from VRATJAM. The value
                    ' overwrites HR0006 in every ITBuat row found by the filter FltHR0001 & key.
                    ' Rows that no key matches keep the HR0006 text from the first query.
                    Dim col As Integer = IIf(IsDBNull(oDataReader.Item(MERECID)), "", oDataReader.Item(MERECID))
                    Dim PERSEN1 As Decimal = IIf(IsDBNull(oDataReader.Item(VRATJAM)), A0, oDataReader.Item(VRATJAM))
                    Dim DRP() As DataRow = ds.Tables(ITBuat).Select(FltHR0001 & col, VMONTH)
                    For i = A0 To DRP.Length - A1
                        DRP(i)(HR0006) = PERSEN1
                    Next
                End While
                oDataReader.Close()

                ' qty1 and qty1M hold the two parts of the running total for the current group.
                ' bk1 holds the HR0001 of the group being summed, and sm1 the HR0001 of the
                ' current row.
                Dim qty1 As Integer
                Dim qty1M As Integer

                Dim bk1 As Integer = A0
                Dim sm1 As Integer = A0

                ' Rows are walked in VMONTH order only, so a group closes whenever HR0001 changes
                ' between consecutive rows. A group whose rows are not adjacent in that order is
                ' totalled more than once, and each later write replaces the earlier one in
                ' HRPERSEN.
                Dim dbu() As DataRow = ds.Tables(ITBuat).Select("", VMONTH)
                For Each dbu1 In dbu
                    sm1 = dbu1(HR0001)
                    ' When HR0001 changes, the finished group's total is written to all rows whose
                    ' HR0001 equals bk1, and both sums restart from A0.
                    If bk1 <> sm1 Then
                        ' This is the carry step. The part of qty1M that is a whole multiple of
                        ' A1000 is divided by A500 and added to the Kg figure, and only the
                        ' remainder modulo A1000 stays in qty1M.
                        Dim permhm As Integer = CInt((qty1M - qty1M Mod A1000) / A500)
                        qty1M = qty1M Mod A1000

                        Dim DRM() As DataRow = ds.Tables(ITBuat).Select(FltHR0001 & bk1, VMONTH)
                        For i = A0 To DRM.Length - A1
                            ' & binds more loosely than +, so qty1 and permhm are added as numbers
                            ' before being joined with "Kg", qty1M and "g". The result has no
                            ' separators between the parts.
                            DRM(i)(HRPERSEN) = qty1 + permhm & "" & "Kg" & qty1M & "" & "g"
                        Next
                        qty1 = A0
                        qty1M = A0
                    End If
                    ' bk1 still holds A0 only before the first row is summed. The assignment at
                    ' the end of the loop then keeps it equal to the previous row's HR0001.
                    If bk1 = A0 Then
                        bk1 = dbu1(HR0001)
                    End If

                    ' HR0006 is split on Chr(A1 + A45). The first part adds to qty1, and the
                    ' second part adds to qty1M only when there are exactly A2 parts. Non-numeric
                    ' parts are skipped.
                    Dim Hrm1 As String = dbu1(HR0006).ToString
                    Dim sp1() As String = Hrm1.Split(Chr(A1 + A45))
                    If IsNumeric(sp1(A0)) Then qty1 = qty1 + Integer.Parse(sp1(A0))
                    If sp1.Length = A2 AndAlso IsNumeric(sp1(A1)) Then
                        qty1M = qty1M + Integer.Parse(sp1(A1))
                    End If

                    ' HRPPJ is not filled in this method. A null cell turns into "", which is not
                    ' numeric, so it adds nothing.
                    Dim Hrm2 As String = dbu1(HRPPJ).ToString
                    Dim sp2() As String = Hrm2.Split(Chr(A1 + A45))
                    If IsNumeric(sp2(A0)) Then qty1 = qty1 + Integer.Parse(sp2(A0))
                    If sp2.Length = A2 Then
                        If IsNumeric(sp2(A1)) Then
                            qty1M = qty1M + Integer.Parse(sp2(A1))
                        End If
                    End If

                    bk1 = dbu1(HR0001)
                Next

                ' The last group is never closed inside the loop, so it is written here in the
                ' same way, but only when either sum is above A0.
                If qty1 > A0 Or qty1M > A0 Then
                    Dim permhm As Integer = CInt((qty1M - qty1M Mod A1000) / A500)
                    qty1M = qty1M Mod A1000

                    Dim DRM() As DataRow = ds.Tables(ITBuat).Select(FltHR0001 & bk1, VMONTH)
                    For i = A0 To DRM.Length - A1
                        DRM(i)(HRPERSEN) = qty1 + permhm & "" & "Kg" & qty1M & "" & "g"
                    Next
                End If

            End If
        Catch ex As Exception
            ' A failure in either query or in the totals is reported in a message box. The method
            ' then still shows the report with whatever rows the table holds at that point.
            Dim er1 As DialogResult = MessageBox.Show("Gagal Membaca Data Pada Database, Error : " & ex.Message)
        End Try
        MysqlConn.Close()

        Dim crpt As New RptLapFrmPHPrint3
        ' Month and day are left-padded with Tol to two characters. The time parts are padded with
        ' "0", so 9:05:07 becomes "090507".
        ReportName = RptJudul & Ps_comID.ToUpper.Trim & " - " & Now.Year & _
            Microsoft.VisualBasic.Right(Tol & Now.Month, 2) & _
            Microsoft.VisualBasic.Right(Tol & Now.Day, 2) & _
            " - " & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
        ' SqlStr is reused here as the period caption: both dates in the Format() pattern, joined
        ' by " s.d ".
        SqlStr = Dtp1.Value.ToString(Format) + " s.d " + Dtp2.Value.ToString(Format)

        ' The dataset becomes the report's data. Rcap01 receives the title with its timestamp and
        ' Rcap02 the period text.
        crpt.SetDataSource(ds)
        crpt.SetParameterValue(Rcap01, ReportName)
        crpt.SetParameterValue(Rcap02, SqlStr)
        CRptV.Visible = True
        SetReportSource(CRptV, crpt)
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        End If

        ' The wait cursor set at the start is reset only here, after the report has been attached
        ' to the viewer.
        Me.Cursor = Cursors.Default
    End Sub

    ' Hidden lookups: PPH2 names its SQL, table, columns, numbers and captions only through these
    ' names. They are read by name from the program's resources, the way My.Resources does; none is
    ' shipped, so each reads as Nothing (a number as 0).
    Private ReadOnly Property CrCore As String = My.Resources.ResourceManager.GetString("CrCore")
    Private ReadOnly Property SaCore As String = My.Resources.ResourceManager.GetString("SaCore")
    Private ReadOnly Property C_LokasiCORE As String = My.Resources.ResourceManager.GetString("C_LokasiCORE")
    Private ReadOnly Property MeCore As String = My.Resources.ResourceManager.GetString("MeCore")
    Private ReadOnly Property MeCoreWhere As String = My.Resources.ResourceManager.GetString("MeCoreWhere")
    Private ReadOnly Property SqlCabang As String = My.Resources.ResourceManager.GetString("SqlCabang")
    Private ReadOnly Property SqlTglMulai As String = My.Resources.ResourceManager.GetString("SqlTglMulai")
    Private ReadOnly Property SqlOrder As String = My.Resources.ResourceManager.GetString("SqlOrder")
    Private ReadOnly Property MeCore2 As String = My.Resources.ResourceManager.GetString("MeCore2")
    Private ReadOnly Property MeCore2Where As String = My.Resources.ResourceManager.GetString("MeCore2Where")
    Private ReadOnly Property SqlTglMulai2 As String = My.Resources.ResourceManager.GetString("SqlTglMulai2")
    Private ReadOnly Property SqlGroup2 As String = My.Resources.ResourceManager.GetString("SqlGroup2")
    Private ReadOnly Property ITBuat As String = My.Resources.ResourceManager.GetString("ITBuat")
    Private ReadOnly Property HR0001 As String = My.Resources.ResourceManager.GetString("HR0001")
    Private ReadOnly Property HR0001k As String = My.Resources.ResourceManager.GetString("HR0001k")
    Private ReadOnly Property HR0002 As String = My.Resources.ResourceManager.GetString("HR0002")
    Private ReadOnly Property HR0003 As String = My.Resources.ResourceManager.GetString("HR0003")
    Private ReadOnly Property HR0004 As String = My.Resources.ResourceManager.GetString("HR0004")
    Private ReadOnly Property HR0004k As String = My.Resources.ResourceManager.GetString("HR0004k")
    Private ReadOnly Property HRFK As String = My.Resources.ResourceManager.GetString("HRFK")
    Private ReadOnly Property HR0005 As String = My.Resources.ResourceManager.GetString("HR0005")
    Private ReadOnly Property HR0006 As String = My.Resources.ResourceManager.GetString("HR0006")
    Private ReadOnly Property HR0007 As String = My.Resources.ResourceManager.GetString("HR0007")
    Private ReadOnly Property HR0008 As String = My.Resources.ResourceManager.GetString("HR0008")
    Private ReadOnly Property HR0009 As String = My.Resources.ResourceManager.GetString("HR0009")
    Private ReadOnly Property HR0010 As String = My.Resources.ResourceManager.GetString("HR0010")
    Private ReadOnly Property HR0011 As String = My.Resources.ResourceManager.GetString("HR0011")
    Private ReadOnly Property HR0012 As String = My.Resources.ResourceManager.GetString("HR0012")
    Private ReadOnly Property HR0013 As String = My.Resources.ResourceManager.GetString("HR0013")
    Private ReadOnly Property HRPERSEN As String = My.Resources.ResourceManager.GetString("HRPERSEN")
    Private ReadOnly Property HRPPJ As String = My.Resources.ResourceManager.GetString("HRPPJ")
    Private ReadOnly Property HCHARACTERISTICSNAME As String = My.Resources.ResourceManager.GetString("HCHARACTERISTICSNAME")
    Private ReadOnly Property VPRODUCTID As String = My.Resources.ResourceManager.GetString("VPRODUCTID")
    Private ReadOnly Property VNAME As String = My.Resources.ResourceManager.GetString("VNAME")
    Private ReadOnly Property HCHARACTERISTICSLONGDESCR As String = My.Resources.ResourceManager.GetString("HCHARACTERISTICSLONGDESCR")
    Private ReadOnly Property IMStartDate As String = My.Resources.ResourceManager.GetString("IMStartDate")
    Private ReadOnly Property VNAMECUSTOMER As String = My.Resources.ResourceManager.GetString("VNAMECUSTOMER")
    Private ReadOnly Property VNO As String = My.Resources.ResourceManager.GetString("VNO")
    Private ReadOnly Property ICREATEDBY As String = My.Resources.ResourceManager.GetString("ICREATEDBY")
    Private ReadOnly Property VQA0008 As String = My.Resources.ResourceManager.GetString("VQA0008")
    Private ReadOnly Property VQA0015 As String = My.Resources.ResourceManager.GetString("VQA0015")
    Private ReadOnly Property VQA0033 As String = My.Resources.ResourceManager.GetString("VQA0033")
    Private ReadOnly Property VQA0032 As String = My.Resources.ResourceManager.GetString("VQA0032")
    Private ReadOnly Property VQA0027 As String = My.Resources.ResourceManager.GetString("VQA0027")
    Private ReadOnly Property VNOEFAKTUR As String = My.Resources.ResourceManager.GetString("VNOEFAKTUR")
    Private ReadOnly Property VQA0020 As String = My.Resources.ResourceManager.GetString("VQA0020")
    Private ReadOnly Property MERECID As String = My.Resources.ResourceManager.GetString("MERECID")
    Private ReadOnly Property VRATJAM As String = My.Resources.ResourceManager.GetString("VRATJAM")
    Private ReadOnly Property FltHR0001 As String = My.Resources.ResourceManager.GetString("FltHR0001")
    Private ReadOnly Property VMONTH As String = My.Resources.ResourceManager.GetString("VMONTH")
    Private ReadOnly Property RptJudul As String = My.Resources.ResourceManager.GetString("RptJudul")
    Private ReadOnly Property Tol As String = My.Resources.ResourceManager.GetString("Tol")
    Private ReadOnly Property Rcap01 As String = My.Resources.ResourceManager.GetString("Rcap01")
    Private ReadOnly Property Rcap02 As String = My.Resources.ResourceManager.GetString("Rcap02")
    Private ReadOnly Property A0 As Integer = CInt(My.Resources.ResourceManager.GetObject("A0"))
    Private ReadOnly Property A1 As Integer = CInt(My.Resources.ResourceManager.GetObject("A1"))
    Private ReadOnly Property A2 As Integer = CInt(My.Resources.ResourceManager.GetObject("A2"))
    Private ReadOnly Property A45 As Integer = CInt(My.Resources.ResourceManager.GetObject("A45"))
    Private ReadOnly Property A500 As Integer = CInt(My.Resources.ResourceManager.GetObject("A500"))
    Private ReadOnly Property A1000 As Integer = CInt(My.Resources.ResourceManager.GetObject("A1000"))

    ' The date format of the period caption, a hidden lookup as well; Format with arguments stays
    ' the Visual Basic function for the rest of this form.
    Private Function Format() As String
        Return My.Resources.ResourceManager.GetString("Format")
    End Function

    ''' <summary>
    ''' A member named Format hides the Visual Basic function inside this class, so any
    ''' Format(value, style) call in the form binds to this overload. It passes the call unchanged
    ''' to Strings.Format.
    ''' </summary>
    Private Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
        Return Strings.Format(Expression, Style)
    End Function
End Class
