Imports MySql.Data.MySqlClient
Public Class FrmLapSupplyMaterialPrint
    ''' <summary>
    ''' Shared helpers: WELTEVIK supplies the database connection used by BtnPreview_Click,
    ''' WELTEVIKUser runs the rights check on load and focus, and WELTEVIKTra supplies the UserName
    ''' value passed to either report.
    ''' </summary>
    Dim WELTEVIK As New WELTEVIK
    Dim WELTEVIKTra As New WELTEVIKTra
    Dim WELTEVIKUser As New WELTEVIKUser

    Dim con As New MySqlConnection
    Dim cmd As MySqlCommand
    Dim SB As String


    ''' <summary>
    ''' Each time the form becomes active, focus returns to the start date, so the user can begin
    ''' typing the range at once.
    ''' </summary>
    Private Sub FrmLapSupplyMaterialPrint_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub

    ''' <summary>
    ''' The rights check runs here as well as on Load, so it is applied again whenever the form
    ''' regains focus, with the same form caption string.
    ''' </summary>
    Private Sub FrmLapSupplyMaterialPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        WELTEVIKUser.F_frmrights(Ps_Group, "Laporan Supply Material")
    End Sub

    Private Sub FrmLapSupplyMaterialPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        WELTEVIKUser.F_frmrights(Ps_Group, "Laporan Supply Material")

    End Sub

    ''' <summary>
    ''' Toggles the filter panel between heights 85 and 187. Expanding to 187 pulls the viewer's top
    ''' padding to 2, and collapsing to 85 pushes it to 100. Any starting height other than exactly
    ''' 85 takes the Else branch, so the first click collapses the panel.
    ''' </summary>
    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        If UltraGroupBox1.Height = 85 Then
            UltraGroupBox1.Height = 187
            LblMin.Text = "Tampil"
            CRptV.DockPadding.Top = 2
        Else
            LblMin.Text = "Hilang"
            UltraGroupBox1.Height = 85
            CRptV.DockPadding.Top = 100
        End If
    End Sub


    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Both dates are formatted as yyyy-MM-dd, so comparing the strings gives chronological
        ' order. When the start is later than the end, the error goes on Dtp1 and no query runs.
        If Me.Dtp1.Value.ToString("yyyy-MM-dd") > Me.Dtp2.Value.ToString("yyyy-MM-dd") Then
            ErrProv.SetError(Dtp1, "Tanggal Awal Harus lebih kecil dari tanggal Akhir")
            Dtp1.Focus()
        Else
            Dim CNerr As New MySqlConnection

            Me.Cursor = Cursors.WaitCursor

            Dim sql As String = ""
            ' The connection comes from the global server, user, password and database values. It
            ' is opened inside the Try, so a failed open is reported by the message box instead of
            ' escaping the handler.
            CNerr = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim dssup As New DSLapProduksi


            Try


                CNerr.Open()
                ' sum(jumlah) works with the group by list at the end, which repeats every other
                ' selected column. Rows that differ only in jumlah therefore collapse into one
                ' line carrying their total.
                sql = "select det_pdp_tanggal, mtjsupplymaterialhead.kode_pdp, hasilproduksi.jenis_barang, mtjsupplymaterialdetail.idmtjki,rollingid,mtjsupplymaterialdetail.hasilproduksi_number, item_id, item_name, sum(jumlah) as Jumlah, satuan, mtjsupplymaterialhead.pdptrno, mtjsupplymaterialdetail.lokasi_penyimpanan, mtjsupplymaterialdetail.sup_pdpd_dayname, shiftproduksi.shiftprodid, shiftproduksi.shiftprodname, posting, staff, trid from mtjsupplymaterialdetail left join mtjsupplymaterialhead on mtjsupplymaterialdetail.trno=mtjsupplymaterialhead.pdptrno left join pos_detail_tbl on mtjsupplymaterialdetail.idmtjki=pos_detail_tbl.idpos_detail_tbl left join hasilproduksi on mtjsupplymaterialdetail.hasilproduksi_number=hasilproduksi.hasilproduksi_number left join shiftproduksi on mtjsupplymaterialhead.shift_number=shiftproduksi.shiftprodid"
                ' @lokasi restricts rows to the current KodeCabang. BETWEEN includes both end
                ' dates, so a range with the same start and end day still returns that day.
                sql = sql + " where mtjsupplymaterialdetail.lokasi_penyimpanan = @lokasi and mtjsupplymaterialhead.det_pdp_tanggal between @tgl1 And @tgl2 "

                ' With the outstanding box ticked, only rows whose posting is 'No' are kept.
                If ChkBoxOutstanding.Checked Then
                    sql += " and posting = 'No'"
                End If
                sql += " group by det_pdp_tanggal, mtjsupplymaterialhead.kode_pdp, hasilproduksi.jenis_barang, mtjsupplymaterialdetail.idmtjki, rollingid, mtjsupplymaterialdetail.hasilproduksi_number, item_id, item_name, satuan, mtjsupplymaterialhead.pdptrno, mtjsupplymaterialdetail.lokasi_penyimpanan, mtjsupplymaterialdetail.sup_pdpd_dayname, shiftproduksi.shiftprodid, shiftproduksi.shiftprodname, posting, staff, trid"

                Dim cmdsup As New MySqlCommand(sql, CNerr)
                cmdsup.Parameters.AddWithValue("@lokasi", KodeCabang)
                cmdsup.Parameters.AddWithValue("@tgl1", Me.Dtp1.Value.ToString("yyyy-MM-dd"))
                cmdsup.Parameters.AddWithValue("@tgl2", Me.Dtp2.Value.ToString("yyyy-MM-dd"))
                Dim dtrsup As MySqlDataReader = cmdsup.ExecuteReader

                ' dssup is created new on each click, so clearing tbl_data only guarantees the
                ' report starts empty before rows are added.
                dssup.Tables("tbl_data").Clear()
                While dtrsup.Read
                    Dim row As DataRow

                    row = dssup.Tables("tbl_data").NewRow
                    ' Fields are written by position, 0 to 12, so this order must match the column
                    ' order of tbl_data in DSLapProduksi. Null text becomes "" and null numbers
                    ' become 0D. kode_pdp and item_name are copied as read.
                    row(0) = IIf(IsDBNull(dtrsup("det_pdp_tanggal")), "", dtrsup("det_pdp_tanggal"))
                    row(1) = dtrsup("kode_pdp")
                    row(2) = IIf(IsDBNull(dtrsup("jenis_barang")), "", dtrsup("jenis_barang"))
                    row(3) = IIf(IsDBNull(dtrsup("rollingid")), "", dtrsup("rollingid"))
                    row(4) = If(IsDBNull(dtrsup("Jumlah")), 0D, dtrsup.GetDecimal("Jumlah"))
                    row(5) = IIf(IsDBNull(dtrsup("item_id")), "", dtrsup("item_id"))
                    row(6) = dtrsup("item_name")
                    row(7) = IIf(IsDBNull(dtrsup("lokasi_penyimpanan")), "", dtrsup("lokasi_penyimpanan"))
                    row(8) = IIf(IsDBNull(dtrsup("sup_pdpd_dayname")), "", dtrsup("sup_pdpd_dayname"))
                    row(9) = If(IsDBNull(dtrsup("hasilproduksi_number")), 0D, dtrsup.GetDecimal("hasilproduksi_number"))
                    row(10) = IIf(IsDBNull(dtrsup("satuan")), "", dtrsup("satuan"))
                    row(11) = If(IsDBNull(dtrsup("idmtjki")), 0D, dtrsup.GetDecimal("idmtjki"))
                    row(12) = If(IsDBNull(dtrsup("shiftprodid")), 0D, dtrsup.GetDecimal("shiftprodid"))

                    dssup.Tables("tbl_data").Rows.Add(row)
                End While
                dtrsup.Close()

            Catch ex As Exception
                ' After an error the handler carries on and builds the report from whatever rows
                ' were loaded before the failure.
                MessageBox.Show("Error : " & ex.Message)

            End Try
            ' This sits outside the Try, so it runs after a successful read and after a caught
            ' error alike.
            CNerr.Close()

            ' RBtn1 and RBtn2 pick between two report layouts that receive the same dataset and
            ' the same three parameters. If neither is checked, the data is loaded but no report
            ' is shown.
            If RBtn1.Checked Then
                Dim RptFrmLapObat As New RptFrmLapSupplyMaterialPrint1
                ' Month and day are padded to two digits (3 becomes 03), and so are hours, minutes and
                ' seconds, so 9:05:07 is written as 090507.
                Dim NamaPT As String = "PT. " & Ps_comID.ToUpper.Trim & "-" & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & "-" & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)
                Dim TglCetak As String = Me.Dtp1.Value.ToString("dd/MM/yyyy") + " - " + Me.Dtp2.Value.ToString("dd/MM/yyyy")


                ' The data source is attached before the parameter values are set.
                RptFrmLapObat.SetDataSource(dssup)

                RptFrmLapObat.SetParameterValue("NamaPT", NamaPT)
                RptFrmLapObat.SetParameterValue("TglCetak", TglCetak)
                RptFrmLapObat.SetParameterValue("UserName", WELTEVIKTra.F_formcode("WELTEVIKUser"))

                CRptV.Visible = True
                SetReportSource(CRptV, RptFrmLapObat)
                ' Print and export are enabled only when Ps_ap11 is 1. Any other value hides both
                ' buttons.
                If Ps_ap11 = 1 Then
                    CRptV.ShowPrintButton = True
                    CRptV.ShowExportButton = True
                Else
                    CRptV.ShowPrintButton = False
                    CRptV.ShowExportButton = False
                End If
            End If

            If RBtn2.Checked Then
                Dim RptFrmLapObat As New RptFrmLapSupplyMaterialPrint2
                ' The company and timestamp string is built exactly as for the first layout.
                Dim NamaPT As String = "PT. " & Ps_comID.ToUpper.Trim & "-" & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & "-" & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)
                Dim TglCetak As String = Me.Dtp1.Value.ToString("dd/MM/yyyy") + " - " + Me.Dtp2.Value.ToString("dd/MM/yyyy")


                RptFrmLapObat.SetDataSource(dssup)

                RptFrmLapObat.SetParameterValue("NamaPT", NamaPT)
                RptFrmLapObat.SetParameterValue("TglCetak", TglCetak)
                RptFrmLapObat.SetParameterValue("UserName", WELTEVIKTra.F_formcode("WELTEVIKUser"))

                CRptV.Visible = True
                SetReportSource(CRptV, RptFrmLapObat)
                If Ps_ap11 = 1 Then
                    CRptV.ShowPrintButton = True
                    CRptV.ShowExportButton = True
                Else
                    CRptV.ShowPrintButton = False
                    CRptV.ShowExportButton = False
                End If

            End If

            ' Query errors are caught above, so the cursor is reset here after both successful and
            ' failed queries.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Selecting either layout shows Label2 and CBoLok. Neither handler hides them again.
    ''' </summary>
    Private Sub RBtn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RBtn1.Checked Then
            Label2.Visible = True
            CBoLok.Visible = True
        End If
    End Sub

    Private Sub RBtn2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RBtn2.Checked Then
            Label2.Visible = True
            CBoLok.Visible = True
        End If
    End Sub
End Class
