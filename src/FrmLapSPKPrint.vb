' Shows a production report for one warehouse and a chosen date range in a report viewer. The
' preview button checks that the start date is not after the end date and then calls PPakai.
' PPakai joins produksi_detail to produksi_header, copies the rows into the Produksi table of a
' DSLapProduksi dataset, and hands that dataset plus header strings to RptFrmLapSPKPrint1.
' KodeCabang, Ps_Group, Ps_ap11 and the server settings come from shared state outside this class.
Imports MySql.Data.MySqlClient

Public Class FrmLapSPKPrint

#Region " Deklarasi Kelas Umum "
  ''' <summary>
  ''' Helper instances: F_con supplies the connection, F_formcode supplies the report codes, and
  ''' F_frmrights runs on load and focus.
  ''' </summary>
  Dim WELTEVIK                       As WELTEVIK = New WELTEVIK
  Dim WELTEVIKTra                    As WELTEVIKTra = New WELTEVIKTra
  Dim WELTEVIKUser                   As WELTEVIKUser = New WELTEVIKUser

  Dim connection2               As New MySqlConnection
  Dim Command2                  As MySqlCommand
  Dim SQLStr                    As String

  Dim DtTemp                    As New DataTable

  ' Hidden lookups: the two error message heads are named only here. They are read by name from
  ' the program's resources, the way My.Resources does; none is shipped, so each reads as Nothing.
  Private ReadOnly Property ErrMsg01 As String = My.Resources.ResourceManager.GetString("ErrMsg01")
  Private ReadOnly Property ErrMsg02 As String = My.Resources.ResourceManager.GetString("ErrMsg02")

#End Region

#Region " Rutin - Rutin Umum "

  Private Sub FrmLapSPKPrint_Activated( _
              ByVal sender As Object, _
              ByVal e As System.EventArgs) _
              Handles Me.Activated

    ' Each time the form is activated, the start date picker gets focus.
    Dtp1.Select()

  End Sub
  Private Sub FrmLapSPKPrint_GotFocus( _
              ByVal sender As Object, _
              ByVal e As System.EventArgs) _
              Handles Me.GotFocus

    ' F_frmrights runs again whenever the form gets focus, not only at load, with the user group
    ' and this form's Name.
    WELTEVIKUser.F_frmrights( _
      Ps_Group, _
      Name)

  End Sub
  Private Sub FrmLapSPKPrint_Load( _
              ByVal sender As Object, _
              ByVal e As System.EventArgs) _
              Handles MyBase.Load

    WELTEVIKUser.F_frmrights( _
      Ps_Group, _
      Name)

  End Sub
  Private Sub LblMin_Click( _
      ByVal sender As Object, _
      ByVal e As System.EventArgs) _
      Handles LblMin.Click

    ' Switches the filter panel between collapsed (28) and expanded (80). The viewer's top padding
    ' follows at 26 or 78, two less than the panel height, so the report sits just below the
    ' panel.
    If UltraGroupBox1.Height = 28 Then
      UltraGroupBox1.Height = 80
      LblMin.Text = "▲"
      Me.CRptV.DockPadding.Top = 78
    Else
      LblMin.Text = "▼"
      UltraGroupBox1.Height = 28
      Me.CRptV.DockPadding.Top = 26
    End If

  End Sub
  Private Sub Btnexit_Click( _
      ByVal sender As System.Object, _
      ByVal e As System.EventArgs) _
      Handles Btnexit.Click

    Me.Close()

  End Sub

#End Region

