Imports MySql.Data.MySqlClient
Partial Public Class FrmLapProduksiHarianPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads production rows for the date range, replaces HR0006 with per-group values from a
    ''' second query, writes a Kg/g total into HRPERSEN on every row of each group, then shows the
    ''' report.
    ''' </summary>
    Sub PPH2()
        Dim MysqlConn As New MySql.Data.MySqlClient.MySqlConnection
        Dim ReportName As String
        Me.Cursor = Cursors.WaitCursor
        Dim SqlStr As String = ""
        Dim creditt As String = F_formcode(CrCore)
        Dim debitt As String = F_formcode(SaCore)

        MysqlConn = F_con(V_SvrName, V_Dbase, V_DbUserName, V_DbPassword)
        If Not CBoLok.Text.Trim = "" Then
            Dim lokstr As String = CBoLok.ActiveRow.Cells(C_LokasiCORE).Text.Trim
        End If
        Dim ds As New DSLapProduksi
        Dim oDataReader As MySqlDataReader

        Try
            MysqlConn.Open()

            SqlStr = MeCore
            SqlStr += MeCoreWhere
            SqlStr += SqlCabang & V_KdCabang & SqlTglMulai & Dtp1.Value.ToString("yyyy-MM-dd") & "' and '" & Dtp2.Value.ToString("yyyy-MM-dd") & SqlOrder
            oDataReader = New MySqlCommand(SqlStr, MysqlConn).ExecuteReader
            ' Clearing the table keeps rows from an earlier print out of this one.
            ds.Tables(ITBuat).Clear()

            Do While oDataReader.Read
                Dim dr As DataRow = ds.Tables(ITBuat).NewRow
                dr(HR0001) = IIf(IsDBNull(oDataReader.Item(HCHARACTERISTICSNAME)), "", oDataReader.Item(HCHARACTERISTICSNAME))
                If dr(HR0001) > A0 Then
                    dr(HR0001k) = creditt & ":" & dr(HR0001)
                Else : dr(HR0001k) = dr(HR0001)
                End If

                dr(HR0002) = oDataReader.Item(VPRODUCTID)
                dr(HR0003) = IIf(IsDBNull(oDataReader.Item(VNAME)), "", oDataReader.Item(VNAME))
                dr(HR0004) = IIf(IsDBNull(oDataReader.Item(HCHARACTERISTICSLONGDESCR)), "", oDataReader.Item(HCHARACTERISTICSLONGDESCR))
                dr(HR0004k) = IIf(IsDBNull(oDataReader.Item(IMStartDate)), "", oDataReader.Item(IMStartDate))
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

            ' The second query and the totals run only when the first query returned rows.
            If ds.Tables(ITBuat).Rows.Count > A0 Then

                SqlStr = MeCore2
                SqlStr += MeCore2Where
                SqlStr += SqlCabang & V_KdCabang & SqlTglMulai2 & Dtp1.Value.ToString("yyyy-MM-dd") & "' and '" & Dtp2.Value.ToString("yyyy-MM-dd") & SqlGroup2
                oDataReader = New MySqlCommand(SqlStr, MysqlConn).ExecuteReader
                While oDataReader.Read
                    Dim col As Integer = IIf(IsDBNull(oDataReader.Item(MERECID)), "", oDataReader.Item(MERECID))
                    Dim PERSEN1 As Decimal = IIf(IsDBNull(oDataReader.Item(VRATJAM)), A0, oDataReader.Item(VRATJAM))
                    ' Every row whose HR0001 matches this record gets the same HR0006 value.
                    Dim DRP() As DataRow = ds.Tables(ITBuat).Select(FltHR0001 & col, VMONTH)
                    For i = A0 To DRP.Length - A1
                        DRP(i)(HR0006) = PERSEN1
                    Next
                End While
                oDataReader.Close()

                Dim qty1 As Integer
                Dim qty1M As Integer

                Dim bk1 As Integer = A0
                Dim sm1 As Integer = A0

                ' Totals collect over a consecutive run of equal HR0001 values in VMONTH order and
                ' are written out when HR0001 changes.
                Dim dbu() As DataRow = ds.Tables(ITBuat).Select("", VMONTH)
                For Each dbu1 In dbu
                    sm1 = dbu1(HR0001)
                    If bk1 <> sm1 Then
                        ' Whole multiples of A1000 in the gram total are divided by A500 and added
                        ' to the Kg figure. The remainder stays as grams.
                        Dim permhm As Integer = CInt((qty1M - qty1M Mod A1000) / A500)
                        qty1M = qty1M Mod A1000

                        Dim DRM() As DataRow = ds.Tables(ITBuat).Select(FltHR0001 & bk1, VMONTH)
                        For i = A0 To DRM.Length - A1
                            DRM(i)(HRPERSEN) = qty1 + permhm & "" & "Kg" & qty1M & "" & "g"
                        Next
                        qty1 = A0
                        qty1M = A0
                    End If
                    If bk1 = A0 Then
                        bk1 = dbu1(HR0001)
                    End If

                    ' The value splits at the separator character into a Kg part and an optional
                    ' gram part. Parts that are not numeric add nothing.
                    Dim Hrm1 As String = dbu1(HR0006).ToString
                    Dim sp1() As String = Hrm1.Split(Chr(A1 + A45))
                    If IsNumeric(sp1(A0)) Then qty1 = qty1 + Integer.Parse(sp1(A0))
                    If sp1.Length = A2 AndAlso IsNumeric(sp1(A1)) Then
                        qty1M = qty1M + Integer.Parse(sp1(A1))
                    End If

                    ' HRPPJ is not filled by this method, so its total comes from the dataset's
                    ' default.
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

                ' Flushes the last group, because the flush inside the loop runs only when HR0001
                ' changes.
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
            ' After a failure the report still shows whatever rows were loaded.
            Dim er1 As DialogResult = MessageBox.Show("Gagal Membaca Data Pada Database, Error : " & ex.Message)
        End Try
        ' This sits after the Catch, so it also runs when a query fails.
        MysqlConn.Close()

        Dim crpt As New RptLapFrmPHPrint3
        ' Month and day are left-padded with Tol to two characters. The time parts are not padded,
        ' so 9:05:07 becomes "957".
        ReportName = RptJudul & CmName.ToUpper.Trim & " - " & Now.Year & _
            Microsoft.VisualBasic.Right(Tol & Now.Month, 2) & _
            Microsoft.VisualBasic.Right(Tol & Now.Day, 2) & _
            " - " & Now.TimeOfDay.Hours & Now.TimeOfDay.Minutes & Now.TimeOfDay.Seconds
        ' SqlStr is reused here for the date-range caption.
        SqlStr = Dtp1.Value.ToString(Format) + " s.d " + Dtp2.Value.ToString(Format)

        crpt.SetDataSource(ds)
        crpt.SetParameterValue(Rcap01, ReportName)
        crpt.SetParameterValue(Rcap02, SqlStr)
        CRptV.Visible = True
        CRptV.ReportSource = crpt
        ' Both branches show the print and export buttons.
        If UserType = CLevelTerendah Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        End If

        Me.Cursor = Cursors.Default
    End Sub

End Class
