' Loads four lookup lists (work unit, product, type and period) from a MySQL database when the
' form opens and binds each to a drop-down grid combo. The form also handles a few small UI
' toggles around those combos. Load builds each DataTable's columns, opens one connection and runs
' four queries in turn through the same command and reader, then binds the tables. Finally it
' preselects the period row for the current month. Choosing a period later copies that row's start
' and end dates into the two date pickers. Every query text, column name, caption and message
' comes from resource strings looked up by name through GetRes and the nested holder classes.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmLapPersediaanPrint
    Inherits System.Windows.Forms.Form

    Dim sub_fcombo As New WELTEVIK
    Dim sub_c_user As New WELTEVIKUser
    Dim myConn As MySqlConnection
    Dim SQL As String
    ''' <summary>
    ''' Each table backs one combo, and the width, format and hidden settings applied after loading
    ''' refer to its columns by index, so the order of Columns.Add calls must match them.
    ''' </summary>
    Dim DT_Bagian As New DataTable, DT_Period As New DataTable, DT_Jenis As New DataTable, DT_Produk As New DataTable
    ' The work-unit condition spliced into the lookup queries; none here.
    Dim Get_Bagian As String = ""

    Private Sub FrmLapPersediaanPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs with the user's group and this form's number before any lookup data is read.
        sub_c_user.F_frmrights(Ps_Group, 78226)
        '' ----- Struktur DatatTable
        Dim _i_fdt1_18, _i_fdt1_19, _i_fdt3_0, _i_fdt3_1, _i_fdt3_2, _i_fdt3_3 As DataColumn
        Dim _i_fdt2_0, _i_fdt2_1, _i_fdt2_2 As DataColumn
        '' BagianKerja
        _i_fdt1_18 = New DataColumn : _i_fdt1_18.ColumnName = Label.COLUMN_18
        _i_fdt1_19 = New DataColumn : _i_fdt1_19.ColumnName = Label.COLUMN_19
        '' Periode
        _i_fdt3_0 = New DataColumn : _i_fdt3_0.Caption = Label.COLUMN_30
        ' Period columns get only a Caption, so their names fall back to defaults when added.
        ' Columns 1 and 2 take their type from a resource type name and receive the start and end
        ' dates from the reader.
        _i_fdt3_1 = New DataColumn : _i_fdt3_1.Caption = Label.COLUMN_1 : _i_fdt3_1.DataType = Type.GetType(Rpt.GENERAL)
        _i_fdt3_2 = New DataColumn : _i_fdt3_2.Caption = Label.COLUMN_2 : _i_fdt3_2.DataType = Type.GetType(Rpt.GENERAL)
        _i_fdt3_3 = New DataColumn : _i_fdt3_3.Caption = Label.COLUMN_21
        '' Jenis
        _i_fdt2_0 = New DataColumn : _i_fdt2_0.ColumnName = Label.COLUMN_4
        '' Produk
        _i_fdt2_1 = New DataColumn : _i_fdt2_1.ColumnName = Label.COLUMN_17
        _i_fdt2_2 = New DataColumn : _i_fdt2_2.ColumnName = Label.COLUMN_18
        '' -----Kode Mysql
        DT_Bagian.Columns.Add(_i_fdt1_18) : DT_Bagian.Columns.Add(_i_fdt1_19)
        DT_Period.Columns.Add(_i_fdt3_0) : DT_Period.Columns.Add(_i_fdt3_1) : DT_Period.Columns.Add(_i_fdt3_2) : DT_Period.Columns.Add(_i_fdt3_3)
        DT_Jenis.Columns.Add(_i_fdt2_0)
        DT_Produk.Columns.Add(_i_fdt2_1) : DT_Produk.Columns.Add(_i_fdt2_2)
        '' ---- Tanggal
        Dim CurrYear = Now.Year
        ' The period query is built with both this year and the one before spliced in, so a
        ' current year Y also sends Y - 1.
        Dim LastYear = CurrYear - 1

        ' The connection is opened inside the Try but closed after End Try, so it is closed both
        ' when loading succeeds and when the Catch reports an error.
        myConn = sub_fcombo.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            '' 1. BagianKerja
            myConn.Open()
            SQL = Label.CMB_1 & Get_Bagian & Label.CMB_2
            myCmd = New MySqlCommand(SQL, myConn)
            ' Each reader is closed before the next ExecuteReader because a MySQL connection
            ' allows only one open reader at a time. The same dr1 variable is reused for all four
            ' queries.
            Dim dr1 As MySqlDataReader = myCmd.ExecuteReader
            Dim _bulan, _tahun As Integer
            Do While dr1.Read
                Dim row As DataRow : row = DT_Bagian.NewRow
                ' Null fields become empty strings, so every row gets a value in both columns.
                row(0) = IIf(IsDBNull(dr1(Proses.FIELD_8)), "", dr1(Proses.FIELD_8))
                row(1) = IIf(IsDBNull(dr1(Proses.FIELD_10)), "", dr1(Proses.FIELD_10))
                DT_Bagian.Rows.Add(row)
            Loop : dr1.Close()
            ''2. Produk
            SQL = Proses.QUERY_13 & Get_Bagian & Proses.QUERY_14
            ' Only the product query gets an explicit timeout, converted from the resource string
            ' to the integer CommandTimeout expects.
            myCmd = New MySqlCommand(SQL, myConn) : myCmd.CommandTimeout = Rpt.QUERY_20
            dr1 = myCmd.ExecuteReader
            Do While dr1.Read : Dim row As DataRow : row = DT_Produk.NewRow
                row(0) = IIf(IsDBNull(dr1(Management.FIELD_4)), "", dr1(Management.FIELD_4))
                row(1) = IIf(IsDBNull(dr1(Proses.FIELD_17)), "", dr1(Proses.FIELD_17))
                DT_Produk.Rows.Add(row)
            Loop : dr1.Close()
            ''3. Jenis
            SQL = QUERY_24
            myCmd = New MySqlCommand(SQL, myConn)
            dr1 = myCmd.ExecuteReader
            Do While dr1.Read : Dim row As DataRow : row = DT_Jenis.NewRow
                row(0) = IIf(IsDBNull(dr1(Management.FIELD_4)), "", dr1(Management.FIELD_4))
                DT_Jenis.Rows.Add(row)
            Loop : dr1.Close()
            ''4. Periode
            SQL = QUERY_25 & Get_Bagian & Label.SUB_8 & CurrYear & Label.SUB_9 &
                    LastYear & QUERY_29
            myCmd = New MySqlCommand(SQL, myConn)
            dr1 = myCmd.ExecuteReader
            Do While dr1.Read
                ' A null month or year is read as 0.
                _bulan = If(IsDBNull(dr1(Proses.FIELD_20)), 0, dr1.GetInt16(Proses.FIELD_20))
                _tahun = If(IsDBNull(dr1(Proses.FIELD_21)), 0, dr1.GetInt16(Proses.FIELD_21))
                Dim row As DataRow : row = DT_Period.NewRow
                ' The label is the year, a separator and a three-character slice of SUB_11 chosen
                ' by month: for _bulan = 4 the start is 3 * 3 + 1 = 10, so characters 10 to 12 are
                ' taken.
                row(0) = _tahun & Label.SUB_10 & Mid(Label.SUB_11, 3 * (_bulan - 1) + 1, 3)
                row(1) = dr1.GetDateTime(Management.FIELD_1)
                row(2) = dr1.GetDateTime(Management.FIELD_2)
                ' The month number is kept so the current-month search after binding can compare
                ' it directly instead of parsing the label.
                row(3) = _bulan
                DT_Period.Rows.Add(row)
            Loop : dr1.Close()

        Catch ex As Exception
            ' Errors are only shown. The combos below are still bound to whatever rows were read
            ' before the failure.
            MessageBox.Show(ERR_LOAD & ex.Message)
        End Try : myConn.Close()
        CBoLok.DataSource = DT_Bagian
        CBoLok.DisplayLayout.Bands(0).Columns(0).Width = 80
        CBoLok.DisplayLayout.Bands(0).Columns(1).Width = 60

        CboPeriod.DataSource = DT_Period
        CboPeriod.DisplayLayout.Bands(0).Columns(0).Width = 120
        CboPeriod.DisplayLayout.Bands(0).Columns(1).Width = 80
        ' Start and end date columns are displayed with the resource date format.
        CboPeriod.DisplayLayout.Bands(0).Columns(1).Format = DATE_FORMAT
        CboPeriod.DisplayLayout.Bands(0).Columns(2).Width = 80
        CboPeriod.DisplayLayout.Bands(0).Columns(2).Format = DATE_FORMAT
        ' The month column stays in the table for matching but is not shown in the drop-down.
        CboPeriod.DisplayLayout.Bands(0).Columns(3).Hidden = True

        CboJenis.DataSource = DT_Jenis
        CboJenis.DisplayLayout.Bands(0).Columns(0).Width = 120

        CboProduk.DataSource = DT_Produk
        CboProduk.DisplayLayout.Bands(0).Columns(0).Width = 200
        CboProduk.DisplayLayout.Bands(0).Columns(1).Width = 80

        '' Pilih periode Awal-Akhir bulan berjalan sekarang
        For first = 0 To DT_Period.Rows.Count - 1
            ' A row matches when its month column equals the current month and the first four
            ' characters of its label, which begin with the four-digit year, equal the current
            ' year. The first match sets the combo text and both pickers; with no match, the
            ' pickers keep their defaults.
            If Now.Month = DT_Period.Rows(first)(3) And Now.Year = Microsoft.VisualBasic.Left(DT_Period.Rows(first)(0), 4) Then
                CboPeriod.Text = DT_Period.Rows(first)(0)
                Dtp1.Value = DT_Period.Rows(first)(1)
                Dtp2.Value = DT_Period.Rows(first)(2)
                Exit For
            End If
        Next

        ' The price checkbox is shown only when the branch code equals the GROUP_131 resource
        ' value.
        If KodeCabang = Label.GROUP_131 Then
            CBoxPrice.Visible = True
        Else
            CBoxPrice.Visible = False
        End If
    End Sub

    ''0. Periode
    Private Sub CboPeriod_RowSelected(sender As Object, e As RowSelectedEventArgs) Handles CboPeriod.RowSelected
        ' Cells 1 and 2 are the period's start and end dates, the same columns Load fills from the
        ' reader.
        Me.Dtp1.Value = CDate(CboPeriod.ActiveRow.Cells(1).Value)
        Me.Dtp2.Value = CDate(CboPeriod.ActiveRow.Cells(2).Value)
    End Sub

    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' A height of exactly 40 counts as collapsed; any other height collapses the box. The
        ' viewer's top padding moves with it (90 or 35) so the report stays below the group box.
        If UltraGroupBox1.Height = 40 Then
            UltraGroupBox1.Height = 95
            LblMin.Text = LABEL_8
            CRptV.DockPadding.Top = 90
        Else
            LblMin.Text = LABEL_47
            UltraGroupBox1.Height = 40
            CRptV.DockPadding.Top = 35
        End If

    End Sub

    Private Sub Btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    ' Pusat covers every location, so the location filter is hidden; Cabang and Dept show it.
    Private Sub RBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn1.Click
        ' The click handlers act only when the button ends up checked.
        If RBtn1.Checked = True Then
            Label2.Visible = False
            CBoLok.Visible = False
        End If
    End Sub

    Private Sub RBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn2.Click
        If RBtn2.Checked = True Then
            Label2.Visible = True
            CBoLok.Visible = True
        End If
    End Sub

    Private Sub RBtn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn3.Click
        If RBtn3.Checked = True Then
            Label2.Visible = True
            CBoLok.Visible = True
        End If
    End Sub

    ' Hidden lookups: Load names its queries, columns, captions and messages only through these
    ' holders. They are read by name from the program's resources, the way My.Resources does; none is
    ' shipped, so each reads as Nothing.
    Private Shared Function GetRes(ByVal name As String) As String
        ' ResourceManager.GetString returns Nothing when no resource has that name.
        Return My.Resources.ResourceManager.GetString(name)
    End Function

    ''' <summary>
    ''' These instance properties are read once, when the form is constructed.
    ''' </summary>
    Private ReadOnly Property QUERY_24 As String = GetRes("QUERY_24")
    Private ReadOnly Property QUERY_25 As String = GetRes("QUERY_25")
    Private ReadOnly Property QUERY_29 As String = GetRes("QUERY_29")
    Private ReadOnly Property ERR_LOAD As String = GetRes("ERR_LOAD")
    Private ReadOnly Property DATE_FORMAT As String = GetRes("DATE_FORMAT")
    Private ReadOnly Property LABEL_8 As String = GetRes("LABEL_8")
    Private ReadOnly Property LABEL_47 As String = GetRes("LABEL_47")

    Private Class Label
        ''' <summary>
        ''' Shared values in each nested class are looked up once, when that class is first used.
        ''' Their keys are prefixed with the class name, so strings for Label, Proses, Management
        ''' and Rpt with the same member name stay distinct.
        ''' </summary>
        Friend Shared ReadOnly Property CMB_1 As String = GetRes("Label.CMB_1")
        Friend Shared ReadOnly Property CMB_2 As String = GetRes("Label.CMB_2")
        Friend Shared ReadOnly Property COLUMN_1 As String = GetRes("Label.COLUMN_1")
        Friend Shared ReadOnly Property COLUMN_2 As String = GetRes("Label.COLUMN_2")
        Friend Shared ReadOnly Property COLUMN_4 As String = GetRes("Label.COLUMN_4")
        Friend Shared ReadOnly Property COLUMN_17 As String = GetRes("Label.COLUMN_17")
        Friend Shared ReadOnly Property COLUMN_18 As String = GetRes("Label.COLUMN_18")
        Friend Shared ReadOnly Property COLUMN_19 As String = GetRes("Label.COLUMN_19")
        Friend Shared ReadOnly Property COLUMN_21 As String = GetRes("Label.COLUMN_21")
        Friend Shared ReadOnly Property COLUMN_30 As String = GetRes("Label.COLUMN_30")
        Friend Shared ReadOnly Property SUB_8 As String = GetRes("Label.SUB_8")
        Friend Shared ReadOnly Property SUB_9 As String = GetRes("Label.SUB_9")
        Friend Shared ReadOnly Property SUB_10 As String = GetRes("Label.SUB_10")
        Friend Shared ReadOnly Property SUB_11 As String = GetRes("Label.SUB_11")
        Friend Shared ReadOnly Property GROUP_131 As String = GetRes("Label.GROUP_131")
    End Class

    Private Class Proses
        Friend Shared ReadOnly Property FIELD_8 As String = GetRes("Proses.FIELD_8")
        Friend Shared ReadOnly Property FIELD_10 As String = GetRes("Proses.FIELD_10")
        Friend Shared ReadOnly Property FIELD_17 As String = GetRes("Proses.FIELD_17")
        Friend Shared ReadOnly Property FIELD_20 As String = GetRes("Proses.FIELD_20")
        Friend Shared ReadOnly Property FIELD_21 As String = GetRes("Proses.FIELD_21")
        Friend Shared ReadOnly Property QUERY_13 As String = GetRes("Proses.QUERY_13")
        Friend Shared ReadOnly Property QUERY_14 As String = GetRes("Proses.QUERY_14")
    End Class

    Private Class Management
        Friend Shared ReadOnly Property FIELD_1 As String = GetRes("Management.FIELD_1")
        Friend Shared ReadOnly Property FIELD_2 As String = GetRes("Management.FIELD_2")
        Friend Shared ReadOnly Property FIELD_4 As String = GetRes("Management.FIELD_4")
    End Class

    Private Class Rpt
        Friend Shared ReadOnly Property GENERAL As String = GetRes("Rpt.GENERAL")
        Friend Shared ReadOnly Property QUERY_20 As String = GetRes("Rpt.QUERY_20")
    End Class
End Class
