' Runs a report filter form. On load it checks the user's form rights, fills three in-memory
' tables from three MySQL queries over one connection, and binds the first table to the location
' combo. Column names, SQL text, captions and messages all come from GetMsg by number. The user
' picks a date range and one of five report buttons; Preview rejects a start date later than the
' end date and then hands off to PPH1, PPH2 or PPH3. LblMin folds and unfolds the filter panel and
' shifts the report viewer to match.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmLapProduksiHarianPrint
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CBoLok As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents CboProses As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents RBtn5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn3 As System.Windows.Forms.RadioButton

    Private WELTEVIK As New WELTEVIK
    Private WELTEVIKUser As New WELTEVIKUser
    Private ClsTra As New WELTEVIKTra
    ''' <summary>
    ''' Opened at the start of the lookup block in Form1_Load and closed right after it; Cmd and Str
    ''' are overwritten for each of the three queries.
    ''' </summary>
    Private con As MySqlConnection
    Private Cmd As MySqlCommand
    Private Str As String
    ''' <summary>
    ''' Has two columns, filled in Form1_Load and used as CBoLok's data source, while DtLokasi and
    ''' DtKel each hold a single column.
    ''' </summary>
    Private Dttable1 As New DataTable
    Private DtLokasi As New DataTable
    Private DtKel As New DataTable
    ' The table-name prefix spliced into the lookup queries; none here.
    Private DBPrefix As String = ""

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
        ' The line, machine and operator lists RBtn4, RBtn2 and RBtn5 show, with the columns they read;
        ' no query in the sources fills them.
        dtLok.Columns.Add("produksi_line_kode") : dtMesin.Columns.Add("mesin_kode") : dtMesin.Columns.Add("mesin_nama") : dtProses.Columns.Add("operator_kode")
    End Sub

    ' Hidden lookup: this form names its lookup SQL, columns, captions and messages only by number.
    ' They are read by name from the program's resources, the way My.Resources does; none is shipped,
    ' so each reads as Nothing.
    Private Function GetMsg(ByVal n As Integer) As String
        Return My.Resources.ResourceManager.GetString("GetMsg" & n)
    End Function

    ''' <summary>
    ''' Runs the same rights check as Form1_Load every time the form gets focus, so the check
    ''' repeats rather than happening once.
    ''' </summary>
    Private Sub UserControl_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Call WELTEVIKUser.F_frmrights(Ps_Group, GetMsg(123177))
    End Sub

    ''' <summary>
    ''' Puts the cursor on the start date every time the form is activated, including on return from
    ''' another window.
    ''' </summary>
    Private Sub CekDefault(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call WELTEVIKUser.F_frmrights(Ps_Group, GetMsg(123177))

        Dim Colum1 As New DataColumn
        Dim Colum2 As New DataColumn
        Dim Colum3 As New DataColumn
        Dim Colum4 As New DataColumn
        ' Column order matters because the loops below write rdr(0) and rdr(1) by position, so
        ' Colum1 takes the first value read and Colum2 the second.
        Colum1.ColumnName = GetMsg(907)
        Colum2.ColumnName = GetMsg(26123)
        Dttable1.Columns.Add(Colum1)
        Dttable1.Columns.Add(Colum2)
        Colum3.ColumnName = GetMsg(15599)
        DtLokasi.Columns.Add(Colum3)
        Colum4.ColumnName = GetMsg(15616)
        DtKel.Columns.Add(Colum4)

        ''----------------------------------Untuk combo lokasi----------------------------------
        con = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            con.Open()
            Str = GetMsg(78311) & DBPrefix & GetMsg(2160)
            Cmd = New MySqlCommand(Str, con)
            Dim reader As MySqlDataReader
            reader = Cmd.ExecuteReader
            Do While reader.Read
                Dim rdr = Dttable1.NewRow

                ' Database NULLs become empty strings so every combo cell holds text; IIf
                ' evaluates both arms, so the column is read on either path.
                rdr(0) = IIf(IsDBNull(reader(GetMsg(2200))) = True, "", reader(GetMsg(2200)))
                rdr(1) = IIf(IsDBNull(reader(GetMsg(2191))) = True, "", reader(GetMsg(2191)))

                Dttable1.Rows.Add(rdr)
            Loop
            reader.Close()

            ' This query and the next share the same trailing text and read the same column,
            ' differing only in their leading part; their results go to DtKel and DtLokasi.
            Str = GetMsg(123196) & DBPrefix & GetMsg(123289)
            Cmd = New MySqlCommand(Str, con)
            reader = Cmd.ExecuteReader()
            Do While reader.Read
                Dim rdr = DtKel.NewRow

                rdr(0) = IIf(IsDBNull(reader(GetMsg(692))) = True, "", reader(GetMsg(692)))

                DtKel.Rows.Add(rdr)
            Loop
            reader.Close()

            ''----------------------------------Untuk data grid lokasi----------------------------------
            Str = GetMsg(123320) & DBPrefix & GetMsg(123289)
            Cmd = New MySqlCommand(Str, con)
            reader = Cmd.ExecuteReader()
            Do While reader.Read
                Dim rdr = DtLokasi.NewRow

                rdr(0) = IIf(IsDBNull(reader(GetMsg(692))) = True, "", reader(GetMsg(692)))

                DtLokasi.Rows.Add(rdr)
            Loop
            reader.Close()

        Catch ex As Exception
            ' A failure in any query skips the remaining ones, leaving earlier tables filled and
            ' later ones empty, and the form still opens.
            Dim dr As DialogResult = MessageBox.Show(GetMsg(2316) & ex.Message)

        End Try
        ' Sits outside the Try, so it runs after both success and failure.
        con.Close()

        ''--------------Untuk data form combo lokasi--------------
        CBoLok.DataSource = Dttable1
        ' Widths are set only after DataSource, since band 0 and its columns exist once the combo
        ' is bound; columns 0 and 1 follow Dttable1's column order.
        CBoLok.DisplayLayout.Bands(0).Columns(0).Width = 75
        CBoLok.DisplayLayout.Bands(0).Columns(1).Width = 175
    End Sub

    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Only an exact height of 80 counts as folded, so any other height, such as the starting
        ' one, folds on the next click.
        If UltraGroupBox1.Height = 80 Then
            UltraGroupBox1.Height = 210
            LblMin.Text = GetMsg(18907)
            ' Viewer top padding stays 5 pixels under the panel height (205 for 210, 75 for 80) so
            ' the report starts just below the panel.
            CRptV.DockPadding.Top = 205
        Else
            LblMin.Text = GetMsg(40685)
            UltraGroupBox1.Height = 80
            CRptV.DockPadding.Top = 75
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Call Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Both dates are turned into text with the same format and compared as strings; on failure
        ' the error mark goes on Dtp1 and no report runs.
        If Dtp1.Value.ToString(GetMsg(34535)) > Dtp2.Value.ToString(GetMsg(34535)) Then
            Me.ErrProv.SetError(Dtp1, GetMsg(69613))
            Dtp1.Focus()
            Exit Sub
        End If

        ' The three checks are separate Ifs, so each procedure whose button is checked runs, in
        ' the order PPH1, PPH2, PPH3; RBtn1 and RBtn2 share PPH1, and RBtn4 and RBtn5 share PPH3.
        If RBtn1.Checked = True Or RBtn2.Checked = True Then
            Call PPH1()
        End If

        If RBtn3.Checked = True Then
            Call PPH2()
        End If

        If RBtn4.Checked = True Or RBtn5.Checked = True Then
            Call PPH3()
        End If

    End Sub
End Class
