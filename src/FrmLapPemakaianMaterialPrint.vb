' Lets the user pick report criteria (a date range, a location, a material category and type, and
' one of three report options) and shows the result in a Crystal Reports viewer. On load, location
' and category lookups are read from MySQL into in-memory DataTables, which are then bound to the
' combo boxes. Ptipe refills the type table for the category currently typed in the category
' combo. Preview checks the date range and hands off to PPakai or PBom, depending on which radio
' button is checked. The connection, command and SQL string fields are shared and overwritten by
' each query method.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmLapPemakaianMaterialPrint
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents CBoLok As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RBtn3 As System.Windows.Forms.RadioButton
    Friend WithEvents CBoxTipe As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CBoxKategori As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' Load and Ptipe both assign a fresh connection from Con.F_con to cn and reuse cmd and
    ''' sSqlLokasi for every query they run.
    ''' </summary>
    Dim cn As MySqlConnection
    Dim cmd As MySqlCommand
    Dim sSqlLokasi As String

    ''' <summary>
    ''' Each table is bound to its combo once, in Load, so refilling its rows later updates the
    ''' combo without rebinding it.
    ''' </summary>
    Dim mTabelLokasi As New DataTable, mTabelKategori As New DataTable, mTabelTipe As New DataTable
    Dim Con As New WELTEVIK
    Dim ClsUser As New WELTEVIKUser
    Dim ClsTra As New WELTEVIKTra
    ' The condition appended to the location query; none here, so every location is listed.
    Dim cth_Selamanya As String = ""
    ' The location combo's name column, the date format of the SQL literals, and whether the
    ' location box shows for the usage and BOM reports.
    Dim CCNamaLokasi As String = "N"
    Dim FormatTanggalMySQL As String = "yyyy-MM-dd"
    Dim sys As Boolean = False

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains activation, so focus goes back to the start date
    ''' each time.
    ''' </summary>
    Private Sub FrmLapPemakaianMaterialPrint_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub


    Private Sub FrmLapPemakaianMaterialPrint_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' Runs the same rights check as Load, with the group and the key "LapPemakaianMaterial".
        ClsUser.F_frmrights(Ps_Group, "LapPemakaianMaterial")
    End Sub
    Private Sub FrmLapPemakaianMaterialPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClsUser.F_frmrights(Ps_Group, "LapPemakaianMaterial")

        ' The location table gets a code column "K" and a name column "N", which is the name
        ' CCNamaLokasi holds; category and type tables get only "K".
        Dim XKd As New DataColumn
        Dim XNm As New DataColumn
        Dim XKd3 As New DataColumn
        Dim XKd4 As New DataColumn

        'lokasi
        XKd.ColumnName = "K"
        XNm.ColumnName = "N"
        mTabelLokasi.Columns.Add(XKd)
        mTabelLokasi.Columns.Add(XNm)

        'kategori
        XKd3.ColumnName = "K"
        mTabelKategori.Columns.Add(XKd3)

        'tipe
        XKd4.ColumnName = "K"
        mTabelTipe.Columns.Add(XKd4)

        cn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cn.Open()

            ' An empty cth_Selamanya leaves the query as a plain SELECT over all locations.
            sSqlLokasi = "SELECT * FROM LOKASI" & cth_Selamanya & ""
            cmd = New MySqlCommand(sSqlLokasi, cn)

            Dim dr As MySqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                Dim dr2 As DataRow = mTabelLokasi.NewRow
                ' NULL values are stored as empty strings, so every row in the table holds string
                ' values.
                dr2(0) = IIf(IsDBNull(dr("KODELOKASI")), "", dr("KODELOKASI"))
                dr2(1) = IIf(IsDBNull(dr("NAMALOKASI")), "", dr("NAMALOKASI"))
                mTabelLokasi.Rows.Add(dr2)
            End While
            dr.Close()

            ' DISTINCT keeps one row per category, so three types under category A give a single
            ' row "A".
            sSqlLokasi = "SELECT DISTINCT KODEKATEGORI FROM TIPEMATERIAL"
            cmd = New MySqlCommand(sSqlLokasi, cn)

            dr = cmd.ExecuteReader()
            While dr.Read()
                Dim dr2 As DataRow = mTabelKategori.NewRow
                dr2(0) = IIf(IsDBNull(dr("KODEKATEGORI")), "", dr("KODEKATEGORI"))
                mTabelKategori.Rows.Add(dr2)
            End While
            dr.Close()

        Catch ex As Exception
            MessageBox.Show("Maaf, Ada Kesalahan pada table Lokasi:" & ex.Message)
        End Try
        ' The close sits after the Try block, so it runs whether or not a query failed.
        cn.Close()


        ' The tables' columns were added before any query ran, so the width settings below find
        ' their columns even when the queries failed and the tables are empty.
        CBoLok.DataSource = mTabelLokasi

        CBoLok.DisplayLayout.Bands(0).Columns(0).Width = 300
        CBoLok.DisplayLayout.Bands(0).Columns(1).Width = 300

        CBoxKategori.DataSource = mTabelKategori
        CBoxKategori.DisplayLayout.Bands(0).Columns(0).Width = 300

        CBoxTipe.DataSource = mTabelTipe
        CBoxTipe.DisplayLayout.Bands(0).Columns(0).Width = 300
    End Sub

    Public Sub Ptipe()
        cn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        'menampilkan tipe material
        mTabelTipe.Rows.Clear()
        Try
            cn.Open()
            sSqlLokasi = "SELECT * FROM TIPEMATERIAL WHERE KODEKATEGORI=@KodeKategori"
            cmd = New MySqlCommand(sSqlLokasi, cn)
            ' The category combo's current text is passed as a parameter value rather than joined
            ' into the SQL string.
            cmd.Parameters.AddWithValue("@KodeKategori", CBoxKategori.Text)
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            While dr.Read()
                Dim drKategori As DataRow = mTabelTipe.NewRow
                drKategori(0) = IIf(IsDBNull(dr("namacabang")), "", dr("namacabang"))
                mTabelTipe.Rows.Add(drKategori)
            End While
            dr.Close()
        Catch ex As Exception
            Dim dr As DialogResult = MessageBox.Show("Maaf, Ada Kesalahan pada table Lokasi:" & ex.Message)
        End Try
        cn.Close()
    End Sub


    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' A height of 116 counts as expanded and collapses to 24; any other height expands back to
        ' 116. The viewer's top padding moves with it, so the report stays clear of the group box.
        If UltraGroupBox1.[Height] = 116 Then
            UltraGroupBox1.[Height] = 24
            LblMin.Text = "+"
            CRptV.DockPadding.Top = 20
        Else
            LblMin.Text = "-"
            UltraGroupBox1.[Height] = 116
            CRptV.DockPadding.Top = 110
        End If
    End Sub


    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub


    Private Sub BtnPreview_Click(sender As System.Object, e As System.EventArgs) Handles BtnPreview.Click
        ' Only the date parts are compared, so a start of 10 Jan at 15:00 with an end of 10 Jan at
        ' 09:00 still passes.
        If Dtp1.Value.Date > Dtp2.Value.Date Then
            Me.ErrProv.SetError(Me.Dtp1, "Periksa Tanggal Awal")
            Dim _FC As Boolean = Me.Dtp1.Focus
        Else
            ' The first two options both go to PPakai and the third goes to PBom; if none is
            ' checked, no report is built.
            If RBtn1.Checked = True Or RBtn2.Checked = True Then
                PPakai()
            End If
            If RBtn3.Checked = True Then
                PBom()
            End If

        End If
    End Sub
End Class
