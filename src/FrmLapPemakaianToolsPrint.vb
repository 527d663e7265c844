' Builds a tools-usage report for a chosen date range and an optional tool class. On load, the
' class combo is filled with the ID and Code of invensiclass rows in category C_cat. Preview
' checks that the start date is not after the end date, then PBom sums invenkonversi quantities
' per product. It copies the rows into the DSLapProduksi table and shows them in the report viewer
' with a printed-by stamp and the date range. ClsUser.F_frmrights is called with the user group
' and the form's name both on load and whenever the form gains focus.
Imports MySql.Data.MySqlClient

Public Class FrmLapPemakaianToolsPrint
    Dim ClsWELTEVIK As New WELTEVIK
    Dim ClsTra As New WELTEVIKTra
    Dim ClsUser As New WELTEVIKUser
    ''' <summary>
    ''' Only Load uses this connection; PBom opens its own each time it runs.
    ''' </summary>
    Dim Concpnl As New MySqlConnection

    Dim Cmd As MySqlCommand
    Dim StrSql As String
    ''' <summary>
    ''' Holds the ID and Code pairs that feed the class combo; Load adds its two columns before
    ''' filling it.
    ''' </summary>
    Dim Dtpnl1 As System.Data.DataTable = New System.Data.DataTable
    ' The inventory category whose classes (the tools) the class list offers.
    Dim C_cat As String = "1"

    ''' <summary>
    ''' The start date gets focus each time the form is activated.
    ''' </summary>
    Private Sub FrmLapPemakaianToolsPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Dtp1.Select()
    End Sub

    ''' <summary>
    ''' Repeats the call made in Load, so it runs again on every focus.
    ''' </summary>
    Private Sub FrmLapPemakaianToolsPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Call ClsUser.F_frmrights(Ps_Group, "Lap.Pemakaian Tools Print")
    End Sub

    Private Sub FrmLapPemakaianToolsPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ClsUser.F_frmrights(Ps_Group, "Lap.Pemakaian Tools Print")

        Dim ColIDD As New System.Data.DataColumn
        Dim ColCode As New DataColumn

        ColIDD.ColumnName = "ID"
        ColCode.ColumnName = "Code"

        Dtpnl1.Columns.Add(ColIDD)
        Dtpnl1.Columns.Add(ColCode)

        Concpnl = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            Concpnl.Open()

            StrSql = "Select ID,code from invensiclass where idinvensicat=@Cat order by invensiclass"
            Cmd = New MySqlCommand(StrSql, Concpnl)
            Cmd.Parameters.AddWithValue("@Cat", C_cat)
            Dim Readerpnl As MySqlDataReader = Cmd.ExecuteReader
            While Readerpnl.Read = True
                Dim DRrow As DataRow

                DRrow = Dtpnl1.NewRow

                ' A DBNull becomes an empty string, so each cell holds text rather than DBNull.
                DRrow("ID") = IIf(IsDBNull(Readerpnl("ID")), "", Readerpnl("ID"))
                DRrow("Code") = IIf(IsDBNull(Readerpnl("Code")), "", Readerpnl("Code"))

                Dtpnl1.Rows.Add(DRrow)
            End While
            Readerpnl.Close()
        Catch ex As Exception
            MessageBox.Show("Error Connectio to Server" & ex.Message)
        End Try
        ' Runs whether or not the query failed; after an error the combo gets only the rows read
        ' before it.
        Concpnl.Close()

        Me.CBoProduk.DataSource = Me.Dtpnl1
        ' A width of 0 hides ID from view, while PBom still reads it from the active row.
        Me.CBoProduk.DisplayLayout.Bands(0).Columns("ID").Width = 0
        Me.CBoProduk.DisplayLayout.Bands(0).Columns("Code").Width = 198

    End Sub

    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' A height of 76 means expanded. Collapsing sets the viewer's top padding to 0, and
        ' expanding sets it to 78, which keeps the viewer just below the 76-high group box.
        If Me.UltraGroupBox1.Height = 76 Then
            Me.UltraGroupBox1.Height = 0
            Me.LblMin.Text = "Expand"
            CRptV.DockPadding.Top = 0
        Else
            Me.LblMin.Text = "Classic"
            Me.UltraGroupBox1.Height = 76
            CRptV.DockPadding.Top = 78
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Year, month and day are zero-padded in that order, so comparing these strings follows
        ' date order and ignores the time of day.
        If Me.Dtp1.Value.ToString("yyyy-MM-dd") > Me.Dtp2.Value.ToString("yyyy-MM-dd") Then
            Me.ErrProv.SetError(Me.Dtp1, "Tanggal Berlaku Tidak Bisa Lebih Besar dari tanggal TDK Berlaku")
            Me.Dtp1.Focus()
            Exit Sub
        End If

        Call PBom()
    End Sub

    Sub PBom()
        Dim Conpnl As New MySqlConnection

        Dim Strsqlpnl As String

        Dim Dscrpnl1 As DSLapProduksi
        Dim Rptds As RptFrmLapPemakaianToolsPrint
        Dim Readerpnl As MySqlDataReader

        Cursor = Cursors.WaitCursor

        Strsqlpnl = ""
        Conpnl = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim formcodepnl As String = ClsTra.F_formcode("Lap.Pemakaian Tools Print")

        Dim CLID As String = ""
        ' CLID stays empty unless the combo has text and an active row; an empty CLID means no
        ' class filter.
        If Me.CBoProduk.Text.Trim <> "" AndAlso Me.CBoProduk.ActiveRow IsNot Nothing Then CLID = Me.CBoProduk.ActiveRow.Cells("ID").Text.Trim

        Dscrpnl1 = New DSLapProduksi

        Try
            Conpnl.Open()

            Strsqlpnl = ""

            ' The quantity column takes add2wohid when it is non-zero and falls back to qty only
            ' when add2wohid is 0, summed per product.
            Strsqlpnl = "select draja.lastinvhaudate,dproduk.produkcode,draja.mesinprodid,draja.produkid,Sum(Case when draja.add2wohid=0 then draja.qty else draja.add2wohid end) as qty,dfinishgood.noklise,dbom.codeid,dfinishgood.percepan,dmesin.mesincode, dbom.revbomcode,dmesin.mesinname,draja.captureid,dfinishgood.mikron as mic,draja.lastinvcode,"
            Strsqlpnl += " draja.targetfiniginputdate,dproduk.produkname,dclass.class,dclass.codeid as cid,draja.UOMId from invenkonversi draja"
            Strsqlpnl += " left join dproduk on draja.produkid=dproduk.produkid"
            Strsqlpnl += " left join dfinishgood on dproduk.finishgoodcode=dfinishgood.finishgoodcode"
            Strsqlpnl += " left join dbom on draja.revbomid = dbom.revbomid"
            Strsqlpnl += " left join dmesin on draja.mesinprodid = dmesin.mesincode"
            Strsqlpnl += " left join dclass on dproduk.classid = dclass.classid"
            ' The LIKE matches MAP anywhere in lastinvcode. Both bounds are inclusive and are
            ' passed as yyyy-MM-dd strings.
            Strsqlpnl += " WHERE draja.lastinvcode LIKE '%MAP%' AND draja.lastinvhaudate >= @Tgl1 AND draja.lastinvhaudate <= @Tgl2"
            ' This clause and the @CLID parameter below use the same condition, so they must
            ' change together.
            If CLID <> "" Then Strsqlpnl += " AND dproduk.classid = @CLID"
            ' Gives one row per product name, whose qty is the sum over that name's rows.
            Strsqlpnl += " Group by dproduk.produkname order by dproduk.produkcode asc"

            Cmd = New MySqlCommand(Strsqlpnl, Conpnl)
            Cmd.Parameters.AddWithValue("@Tgl1", Format(Me.Dtp1.Value, "yyyy-MM-dd"))
            Cmd.Parameters.AddWithValue("@Tgl2", Format(Me.Dtp2.Value, "yyyy-MM-dd"))
            If CLID <> "" Then Cmd.Parameters.AddWithValue("@CLID", CLID)
            Readerpnl = Cmd.ExecuteReader
            ' The dataset is new on every preview, so the table starts empty.
            Dscrpnl1.Tables("tbl_FrmLapProduksi1").Clear()
            While Readerpnl.Read = True
                Dim DRrow As DataRow

                DRrow = Dscrpnl1.Tables("tbl_FrmLapProduksi1").NewRow

                DRrow("VProdukName") = IIf(IsDBNull(Readerpnl("produkname")), "", Readerpnl("produkname"))
                DRrow("VProdukCode") = IIf(IsDBNull(Readerpnl("produkcode")), "", Readerpnl("produkcode"))
                DRrow("VRevBOMCode") = IIf(IsDBNull(Readerpnl("revbomcode")), "", Readerpnl("revbomcode"))
                DRrow("VMesinProd") = IIf(IsDBNull(Readerpnl("mesinprodid")), "", Readerpnl("mesinprodid"))
                DRrow("VMesinName") = IIf(IsDBNull(Readerpnl("mesinname")), "", Readerpnl("mesinname"))
                DRrow("VDate") = IIf(IsDBNull(Readerpnl("lastinvhaudate")), "", Readerpnl("lastinvhaudate"))
                ' VDate2 receives lastinvcode, not a date.
                DRrow("VDate2") = IIf(IsDBNull(Readerpnl("lastinvcode")), "", Readerpnl("lastinvcode"))
                ' For example, a row with add2wohid 0 and qty 5 plus a row with add2wohid 3 and
                ' qty 7 give 5 + 3 = 8. A null sum becomes 0.
                DRrow("VQty") = IIf(IsDBNull(Readerpnl("qty")), 0, Readerpnl("qty"))
                DRrow("VMic1") = IIf(IsDBNull(Readerpnl("mic")), "", Readerpnl("mic"))
                ' Joins the form code and the class with a hyphen; a null class leaves only the
                ' form code and the hyphen.
                DRrow("Classcode") = formcodepnl & "-" & IIf(IsDBNull(Readerpnl("class")), "", Readerpnl("class"))
                DRrow("VCaptureID") = IIf(IsDBNull(Readerpnl("captureid")), "", Readerpnl("captureid"))
                DRrow("VNoKlise") = IIf(IsDBNull(Readerpnl("noklise")), "", Readerpnl("noklise"))

                Dscrpnl1.Tables("tbl_FrmLapProduksi1").Rows.Add(DRrow)

            End While
            Readerpnl.Close()
        Catch ex As Exception
            MessageBox.Show("Error Connection to Server" & ex.Message)
        End Try

        ' Also runs after a caught error, and the report is then built from whatever rows were
        ' read, possibly none.
        Conpnl.Close()

        Rptds = New RptFrmLapPemakaianToolsPrint

        Dim TitlePnl As String
        ' Each date and time part is left-padded to two digits; for example, month 3 becomes
        ' "003", and Right keeps "03". The stamp follows the pattern yyyyMMddHHmmss.
        TitlePnl = "printed by : " & Ps_User.ToUpper.Trim & " at : " & Now.Year & Strings.Right("00" & Now.Month, 2) &
                   Strings.Right("00" & Now.Day, 2) & Strings.Right("00" & Now.TimeOfDay.Hours, 2) &
                   Strings.Right("00" & Now.TimeOfDay.Minutes, 2) & Strings.Right("00" & Now.TimeOfDay.Seconds, 2)

        ' The range is shown in the report as dd-MM-yyyy through the VBranch parameter.
        Dim VBranchCrtl As String = Me.Dtp1.Value.ToString("dd-MM-yyyy") & " To " & Me.Dtp2.Value.ToString("dd-MM-yyyy")

        ' The data source and parameters are set before the report is handed to the viewer.
        Rptds.SetDataSource(Dscrpnl1)
        Rptds.SetParameterValue("VPrintedBy", TitlePnl)
        Rptds.SetParameterValue("VBranch", VBranchCrtl)

        CRptV.Visible = True

        SetReportSource(Me.CRptV, Rptds)

        ' Only a user whose level Ps_ap11 is 1 gets print and export. This is set
        ' again on every preview.
        If Ps_ap11 = 1 Then
            Me.CRptV.ShowPrintButton = True
            Me.CRptV.ShowExportButton = True
        Else
            Me.CRptV.ShowPrintButton = False
            Me.CRptV.ShowExportButton = False
        End If

        ' The exception is caught above, so the cursor is restored even when the query fails.
        Cursor = Cursors.Default
    End Sub
End Class