#Region " Rutin - Rutin Khusus "

  Private Sub BtnPreview_Click( _
                      ByVal sender As System.Object, _
                      ByVal e As System.EventArgs) _
                      Handles BtnPreview.Click

    Dim YBMMM As String
    YBMMM = Dtp1.Value.ToString("yyyyMM")
    ' Compares the whole dates, so a start date after the end date is rejected, also in the same
    ' month. For example, 202404 against 202403 is rejected, and so is 15/03 to 10/03.
    If YBMMM.CompareTo(Dtp2.Value.ToString("yyyyMM")) > 0 OrElse Dtp1.Value.Date > Dtp2.Value.Date Then
      ErrProv.SetError(Dtp1, ErrMsg01)
      Dtp1.Focus()
      Exit Sub
    End If
    ' Clears an earlier error once the range is valid, so the message does not stay on screen.
    ErrProv.SetError(Dtp1, "")

    PPakai()

  End Sub
  ''' <summary>
  ''' Builds, fills and shows the report. A query error is shown in a message box, but the report is
  ''' still built from whatever rows were loaded.
  ''' </summary>
  Public Sub PPakai()

    Dim Connection As New MySqlConnection
    Dim Command As MySqlCommand
    Dim DataReader As MySqlDataReader
    Dim RptDsProjemen As New DSLapProduksi
    Dim SQLStr As String

    Me.Cursor = Cursors.WaitCursor

    SQLStr = ""
    ' The connection is opened inside the Try, so a failure to open is reported through the
    ' message box.
    Connection = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)


    '----------------------------------------------------------------------------------------------
    'MENGUMPULKAN DATA2 YANG AKAN DI GUNAKAN DALAM LAPORAN
    '----------------------------------------------------------------------------------------------
    Try
      Connection.Open()

      ' "Semua" means every jenis. Any other combo text filters x.jenis to that exact text through
      ' the @jenis parameter.
      If CBoxJenis.Text = "Semua" Then
        SQLStr = ""
        SQLStr = SQLStr & "SELECT x.* "
        SQLStr = SQLStr & "FROM produksi_detail x, produksi_header z "
        SQLStr = SQLStr & "WHERE x.kode_buat=z.kode "

        SQLStr = SQLStr & "and z.gudang = " & KodeCabang & " "
        ' tanggal_serah is parsed as year-month-day and compared with BETWEEN, which includes both
        ' ends. A range that starts and ends on the same day returns that day's rows.
        SQLStr = SQLStr & "and STR_TO_DATE(z.tanggal_serah ,'%Y-%m-%d') between " & _
                            "'" & Dtp1.Value.ToString("yyyy-MM-dd") & "' " & _
                            "and '" & Dtp2.Value.ToString("yyyy-MM-dd") & "' "
        SQLStr = SQLStr & "ORDER BY z.tanggal_serah , z.kode ASC"
      Else
        SQLStr = ""
        SQLStr = SQLStr & "SELECT x.* "
        SQLStr = SQLStr & "FROM produksi_detail x, produksi_header z "
        SQLStr = SQLStr & "WHERE x.kode_buat=z.kode "

        SQLStr = SQLStr & "and z.gudang = " & KodeCabang & " "
        SQLStr = SQLStr & "and x.jenis=@jenis "
        SQLStr = SQLStr & "and STR_TO_DATE(z.tanggal_serah ,'%Y-%m-%d') between " & _
                            "'" & Dtp1.Value.ToString("yyyy-MM-dd") & "' " & _
                            "and '" & Dtp2.Value.ToString("yyyy-MM-dd") & "' "
        SQLStr = SQLStr & "ORDER BY z.tanggal_serah , z.kode ASC"
      End If

      Command = New MySqlCommand(SQLStr, Connection)
      Command.Parameters.AddWithValue("@jenis", CBoxJenis.Text)
      DataReader = Command.ExecuteReader

      ' Empties the table before filling, so rows are never added twice.
      RptDsProjemen.Tables("Produksi").Clear()

      Do While DataReader.Read
        Dim DtHlp As DataRow = RptDsProjemen.Tables("Produksi").NewRow()
        ' Null text columns become empty strings, so the report never receives DBNull for them.
        DtHlp("kode_buat") = IIf(IsDBNull(DataReader("kode_buat")), "", DataReader("kode_buat"))
        DtHlp("master") = DataReader("master")
        DtHlp("jenis") = IIf(IsDBNull(DataReader("jenis")), "", DataReader("jenis"))
        DtHlp("nama") = IIf(IsDBNull(DataReader("nama")), "", DataReader("nama"))
        DtHlp("model") = IIf(IsDBNull(DataReader("model")), "", DataReader("model"))
        ' If evaluates only the chosen branch, so GetDecimal is never called on a null qty. IIf
        ' would evaluate both branches and fail here.
        DtHlp("qty") = If(IsDBNull(DataReader("qty")), 0D, DataReader.GetDecimal("qty"))
        DtHlp("satuan") = IIf(IsDBNull(DataReader("satuan")), "", DataReader("satuan"))

        RptDsProjemen.Tables("Produksi").Rows.Add(DtHlp)
      Loop
      DataReader.Close()

    Catch ex As Exception
      MessageBox.Show(ErrMsg02 & ex.Message)
    End Try
    ' Runs after the Try whether or not the query succeeded.
    Connection.Close()

    '----------------------------------------------------------------------------------------------
    'MEMPERSIAPKAN LAPORAN
    '----------------------------------------------------------------------------------------------
    Dim RptProjemen As New RptFrmLapSPKPrint1
    Dim Kriteria As String
    Dim KriteriaTgl As String

    ' Print stamp with the warehouse code and today's date as yyyyMMdd, where month 3 and day 7
    ' become 03 and 07. The hour, minute and second parts are not padded.
    Kriteria = "Gudang" & _
                ": " & KodeCabang.ToUpper.Trim & _
                "  Tanggal Cetak : " & _
                Now.Year & IIf(Now.Month < 10, "0" & Now.Month, Now.Month) & IIf(Now.Day < 10, "0" & Now.Day, Now.Day) & _
                "    " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds

    ' Date range line. MMM gives the month abbreviation of the current culture.
    KriteriaTgl = "Tanggal :" _
                & Dtp1.Value.ToString("dd-MMM-yyyy") & " s/d " _
                & Dtp2.Value.ToString("dd-MMM-yyyy")

    '----------------------------------------------------------------------------------------------
    'PENYERAHAN NILAI LAPORAN
    '----------------------------------------------------------------------------------------------
    RptProjemen.SetDataSource(RptDsProjemen)
    ' These two strings fill the report parameters krys01 and krys02.
    RptProjemen.SetParameterValue("krys01", Kriteria)
    RptProjemen.SetParameterValue("krys02", KriteriaTgl)

    ' C01 gets the code for this form's Name and F01 the code for "Produksi".
    RptProjemen.SetParameterValue("C01", WELTEVIKTra.F_formcode(Name))
    RptProjemen.SetParameterValue("F01", WELTEVIKTra.F_formcode("Produksi"))

    '----------------------------------------------------------------------------------------------
    'View Laporan
    '----------------------------------------------------------------------------------------------
    CRptV.Visible = True
    ' The viewer is made visible before the report is attached.
    SetReportSource(CRptV, RptProjemen)
    ' Only user level 1 (Ps_ap11) gets the print and export buttons. This is reset on every refresh.
    If Ps_ap11 = 1 Then
      CRptV.ShowPrintButton = True
      CRptV.ShowExportButton = True
    Else
      CRptV.ShowPrintButton = False
      CRptV.ShowExportButton = False
    End If
    ' Puts back the cursor that was set to waiting at the start of PPakai.
    Me.Cursor = Cursors.Default

  End Sub

#End Region

End Class
