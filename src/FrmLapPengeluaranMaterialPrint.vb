' Lets the user pick a date range and either a summary or a detail layout, then loads matching
' rows from the lprngeluarmtrl stored procedure and shows them in a report viewer. Load fills the
' location picker once from mst_lokasi for the current branch, and the two radio buttons show or
' hide that picker. Preview checks the dates, builds the procedure call, copies each returned row
' into table "SELECT" of a new DSLapProduksi, and binds the chosen report with its header
' parameters. Form rights are applied through US.F_frmrights when the form loads and again
' whenever it gets focus.
Imports MySql.Data.MySqlClient
Public Class FrmLapPengeluaranMaterialPrint
    Dim CN As New WELTEVIK
    Dim TR As New WELTEVIKTra
    Dim US As New WELTEVIKUser
    Dim CONNX As New MySqlConnection
    Dim CMDX As MySqlCommand
    Dim SQLX As String
    ''' <summary>
    ''' Holds the branch's locations for CBoLok; its columns are added by hand in Load, and reader
    ''' values are copied into them by position.
    ''' </summary>
    Dim dtLokX As New DataTable

    Private Sub FrmLapPengeluaranMaterialPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub

    Private Sub FrmLapPengeluaranMaterialPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        US.F_frmrights(Ps_Group, Name)
    End Sub

    Private Sub FrmLapPengeluaranMaterialPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        US.F_frmrights(Ps_Group, Name)
        Dim ColKodeLok As New DataColumn
        Dim ColNamaLok As New DataColumn
        ColKodeLok.ColumnName = "kdlok"
        ColNamaLok.ColumnName = "nmlok"
        dtLokX.Columns.Add(ColKodeLok)
        dtLokX.Columns.Add(ColNamaLok)

        CONNX = CN.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            CONNX.Open()
            SQLX = "SELECT kode_lok as 'KODE',nama_lok as 'NAMA LOKASI' from mst_lokasi where alias_lok=@alias"
            CMDX = New MySqlCommand(SQLX, CONNX)
            ' Only locations whose alias_lok equals the current branch code are listed.
            CMDX.Parameters.AddWithValue("@alias", KodeCabang)
            Dim DRX As MySqlDataReader
            DRX = CMDX.ExecuteReader()
            While DRX.Read
                Dim sdrow As DataRow = dtLokX.NewRow
                ' A NULL code or name becomes an empty string, so every combo row has text.
                sdrow(0) = IIf(IsDBNull(DRX("KODE")) = True, "", DRX("KODE"))
                sdrow(1) = IIf(IsDBNull(DRX("NAMA LOKASI")) = True, "", DRX("NAMA LOKASI"))
                dtLokX.Rows.Add(sdrow)
            End While
            DRX.Close()
        Catch ex As Exception
            MessageBox.Show("Terjadi Kesalahan Pada Saat Mencari Data Kode Lokasi" & ex.Message)
        End Try
        CONNX.Close()
        CBoLok.DataSource = dtLokX
        ' Setting the widths this way relies on band 0 having two columns, which the two-column
        ' dtLokX provides.
        CBoLok.DisplayLayout.Bands(0).Columns(0).Width = 80
        CBoLok.DisplayLayout.Bands(0).Columns(1).Width = 100
    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Only a height of exactly 424 counts as expanded, and any other height expands on click.
        ' The viewer's top padding is set to match the box height, so the report starts below the
        ' box.
        If UltraGroupBox1.Height = 424 Then
            UltraGroupBox1.Height = 98
            LblMin.Text = "Show"
            CRptV.DockPadding.Top = 98
        Else
            LblMin.Text = "Hide"
            UltraGroupBox1.Height = 424
            CRptV.DockPadding.Top = 424
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim d1 As String = Dtp1.Value.ToString("yyyy-MM-dd")
        Dim d2 As String = Dtp2.Value.ToString("yyyy-MM-dd")
        ' Both strings are fixed-width with the year first, so comparing them as text gives the
        ' same order as comparing the dates. Only the day part is compared.
        If (d1 > d2) Then
            ErrProv.SetError(Dtp1, "Dari Tanggal > dr Sampai Tanggal!!!")
            Dtp1.Focus()
            Return
        End If

        Dim CONN As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim SQL As String = ""
        CONN = CN.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim LokX As String = ""
        ' The location code is read from the first cell of the active row. With no text or no
        ' active row, LokX stays empty and no location filter is passed.
        If CBoLok.Text.Trim <> "" AndAlso CBoLok.ActiveRow IsNot Nothing Then
            LokX = CBoLok.ActiveRow.Cells(0).Text.Trim
        End If
        Dim DS As New DSLapProduksi
        Try
            CONN.Open()
            ' The summary call passes 'SUMMARY' as the first argument and the literal '1' as the
            ' last. The detail call passes an empty first argument and passes '1' or the chosen
            ' location as the last one.
            If RBtn1.Checked = True Then
                SQL = "call lprngeluarmtrl('" + "SUMMARY" + "',"
                SQL = SQL + "@cab,"
                SQL = SQL + "@mid,"
                SQL = SQL + "@tgl1,"
                SQL = SQL + "@tgl2,'1')"
            End If
            If RBtn2.Checked = True Then
                If LokX.Trim = "" Then
                    SQL = "call lprngeluarmtrl('" + "" + "',"
                    SQL = SQL + "@cab,"
                    SQL = SQL + "@mid,"
                    SQL = SQL + "@tgl1,"
                    SQL = SQL + "@tgl2,'1')"
                Else
                    SQL = "call lprngeluarmtrl('" + "" + "',"
                    SQL = SQL + "@cab,"
                    SQL = SQL + "@mid,"
                    SQL = SQL + "@tgl1,"
                    SQL = SQL + "@tgl2,@lok)"
                End If
            End If
            Dim CMD As New MySqlCommand(SQL, CONN)
            CMD.Parameters.AddWithValue("@cab", KodeCabang)
            CMD.Parameters.AddWithValue("@mid", Ps_ID)
            CMD.Parameters.AddWithValue("@tgl1", Dtp1.Value.ToString("yyyy-MM-dd"))
            CMD.Parameters.AddWithValue("@tgl2", Dtp2.Value.ToString("yyyy-MM-dd"))
            ' @lok is added in every case. When the built call has no @lok, the parameter goes
            ' unused.
            CMD.Parameters.AddWithValue("@lok", LokX.Trim)
            Dim DR As MySqlDataReader
            DR = CMD.ExecuteReader
            DS.Tables("SELECT").Clear()
            While (DR.Read())
                Dim sdrow As DataRow = DS.Tables("SELECT").NewRow
                ' NULL text columns are stored as 0, not as an empty string, and nmusaha is copied
                ' without a NULL check.
                sdrow(0) = IIf(IsDBNull(DR("nmcab")) = True, 0, DR("nmcab"))
                sdrow(1) = DR("nmusaha")
                sdrow(2) = IIf(IsDBNull(DR("no_order")) = True, 0, DR("no_order"))
                sdrow(3) = IIf(IsDBNull(DR("destinasi")) = True, 0, DR("destinasi"))
                sdrow(4) = IIf(IsDBNull(DR("nm_mtrl")) = True, 0, DR("nm_mtrl"))
                sdrow(5) = IIf(IsDBNull(DR("kebutuhan_mtrl")) = True, 0, DR("kebutuhan_mtrl"))
                sdrow(6) = IIf(IsDBNull(DR("kode_lok")) = True, 0, DR("kode_lok"))
                sdrow(7) = IIf(IsDBNull(DR("nama_lok")) = True, 0, DR("nama_lok"))
                ' rlz is read with GetDecimal, so a NULL or non-decimal value throws. That ends
                ' the loop in the catch, leaving only the rows added so far.
                sdrow(8) = DR.GetDecimal("rlz")
                sdrow(9) = IIf(IsDBNull(DR("tgl")) = True, 0, DR("tgl"))
                DS.Tables("SELECT").Rows.Add(sdrow)
            End While
            DR.Close()
        Catch ex As Exception
            MessageBox.Show("Ada Kesalahan Pada Saat Mencari Data Ke Database - " & ex.Message)
        End Try
        ' The connection is closed whether or not the read failed. The report below is still
        ' built, possibly from an empty or partial table.
        CONN.Close()

        ' Summary layout. PCode is the upper-cased branch code followed by the current date and
        ' time. fmcode and ncode come from TR.F_formcode with fixed keys.
        If RBtn1.Checked = True Then
            Dim report As New RptFrmLapPengeluaranMaterialPrint1
            ' Month and day are zero-padded (7 becomes "07"), and so are the time parts: 09:05:07
            ' gives "090507".
            Dim xPCode As String = KodeCabang.ToUpper.Trim & " " & Now.Year & Microsoft.VisualBasic.Strings.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Strings.Right("00" & Now.Day, 2) & " " & Microsoft.VisualBasic.Strings.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Strings.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Strings.Right("00" & Now.TimeOfDay.Seconds, 2)
            Dim xPeriod As String = Dtp1.Value.ToString("dd/MM/yyyy") & " - " & Dtp2.Value.ToString("dd/MM/yyyy")
            report.SetDataSource(DS)
            report.SetParameterValue("PCode", xPCode)
            report.SetParameterValue("prd", xPeriod)
            report.SetParameterValue("fmcode", TR.F_formcode("Lap Kerja BRT"))
            report.SetParameterValue("ncode", TR.F_formcode("Laporan Aktivitas"))
            CRptV.Visible = True
            SetReportSource(CRptV, report)
            ' Print and export appear only when the user's level Ps_ap11 is 1.
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If

        ' Detail layout, with the same header parameters and viewer setup as the summary block;
        ' only the report class differs.
        If RBtn2.Checked = True Then
            Dim report As New RptFrmLapPengeluaranMaterialPrint2
            Dim xPCode As String = KodeCabang.ToUpper.Trim & " " & Now.Year & Microsoft.VisualBasic.Strings.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Strings.Right("00" & Now.Day, 2) & " " & Microsoft.VisualBasic.Strings.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Strings.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Strings.Right("00" & Now.TimeOfDay.Seconds, 2)
            Dim xPeriod As String = Dtp1.Value.ToString("dd/MM/yyyy") & " - " & Dtp2.Value.ToString("dd/MM/yyyy")
            report.SetDataSource(DS)
            report.SetParameterValue("PCode", xPCode)
            report.SetParameterValue("prd", xPeriod)
            report.SetParameterValue("fmcode", TR.F_formcode("Lap Kerja BRT"))
            report.SetParameterValue("ncode", TR.F_formcode("Laporan Aktivitas"))
            CRptV.Visible = True
            SetReportSource(CRptV, report)
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If

        ' The cursor is set back here after the WaitCursor set before the query.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn1.Click
        ' The summary call takes no location, so the picker is hidden. Any selection it keeps is
        ' ignored, because LokX only reaches the detail call.
        If RBtn1.Checked = True Then
            Label2.Visible = False
            CBoLok.Visible = False
        End If
    End Sub

    Private Sub RBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn2.Click
        ' Shows the location picker again for the detail layout, where a chosen location is passed
        ' as the last argument.
        If RBtn2.Checked = True Then
            Label2.Visible = True
            CBoLok.Visible = True
        End If
    End Sub
End Class
