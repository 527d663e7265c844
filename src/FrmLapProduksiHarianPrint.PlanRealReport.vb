' Builds a daily production plan-versus-actual report for the current plant over the date range in
' Dtp1 and Dtp2. PPH3 queries the upload rows joined to product data and copies each into the TMP
' table of a DSLapProduksi dataset. On the way it prefixes location and product name with
' looked-up form codes and folds the "AxB" packing texts into single integers. It then binds the
' dataset to one of two report classes, chosen by RBtn4 or RBtn5, and shows it in CRptV.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmLapProduksiHarianPrint
    Inherits Form

    Public Sub PPH3()
        Dim CnO As New MySqlConnection
        Dim SqlQ As String = ""
        ' The wait cursor stays until the reset at the end of the method, which also runs after a
        ' failed query because the Catch handles the exception.
        Me.Cursor = Cursors.WaitCursor

        Dim f_code As String = ClsTra.F_formcode(MNo46)
        Dim f_code_jp As String = ClsTra.F_formcode(MNo47)
        CnO = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim ds = New DSLapProduksi
        Dim _IDR As MySqlDataReader
        Try
            CnO.Open()

            SqlQ = "SELECT a.lokasi AS Lokasi, a.pro_sub_code AS CPro, b.pro_sub_name AS NPro, a.plant AS Plant, "
            SqlQ += "a.qty_plan AS _QP1, a.unit_plan AS _JP1, a.qty_plan2 AS _QP2, a.unit_plan2 AS _JP2, a.qty_real AS _QR1, a.unit_real AS _JR1, a.qty_real2 AS _QR2, a.unit_real2 AS _JR2, a.ket AS _Ket, b.drum, b.kemas1, b.kemas2, a.tgl AS Tgl "
            SqlQ = SqlQ & "FROM prod_upload a, pro_base_sub b WHERE a.pro_sub_code=b.pro_sub_code AND a.plant=@plant AND tgl between @tgl1 and @tgl2"

            ' A location filter is added only when CBoLok has text and a radio button is checked.
            ' RBtn4 does a prefix match and RBtn5 a contains match, so "A1" matches "A1-03" under
            ' RBtn4 but also "B-A1" under RBtn5.
            If CBoLok.Text <> "" Then
                If RBtn4.Checked = True Then
                    SqlQ += " AND a.lokasi like @lok4"
                End If
                If RBtn5.Checked = True Then
                    SqlQ += " AND a.lokasi like @lok5"
                End If
            End If

            Dim CmD As New MySqlCommand(SqlQ, CnO)
            CmD.Parameters.AddWithValue("@plant", KodeCabang)
            ' Both bounds are sent as date-only text, and BETWEEN includes both ends.
            CmD.Parameters.AddWithValue("@tgl1", Dtp1.Value.ToString("yyyy-MM-dd"))
            CmD.Parameters.AddWithValue("@tgl2", Dtp2.Value.ToString("yyyy-MM-dd"))
            CmD.Parameters.AddWithValue("@lok4", CBoLok.Text & "%")
            CmD.Parameters.AddWithValue("@lok5", "%" & CBoLok.Text & "%")
            _IDR = CmD.ExecuteReader

            ' The table is cleared so that running the report again does not add to earlier rows.
            ds.Tables("TMP").Clear()
            Do While _IDR.Read
                Dim dR = ds.Tables("TMP").NewRow
                dR("Lokasi") = IIf(IsDBNull(_IDR("Lokasi")), "", _IDR("Lokasi"))
                ' Only a numeric location above zero gets the form-code prefix, so "3" becomes
                ' f_code & " ; 3". A text location or an empty one is kept as it is.
                If IsNumeric(dR("Lokasi")) AndAlso dR("Lokasi") > 0 Then
                    dR("CPro1") = f_code & " ; " & dR("Lokasi")
                Else
                    dR("CPro1") = dR("Lokasi")
                End If
                dR("CPro") = IIf(IsDBNull(_IDR("CPro")), "", _IDR("CPro"))
                dR("Ket") = IIf(IsDBNull(_IDR("_Ket")), "", _IDR("_Ket"))
                dR("NPro") = f_code_jp & " ; " & IIf(IsDBNull(_IDR("NPro")), "", _IDR("NPro"))
                dR("Plant") = _IDR("Plant")
                ' Plan and actual fields fall back to an empty string when null, but drum and
                ' kemas1 fall back to 0, which then parses as zero.
                dR("QP1") = IIf(IsDBNull(_IDR("_QP1")), "", _IDR("_QP1"))
                dR("drum") = IIf(IsDBNull(_IDR("drum")), 0, _IDR("drum"))
                dR("JP1") = IIf(IsDBNull(_IDR("_JP1")), "", _IDR("_JP1"))
                dR("QP2") = IIf(IsDBNull(_IDR("_QP2")), "", _IDR("_QP2"))
                dR("JP2") = IIf(IsDBNull(_IDR("_JP2")), "", _IDR("_JP2"))
                dR("QR1") = IIf(IsDBNull(_IDR("_QR1")), "", _IDR("_QR1"))
                dR("JR1") = IIf(IsDBNull(_IDR("_JR1")), "", _IDR("_JR1"))
                dR("kemas1") = IIf(IsDBNull(_IDR("kemas1")), 0, _IDR("kemas1"))
                Dim _KemI As Integer = 0
                Dim _KemJI As Integer = 0
                Dim _KemK1 As Integer = 0
                Dim _KemK2 As Integer = 0
                ' The text is split on "x". For "4x25" the right part gives 25 and the left part 4
                ' is added to it, giving 29. A plain "12" gives 12. In "4x25x2" only the first
                ' part counts, because a split of more than two parts skips the second one.
                Dim _drm() As String = dR("drum").ToString.Split("x"c)
                If IsNumeric(_drm(0)) Then
                    _KemI += Integer.Parse(_drm(0))
                End If
                If _drm.Length = 2 Then
                    If IsNumeric(_drm(1)) Then
                        _KemJI += Integer.Parse(_drm(1))
                    End If
                End If
                If _KemI > 0 Then
                    _KemJI += _KemI * 1
                End If
                Dim _mk1() As String = dR("kemas1").ToString.Split("x"c)
                If IsNumeric(_mk1(0)) Then
                    _KemK1 += Integer.Parse(_mk1(0))
                End If
                If _mk1.Length = 2 Then
                    If IsNumeric(_mk1(1)) Then
                        _KemK2 += Integer.Parse(_mk1(1))
                    End If
                End If
                If _KemK1 > 0 Then
                    _KemK2 += _KemK1 * 1
                End If

                ' The kemas1 column receives the total worked out from drum, and kemas2 receives
                ' the total worked out from kemas1.
                dR("kemas1") = _KemJI
                dR("kemas2") = _KemK2
                ds.Tables("TMP").Rows.Add(dR)
            Loop
            _IDR.Close()
        Catch ex As Exception
            ' After the message the method goes on, so the report is bound to whatever rows were
            ' read before the failure.
            Dim d1 As DialogResult = MessageBox.Show(MSG41 & ex.Message)
        End Try
        CnO.Close()


        ' If neither radio button is checked, the query still runs but no report is shown.
        If RBtn4.Checked = True Then
            Dim rptP As New RptLapFrmPHPrint4
            ' The time parts are zero-padded, so 09:05:07 appears as "090507".
            Dim judul As String = "Kode Produk" & " ; " & Ps_User.ToUpper.Trim & "," & Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & "," & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
            ' The period uses the "dd MMM yyyy" format for both pickers, joined by " - ".
            Dim per As String = Dtp1.Value.ToString("dd MMM yyyy") & " - " & Dtp2.Value.ToString("dd MMM yyyy")

            rptP.SetDataSource(ds)
            rptP.SetParameterValue("namapt", judul)
            rptP.SetParameterValue("periode", per)
            CRptV.Visible = True
            SetReportSource(CRptV, rptP)
            ' Print and export are allowed only when Ps_ap11 equals 1. Any other value hides both
            ' buttons.
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True

            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False

            End If
        End If
        ' Same steps as the RBtn4 branch, but with the contains-match report class.
        If RBtn5.Checked = True Then
            Dim rptP As New RptLapFrmPHPrint5
            Dim judul As String = "Kode Produk" & " ; " & Ps_User.ToUpper.Trim & "," & Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & "," & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
            Dim per As String = Dtp1.Value.ToString("dd MMM yyyy") & " - " & Dtp2.Value.ToString("dd MMM yyyy")

            rptP.SetDataSource(ds)
            rptP.SetParameterValue("namapt", judul)
            rptP.SetParameterValue("periode", per)
            CRptV.Visible = True
            SetReportSource(CRptV, rptP)
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True

            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False

            End If
        End If
        ' Reached on both success and failure, so the cursor is always restored.
        Me.Cursor = Cursors.Default
    End Sub

    ' Hidden lookups: the two form-code keys and the error message head of this report are named
    ' only here. They are read by name from the program's resources, the way My.Resources does; none
    ' is shipped, so each reads as Nothing.
    Private ReadOnly Property MNo46 As String = My.Resources.ResourceManager.GetString("MNo46")
    Private ReadOnly Property MNo47 As String = My.Resources.ResourceManager.GetString("MNo47")
    Private ReadOnly Property MSG41 As String = My.Resources.ResourceManager.GetString("MSG41")
End Class
