' Sets up a process-entry form. On load it applies user rights and toolbar states, fills five
' in-memory DataTables from MySQL lookup tables, and binds them to the combo boxes and to a grid
' drop-down. It may also refuse access and close the form. The toolbar click handler sends each
' tool, by its position, to clearing, one of two save variants, printing or closing. PClear
' returns the controls and the form-level working fields to an empty entry, and Load ends by
' setting the same fields to the same values, so the two lists have to stay in step.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient.MySqlCommand
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win
Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lookup tables that Load builds columns for, fills and binds to CBoLok1, CBoLok2, UCboJenis,
    ''' CBoOperator and CBoMesin. DTMesin's single column is named Kode but receives KANEE names.
    ''' </summary>
    Dim DTLok1, DTLok2, DTJenis, DTMesin, DTOper As New DataTable
    ''' <summary>
    ''' One connection and one command field, reused one after another by every query in Load, each
    ''' query closing its reader before the next starts.
    ''' </summary>
    Dim conn As MySql.Data.MySqlClient.MySqlConnection, query As String, myCommand As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' Serves as the value list for the grid column fld_procode. strjenis holds the code passed to
    ''' ClsTra.F_formcode for TBoxCons.
    ''' </summary>
    Dim UCboJenis As New Infragistics.Win.UltraWinGrid.UltraCombo, strjenis As String
    ''' <summary>
    ''' The two strings decide whether Load runs the WSTMCH access check. IsNo is True after Load
    ''' and False after PClear.
    ''' </summary>
    Dim IsNo As Boolean, cbectmpbeli As String = "", cbectrwin As String = ""
    ''' <summary>
    ''' Working values for the entry being edited. Load and PClear reset them identically: strings
    ''' to blank, counters to zero, and nknow to "PH".
    ''' </summary>
    Dim tcst, tetap, tbmc_code, tubah, twacode, tapvcd1, tapvcd2, tsrvmc, tak1, tak2, tdta, nknow As String, nEnte, tbex, tcpr, tck1 As Integer

    Private Sub FrmPH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UserLevel.F_frmrights(Ps_Group, "FrmPH")
        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
        ' Delete is offered only when Ps_ap11 equals 1. The same value is later handed to the
        ' print form.
        If Ps_ap11 = 1 Then
            TBarMgr.Tools("Delete").SharedProps.Enabled = True
        Else
            TBarMgr.Tools("Delete").SharedProps.Enabled = False
        End If
        TTips.SetToolTip(TBoxNo, "Nomor transaksi")
        IsNo = True
        strjenis = "PHH"
        TBoxCons.Text = ClsTra.F_formcode(strjenis)
        TBoxCons1.Text = ClsTra.F_formcode("PH")
        Dim Kdcab As New DataColumn
        Dim NmaCab As New DataColumn
        Dim Nmajns As New DataColumn
        Dim Kdjns As New DataColumn
        Dim Kdbrg As New DataColumn
        Dim Nmabrg As New DataColumn
        Dim Kduom As New DataColumn
        Dim Kdvalas As New DataColumn
        NmaCab.ColumnName = "Nama"
        Kdcab.ColumnName = "Kode"
        Nmajns.ColumnName = "Jenis"
        ' The only typed column. It is Int32 with default 0, so a new DTJenis row gets 0 when No
        ' is not set.
        Kdjns.ColumnName = "No"
        Kdjns.DataType = Type.GetType("System.Int32")
        Kdjns.DefaultValue = 0
        Nmabrg.ColumnName = "Nama"
        Kdbrg.ColumnName = "Kode"
        Kduom.ColumnName = "Kode"
        Kdvalas.ColumnName = "Kode"
        DTLok1.Columns.Add(Kdcab)
        DTLok1.Columns.Add(NmaCab)
        DTJenis.Columns.Add(Nmajns)
        DTJenis.Columns.Add(Kdjns)
        DTLok2.Columns.Add(Kdbrg)
        DTLok2.Columns.Add(Nmabrg)
        DTMesin.Columns.Add(Kduom)
        DTOper.Columns.Add(Kdvalas)
        ' The connection comes from ClsWELTEVIK.F_con with the server, credentials and database
        ' name. SvrDB_ also qualifies the table names in the queries below.
        conn = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            conn.Open()
            query = "Select cst_code,cst_name from " & SvrDB_ & ".JNS_PROSESH order by cst_code"
            myCommand = New MySql.Data.MySqlClient.MySqlCommand(query, conn)
            Dim myReader As MySql.Data.MySqlClient.MySqlDataReader
            myReader = myCommand.ExecuteReader()
            While (myReader.Read())
                Dim DTRow As DataRow = DTLok1.NewRow()
                ' DBNull values become empty strings, so the combos never show DBNull.
                DTRow(0) = IIf(IsDBNull(myReader("cst_code")), "", myReader("cst_code"))
                DTRow(1) = IIf(IsDBNull(myReader("cst_name")), "", myReader("cst_name"))
                DTLok1.Rows.Add(DTRow)
            End While
            myReader.Close()
            ' The comparison is on strings, so codes that sort at or below '0' are left out, such
            ' as '' and '0' itself. Example: '1A' is kept, '0' is not.
            query = "Select cst_code,cst_name from " & SvrDB_ & ".KANEE where cst_code > '0' order by cst_code"
            myCommand = New MySql.Data.MySqlClient.MySqlCommand(query, conn)
            myReader = myCommand.ExecuteReader()
            While (myReader.Read())
                Dim DTRow As DataRow = DTLok2.NewRow()
                DTRow(0) = IIf(IsDBNull(myReader("cst_code")), "", myReader("cst_code"))
                DTRow(1) = IIf(IsDBNull(myReader("cst_name")), "", myReader("cst_name"))
                DTLok2.Rows.Add(DTRow)
            End While
            myReader.Close()
            ' The same KANEE filter and order as the previous query. DTOper gets the codes and
            ' DTMesin (next query) gets the names, so both lists line up row for row.
            query = "Select cst_code as cst_ref from " & SvrDB_ & ".KANEE where cst_code > '0' order by cst_code"
            myCommand = New MySql.Data.MySqlClient.MySqlCommand(query, conn)
            myReader = myCommand.ExecuteReader()
            While (myReader.Read())
                Dim DTRow As DataRow = DTOper.NewRow()
                DTRow(0) = IIf(IsDBNull(myReader("cst_ref")), "", myReader("cst_ref"))
                DTOper.Rows.Add(DTRow)
            End While
            myReader.Close()
            query = "Select cst_name as cst_ref from " & SvrDB_ & ".KANEE where cst_code > '0' order by cst_code"
            myCommand = New MySql.Data.MySqlClient.MySqlCommand(query, conn)
            myReader = myCommand.ExecuteReader()
            While (myReader.Read())
                Dim DTRow As DataRow = DTMesin.NewRow()
                DTRow(0) = IIf(IsDBNull(myReader("cst_ref")), "", myReader("cst_ref"))
                DTMesin.Rows.Add(DTRow)
            End While
            myReader.Close()
            ' Or evaluates both sides. The check runs when cbectmpbeli is blank, or when
            ' cbectrwin, trimmed and lowercased, is not "produksi".
            If cbectmpbeli.Trim = "" Or cbectrwin.ToLower.Trim <> "produksi" Then
                ' fld_boleh is 0 for any machine number of 1000 or more. Below that it is 1 only
                ' if wstmc_pb_bit contains '0'. Example: number 5 with bit '110' gives 1, and
                ' number 1200 gives 0. This table has no SvrDB_ prefix, so it is read from the
                ' connection's default database.
                query = "Select wstmc_no,if(wstmc_no >=1000,0,  if(wstmc_pb_bit like '%0%',1,0))fld_boleh  from WSTMCH group by wstmc_no"
                myCommand = New MySql.Data.MySqlClient.MySqlCommand(query, conn)
                myReader = myCommand.ExecuteReader()
                While (myReader.Read())
                    ' Only the first row read decides, because both branches leave the loop. A
                    ' first row of 0 leaves the Excel tool as it was.
                    If CInt(IIf(IsDBNull(myReader("fld_boleh")), 0, myReader("fld_boleh"))) < 1 Then Exit While
                    TBarMgr.Tools("Excel").SharedProps.Visible = True
                    Exit While
                End While
                myReader.Close()
                ' The message is shown and the form closes.
                If TBarMgr.Tools("Excel").SharedProps.Visible = False Then
                    conn.Close()
                    Dim result As DialogResult = MessageBox.Show("Akses tidak diizinkan.")
                    Me.Close()
                    ' Leaving here skips the binding and field reset below. The connection was
                    ' already closed just above.
                    Exit Sub
                End If
            End If
        Catch myerror As Exception
            ' After an error the form stays open: the connection is closed below and the combos
            ' bind to whatever rows were read before the failure.
            Dim result As DialogResult = MessageBox.Show("Error: " & myerror.Message)
        End Try
        conn.Close()
        CBoLok1.DataSource = DTLok1
        CBoLok1.DisplayLayout.Bands(0).Columns(0).Width = 100
        CBoLok2.DataSource = DTLok2
        CBoLok2.DisplayLayout.Bands(0).Columns(0).Width = 100
        UCboJenis.DataSource = DTJenis
        UCboJenis.DisplayLayout.Bands(0).Columns(0).Width = 100
        CBoOperator.DataSource = DTOper
        CBoOperator.DisplayLayout.Bands(0).Columns(0).Width = 100
        CBoMesin.DataSource = DTMesin
        CBoMesin.DisplayLayout.Bands(0).Columns(0).Width = 100
        ' DropDownList limits fld_procode to the items of UCboJenis, which shows DTJenis.
        GridPH.DisplayLayout.Bands(0).Columns("fld_procode").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        GridPH.DisplayLayout.Bands(0).Columns("fld_procode").ValueList = UCboJenis
        ErrProv.Clear()
        tcst = ""
        tetap = ""
        tbmc_code = ""
        tubah = ""
        twacode = ""
        tapvcd1 = ""
        tapvcd2 = ""
        tsrvmc = ""
        tak1 = ""
        tak2 = ""
        tdta = ""
        nEnte = 0
        nknow = "PH"
        tbex = 0
        tcpr = 0
        tck1 = 0
    End Sub
    Private Sub TBarMgr_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Tools are dispatched by index, not by key, so reordering the toolbar tools changes which
        ' action each one runs.
        Dim mytool = e.Tool.Index
        Select Case (mytool)
            Case 0
                PClear()
            Case 1
                SimpanData("")
            Case 2
                ' The only difference from tool 1 is the "R" argument passed to SimpanData.
                SimpanData("R")
            Case 3
                ' The print form receives the code in TBoxCons and the Ps_ap11 right, and opens as
                ' a sibling MDI child. The parent is cast to FrmMain.
                Dim BBRPHP As New FrmPHPrint
                Dim MDIParentForm As FrmMain = CType(Me.MdiParent, FrmMain)
                BBRPHP.strcons = TBoxCons.Text
                BBRPHP.intfprint = Ps_ap11
                BBRPHP.MdiParent = MDIParentForm
                BBRPHP.Show()
            Case 4
                Me.Close()
        End Select
    End Sub
    Public Sub PClear()
        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
        TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
        ErrProv.Clear()
        IsNo = False
        ' Clears every row of DTPH, dropping any unsaved entry lines.
        DTPH.Rows.Clear()
        CBoJenis.Enabled = True
        CBoLok1.Enabled = True
        CBoLok2.Enabled = True
        CboProses.Enabled = True
        CBoMesin.Text = ""
        CBoOperator.Text = ""
        TBoxTotal.Enabled = True
        TBoxBagus.Enabled = True
        TBoxReject.Enabled = True
        TboxSPK.Enabled = True
        ' Hides the label, the PH code box and TboxSPK, even though TboxSPK was just enabled.
        Label3.Visible = False
        TBoxCons1.Visible = False
        TboxSPK.Visible = False
        TBoxNo.Text = ""
        DtpTgl.Value = Now()
        ' A new entry starts with the type "PH", matching nknow below.
        CBoJenis.Text = "PH"
        CBoLok1.Text = ""
        CBoLok2.Text = ""
        TboxSPK.Text = ""
        TBoxKet.Text = ""
        CBoMesin.Text = ""
        CBoOperator.Text = ""
        TBoxProduct.Text = ""
        TBoxNama.Text = ""
        TBoxColli.Text = ""
        TBoxTotal.Value = 0D
        TBoxReject.Value = 0D
        TBoxBagus.Value = 0D
        TboxJ1.Text = ""
        TboxJ2.Text = ""
        TboxJT.Text = ""
        TboxJS.Text = ""
        tcst = ""
        tetap = ""
        tbmc_code = ""
        tubah = ""
        twacode = ""
        tapvcd1 = ""
        tapvcd2 = ""
        tsrvmc = ""
        tak1 = ""
        tak2 = ""
        tdta = ""
        nEnte = 0
        nknow = "PH"
        tbex = 0
        tcpr = 0
        tck1 = 0
        ' Shows row selectors again on the grid's first band, then puts the cursor in the number
        ' box for the next entry.
        GridPH.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.True
        TBoxNo.Focus()
    End Sub

End Class
