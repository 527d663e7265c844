' Builds a received-goods purchase report from MySQL and shows it in the CRptV viewer, with an
' optional supplier filter and either a date range or a single date. On load, active suppliers are
' read into the form-level table dt, which fills the supplier combo and later gives each report
' row its supplier name. The preview button checks the dates and picks one of two queries,
' depending on whether a supplier is chosen. It copies each result row, with derived fields, into
' table T1 of a fresh DSLapPembelian, then binds it to one of two report classes chosen by
' CBoxPrice. The radio buttons switch between range and single-date mode.
Imports MySql.Data.MySqlClient
Public Class FrmLapOutSPembelianPrint
    ''' <summary>
    ''' CSistem builds the connections, CGlobalTrans supplies the form code for NoBukti, and CUser
    ''' makes the rights call.
    ''' </summary>
    Dim CSistem As New WELTEVIK
    Dim CGlobalTrans As New WELTEVIKTra
    Dim CUser As New WELTEVIKUser
    Dim Sqlcon As New MySqlConnection
    Dim Sqlcmd As MySqlCommand
    ''' <summary>
    ''' Filled once in Load and read again in BtnPreview_Click, which takes the supplier name by
    ''' index 1, so the column order KD_Sup, Nm_Sup must stay.
    ''' </summary>
    Dim dt As New DataTable
    Dim Sqlstr As String
    ' The active mark of the suppliers and receipts this report lists.
    Dim KodeAktif As String = "1"

    Private Sub FrmLapOutSPembelianPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Puts focus on the first date picker each time the form is activated.
        Dtp1.Select()
    End Sub

    Private Sub FrmLapOutSPembelianPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Load makes the same rights call, so it runs again every time the form regains focus.
        CUser.F_frmrights(Ps_Group, "FrmLapOutSPembelianPrint")
    End Sub

    Private Sub FrmLapOutSPembelianPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CUser.F_frmrights(Ps_Group, "FrmLapOutSPembelianPrint")
        ' The combo layout below sets widths by column index 0 and 1, so these two columns must
        ' exist before the combo is bound.
        Dim T_Col1 As New DataColumn
        Dim T_Col2 As New DataColumn
        T_Col1.ColumnName = "KD_Sup"
        T_Col2.ColumnName = "Nm_Sup"
        dt.Columns.Add(T_Col1)
        dt.Columns.Add(T_Col2)

        Sqlcon = CSistem.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Sqlcon.Open()
            ' Only suppliers whose Kd_Aktif equals KodeAktif are listed; the report query filters
            ' receipts by the same mark.
            Sqlstr = "SELECT*from supplier where Kd_Aktif=@KodeAktif"

            Sqlcmd = New MySqlCommand(Sqlstr, Sqlcon)
            Sqlcmd.Parameters.AddWithValue("@KodeAktif", KodeAktif)
            Dim Sqldr As MySqlDataReader = Sqlcmd.ExecuteReader

            Do While Sqldr.Read
                Dim row As DataRow
                row = dt.NewRow
                ' Null codes or names become empty strings, so the combo and the later name lookup
                ' never see DBNull.
                row.Item(0) = IIf(IsDBNull(Sqldr.Item("KD_Sup")), "", Sqldr.Item("KD_Sup"))
                row.Item(1) = IIf(IsDBNull(Sqldr.Item("Nm_Sup")), "", Sqldr.Item("Nm_Sup"))
                dt.Rows.Add(row)
            Loop
            Sqldr.Close()
        Catch ex As Exception
            MessageBox.Show("PESAN KESALAHAN : " & ex.Message)
        End Try
        ' The connection is closed even after a failed read; the combo then shows only the rows
        ' added before the error.
        Sqlcon.Close()

        CBoSup.DataSource = dt
        CBoSup.DisplayLayout.Bands(0).Columns(0).Width = 100
        CBoSup.DisplayLayout.Bands(0).Columns(1).Width = 200

        ' Ps_ap11 decides whether the choice between the two report layouts is offered.
        If Ps_ap11 = 1 Then
            Me.CBoxPrice.Visible = True
        Else
            Me.CBoxPrice.Visible = False
        End If
    End Sub

    Private Sub RBtn2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn2.CheckedChanged
    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Only an exact height of 82 collapses the panel to 41 with viewer padding 30; any other
        ' height restores 82 with padding 60, so height and padding always change together.
        If Me.UltraGroupBox1.Height = 82 Then
            Me.UltraGroupBox1.Height = 41
            LblMin.Text = "ˆ"
            Me.CRptV.DockPadding.Top = 30
        Else
            LblMin.Text = "ˆˆ"
            Me.UltraGroupBox1.Height = 82
            Me.CRptV.DockPadding.Top = 60
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click

        ' The dates are compared as "yyyy-MM-dd" strings, whose text order matches date order, so
        ' "2014-01-05" > "2013-12-31" holds. The check runs only in period mode, because Dtp2 is
        ' hidden in single-date mode.
        If RBtn1.Checked AndAlso Dtp1.Value.ToString("yyyy-MM-dd") > Dtp2.Value.ToString("yyyy-MM-dd") Then
            Me.ErrProv.SetError(Dtp1, "Tanggal Pertama tdk boleh lebih besar")
            Dtp1.Focus()
            Exit Sub
        End If

        ' These locals shadow the form-level Sqlcmd and Sqlstr, so the query built here leaves the
        ' fields used in Load untouched.
        Dim Sqlconn As New MySqlConnection
        Dim Sqlcmd As MySqlCommand
        Dim Sqldr As MySqlDataReader

        Me.Cursor = Cursors.WaitCursor

        Dim Sqlstr As String = ""
        Dim Kd_Sup As String = ""

        ' A supplier code is used only when the combo has text and an active row; text typed
        ' without a matching active row gives the all-suppliers query.
        If CBoSup.Text.Trim <> "" AndAlso CBoSup.ActiveRow IsNot Nothing Then
            Kd_Sup = CBoSup.ActiveRow.Cells(0).Text.Trim
        End If

        Sqlconn = CSistem.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' A new dataset is created on every preview, so earlier results never carry over into T1.
        Dim DtSt As New DSLapPembelian
        Try
            Sqlconn.Open()
            DtSt.Tables("T1").Clear()
            Dim FcT As String
            ' FcT becomes the prefix of each row's NoBukti.
            FcT = CGlobalTrans.F_formcode("FrmLapOutSPembelianPrint")
            ' The two queries differ only in the supplier condition; a blank Kd_Sup lists every
            ' active supplier.
            If Kd_Sup.Trim = "" Then
                Sqlstr = "SELECT rincpenerimaanbrg.KD_Brg,barang.Nm_Brg,rincpenerimaanbrg.TGL_SBeli,rincpenerimaanbrg.NoNota_S,rincpenerimaanbrg.Kd_Pnrm,rincpenerimaanbrg.QTY,rincpenerimaanbrg.Hrg_Beli, " _
               & "rincpenerimaanbrg.Diskon,rincpenerimaanbrg.QTY*rincpenerimaanbrg.Hrg_Beli AS Total,suplier.KD_Sup,suplier.Nm_Sup,unit.Nm_Unit," _
               & " SUM(t_stok_bayar.Bayar) AS Bayar,SUM(restur_beli.Restur) AS Restur "
                ' The payment and return subqueries are summed per note, item and SJ first, so
                ' each receipt line meets at most one row from each. LEFT JOIN keeps lines that
                ' have no payment or return, and they get NULL there. The outer SUMs then add
                ' these values across lines that share a note and item.
                Sqlstr = Sqlstr & "FROM rincpenerimaanbrg " _
               & "INNER JOIN penerimaanbrg ON rincpenerimaanbrg.KD_SJ = penerimaanbrg.Kd_Pnrm " _
               & "INNER JOIN suplier ON penerimaanbrg.Kd_Sup = suplier.KD_Sup INNER JOIN barang ON rincpenerimaanbrg.KD_Brg = barang.Kd_Brg " _
               & "INNER JOIN unit ON unit.Kd_Unit=rincpenerimaanbrg.Kd_Unit " _
               & "LEFT JOIN (select Nota_S,SUM(Nom_bayar) AS Bayar,BRGKD,SJ from t_stok_bayar_pmb group by Nota_S, BRGKD,SJ) t_stok_bayar ON t_stok_bayar.Nota_S=rincpenerimaanbrg.NoNota_S" _
               & " AND t_stok_bayar.BRGKD=rincpenerimaanbrg.KD_Brg AND t_stok_bayar.SJ=rincpenerimaanbrg.KD_SJ " _
               & "LEFT JOIN (select Nota_S,SUM(Nom_restur) AS Restur,BRGKD,SJ from t_stok_restur_pmb GROUP BY Nota_S, BRGKD,SJ) restur_beli ON restur_beli.Nota_S=rincpenerimaanbrg.NoNota_S" _
               & " AND restur_beli.BRGKD=rincpenerimaanbrg.KD_Brg AND restur_beli.SJ=rincpenerimaanbrg.KD_SJ " _
               & "WHERE penerimaanbrg.Kd_Aktif=@KodeAktif "

                ' BETWEEN includes both end dates. If neither radio button is checked, no date
                ' condition is added and every date is included.
                If RBtn1.Checked Then

                    Sqlstr = Sqlstr & "AND rincpenerimaanbrg.TGL_SBeli BETWEEN @Tgl1 AND @Tgl2 "
                End If
                If RBtn2.Checked Then
                    Sqlstr = Sqlstr & "AND rincpenerimaanbrg.TGL_SBeli=@Tgl1 "
                End If
                ' Grouping gives one report row per note and item.
                Sqlstr = Sqlstr & "GROUP BY rincpenerimaanbrg.NoNota_S,rincpenerimaanbrg.KD_Brg"
            Else
                ' Same query as the all-suppliers branch, plus the @KdSup condition.
                Sqlstr = "SELECT rincpenerimaanbrg.KD_Brg,barang.Nm_Brg,rincpenerimaanbrg.TGL_SBeli,rincpenerimaanbrg.NoNota_S,rincpenerimaanbrg.Kd_Pnrm,rincpenerimaanbrg.QTY,rincpenerimaanbrg.Hrg_Beli, " _
               & "rincpenerimaanbrg.Diskon,rincpenerimaanbrg.QTY*rincpenerimaanbrg.Hrg_Beli AS Total,suplier.KD_Sup,suplier.Nm_Sup,unit.Nm_Unit," _
               & " SUM(t_stok_bayar.Bayar) AS Bayar,SUM(restur_beli.Restur) AS Restur "
                Sqlstr = Sqlstr & "FROM rincpenerimaanbrg " _
               & "INNER JOIN penerimaanbrg ON rincpenerimaanbrg.KD_SJ = penerimaanbrg.Kd_Pnrm " _
               & "INNER JOIN suplier ON penerimaanbrg.Kd_Sup = suplier.KD_Sup INNER JOIN barang ON rincpenerimaanbrg.KD_Brg = barang.Kd_Brg " _
               & "INNER JOIN unit ON unit.Kd_Unit=rincpenerimaanbrg.Kd_Unit " _
               & "LEFT JOIN (select Nota_S,SUM(Nom_bayar) AS Bayar,BRGKD,SJ from t_stok_bayar_pmb group by Nota_S, BRGKD,SJ) t_stok_bayar ON t_stok_bayar.Nota_S=rincpenerimaanbrg.NoNota_S" _
               & " AND t_stok_bayar.BRGKD=rincpenerimaanbrg.KD_Brg AND t_stok_bayar.SJ=rincpenerimaanbrg.KD_SJ " _
               & "LEFT JOIN (select Nota_S,SUM(Nom_restur) AS Restur,BRGKD,SJ from t_stok_restur_pmb GROUP BY Nota_S, BRGKD,SJ) restur_beli ON restur_beli.Nota_S=rincpenerimaanbrg.NoNota_S" _
               & " AND restur_beli.BRGKD=rincpenerimaanbrg.KD_Brg AND restur_beli.SJ=rincpenerimaanbrg.KD_SJ " _
               & "WHERE penerimaanbrg.Kd_Aktif=@KodeAktif AND suplier.KD_Sup=@KdSup "

                If RBtn1.Checked Then

                    Sqlstr = Sqlstr & "AND rincpenerimaanbrg.TGL_SBeli BETWEEN @Tgl1 AND @Tgl2 "
                End If
                If RBtn2.Checked Then
                    Sqlstr = Sqlstr & "AND rincpenerimaanbrg.TGL_SBeli=@Tgl1 "
                End If
                Sqlstr = Sqlstr & "GROUP BY rincpenerimaanbrg.NoNota_S,rincpenerimaanbrg.KD_Brg"
            End If
            ' All four parameters are added in every case; the query text built above decides
            ' which of them are used. Dates go in as "yyyy-MM-dd" strings to match the stored
            ' dates.
            Sqlcmd = New MySqlCommand(Sqlstr, Sqlconn)
            Sqlcmd.Parameters.AddWithValue("@KodeAktif", KodeAktif)
            Sqlcmd.Parameters.AddWithValue("@KdSup", Kd_Sup)
            Sqlcmd.Parameters.AddWithValue("@Tgl1", Dtp1.Value.ToString("yyyy-MM-dd"))
            Sqlcmd.Parameters.AddWithValue("@Tgl2", Dtp2.Value.ToString("yyyy-MM-dd"))
            Sqldr = Sqlcmd.ExecuteReader
            Do While Sqldr.Read
                ' ND feeds both the TGL column and the date test in the VOID handling below.
                Dim ND As Date = Sqldr("TGL_SBeli")
                Dim r = DtSt.Tables("T1").NewRow()
                r("NoNota") = IIf(IsDBNull(Sqldr("NoNota_S")), "", Sqldr("NoNota_S"))
                ' For example, FcT "X" and note "123" give "X - 123".
                r("NoBukti") = FcT.Trim & " - " & r("NoNota")
                r("TGL") = ND
                r("BRGKD") = IIf(IsDBNull(Sqldr("KD_Brg")), "", Sqldr("KD_Brg"))
                r("BRGNM") = IIf(IsDBNull(Sqldr("Nm_Brg")), "", Sqldr("Nm_Brg"))

                ' A 40-character name gives characters 1-15, then "...", then characters 16-30. A
                ' 10-character name gives the whole name followed by "...", because Mid past the
                ' end returns an empty string.
                r("BRGB") = Strings.Left(r("BRGNM"), 15) & "..." & Mid(r("BRGNM"), 16, 15)
                r("UNIT") = IIf(IsDBNull(Sqldr("Nm_Unit")), "", Sqldr("Nm_Unit"))
                r("QTY") = IIf(IsDBNull(Sqldr("QTY")), 0, Sqldr("QTY"))
                ' HPP is the unit price less the discount, for example 5000 - 500 = 4500.
                r("HPP") = IIf(IsDBNull(Sqldr("Hrg_Beli")), 0, Sqldr("Hrg_Beli")) - IIf(IsDBNull(Sqldr("Diskon")), 0, Sqldr("Diskon"))
                ' TOTAL comes from QTY*Hrg_Beli in the query, with no discount applied: 3 × 5000
                ' gives 15000 even when Diskon is set.
                r("TOTAL") = IIf(IsDBNull(Sqldr("Total")), 0, Sqldr("Total"))
                r("VOID") = IIf(IsDBNull(Sqldr("Kd_Pnrm")), "", Sqldr("Kd_Pnrm"))
                r("BAYAR") = Sqldr("Bayar")
                r("Restur") = IIf(IsDBNull(Sqldr("Restur")), 0, Sqldr("Restur"))
                r("SupCode") = IIf(IsDBNull(Sqldr("KD_Sup")), "", Sqldr("KD_Sup"))
                ' When Kd_Pnrm is "VOID", TOTAL is divided by 1.1, so 110000 becomes 100000. A
                ' null Kd_Pnrm becomes 0 and never matches.
                If CStr(IIf(IsDBNull(Sqldr("Kd_Pnrm")), 0, Sqldr("Kd_Pnrm"))) = "VOID" Then
                    If ND.ToString("yyyy-MM-dd") >= "2013-08-18" Then
                        r("TOTAL") = r("TOTAL") / 1.1
                    Else
                        r("TOTAL") = r("TOTAL") / 1.1
                    End If
                End If
                ' Looks up the supplier name in the table filled in Load; the first match sets
                ' NAMA, and if there is no match NAMA is left unset.
                Dim RcD() As DataRow = dt.Select("KD_Sup = '" & r("SupCode").ToString.Trim & "' ", "KD_Sup")
                For Each i As DataRow In RcD
                    r("NAMA") = i(1)
                    Exit For
                Next
                DtSt.Tables.Item("T1").Rows.Add(r)
            Loop
            Sqldr.Close()
        Catch ex As Exception
            MessageBox.Show("PESAN KESALAHAN :" & vbCrLf & ex.Message)
        End Try
        ' The connection is closed even after a failed query; the report then shows only the rows
        ' T1 received before the error.
        Sqlconn.Close()
        Dim Periode, w As String
        ' CBoxPrice is visible only for user level 1 (Ps_ap11), so other users always get the second
        ' report.
        If CBoxPrice.Checked = True Then
            Dim VRpt As New RptFrmLapOutSPembelianPrint1
            ' The time parts are zero-padded, so 09:05:07 prints as "090507".
            Periode = "Dicetak Oleh : " & Ps_User.ToUpper.Trim & " " & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) &
            " " & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)
            ' Range mode gives "dd-MM-yyyy s/d dd-MM-yyyy"; single-date mode replaces it with "
            ' s/d " and the first date only.
            w = Dtp1.Value.ToString("dd-MM-yyyy") & " s/d " & Dtp2.Value.ToString("dd-MM-yyyy")
            If RBtn2.Checked = True Then
                w = " s/d " & Dtp1.Value.ToString("dd-MM-yyyy")
            End If
            ' The dataset is bound before the two text parameters vPer and Per are set, and both
            ' layouts expect these parameter names.
            VRpt.SetDataSource(DtSt)
            VRpt.SetParameterValue("vPer", Periode)
            VRpt.SetParameterValue("Per", w)
            CRptV.Visible = True
            SetReportSource(CRptV, VRpt)
            ' Only user level 1 (Ps_ap11) gets the print and export buttons.
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        Else
            ' This layout gets the same data and parameters; only the report class differs from
            ' the other branch.
            Dim VRpt As New RptFrmLapOutSPembelianPrint
            Periode = "Dicetak Oleh : " & Ps_User.ToUpper.Trim & " " & Now.Year & Strings.Right("0" & Now.Month, 2) &
              Strings.Right("0" & Now.Day, 2) &
              " " & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)

            w = Dtp1.Value.ToString("dd-MM-yyyy") & " s/d " & Dtp2.Value.ToString("dd-MM-yyyy")
            If RBtn2.Checked = True Then
                w = " s/d " & Dtp1.Value.ToString("dd-MM-yyyy")
            End If
            VRpt.SetDataSource(DtSt)
            VRpt.SetParameterValue("vPer", Periode)
            VRpt.SetParameterValue("Per", w)
            CRptV.Visible = True
            SetReportSource(CRptV, VRpt)
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If
        ' The wait cursor set at the start is restored only here, after the report is shown.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn1.Click
        ' Range mode shows the second date; BtnPreview_Click then checks date order and adds the
        ' BETWEEN condition.
        Me.Label1.Text = "TGL PEMBELIAN"
        Me.Label5.Visible = True
        Me.Dtp2.Visible = True
    End Sub

    Private Sub RBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn2.Click
        ' Single-date mode hides Dtp2; its value is still passed as @Tgl2, but the query then uses
        ' only @Tgl1.
        Me.Label1.Text = "TANGGAL"
        Me.Label5.Visible = False
        Me.Dtp2.Visible = False
    End Sub
End Class
