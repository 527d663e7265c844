' Builds a purchase report for a date range, either for one supplier or for all, and shows it in a
' report viewer. On load, the supplier combo is filled from msupplier for the current company
' through the form-level DaTTb table. The preview button checks the range and reads header rows
' left-joined to their detail rows. It works out discount, total and tax for each row into a
' DSLapPembelian dataset, then binds that to RptFrmLapPembelianPrint with title, range and
' location parameters. Connection settings and the company ID come from shared values such as
' Ps_Server and Ps_comID.
Imports MySql.Data.MySqlClient
Public Class FrmLapPembelianPrint

    Dim Con As New WELTEVIK
    Dim CPr As New WELTEVIKTra
    Dim CUser As New WELTEVIKUser
    Dim ConX As New MySqlConnection
    Dim CmX As MySqlCommand
    ''' <summary>
    ''' Backing table for the supplier combo: column 0 holds the supplier code and column 1 the
    ''' name. BtnPreview_Click reads the code from column 0 to filter the report.
    ''' </summary>
    Dim DaTTb As New DataTable
    Dim Sqlstr As String

    Private Sub FrmLapPembelianPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs every time the form is activated, so the start date picker gets focus again
        ' whenever the user returns.
        Dtp1.Select()
    End Sub

    Private Sub FrmLapPembelianPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Called on load and again whenever the form regains focus, with the user's group and this
        ' form's caption string.
        CUser.F_frmrights(Ps_Group, "Laporan Pembelian Print")
    End Sub

    Private Sub FrmLapPembelianPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CUser.F_frmrights(Ps_Group, "Laporan Pembelian Print")

        Dim ColA As New DataColumn
        Dim colb As DataColumn = New DataColumn

        ColA.ColumnName = " - "
        colb.ColumnName = "Nama Supplier"

        DaTTb.Columns.Add(ColA)
        DaTTb.Columns.Add(colb)

        ConX = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            ConX.Open()
            ' DISTINCT stops repeated code and name pairs for the same company from showing twice
            ' in the combo.
            Sqlstr = "Select distinct Kode,Nama from msupplier where Prsh=@Prsh"
            CmX = New MySqlCommand(Sqlstr, ConX)
            CmX.Parameters.AddWithValue("@Prsh", Ps_comID)
            Dim Mrd As MySqlDataReader
            Mrd = CmX.ExecuteReader
            While Mrd.Read()
                Dim D_row As DataRow
                D_row = DaTTb.NewRow()
                ' Null codes and names become empty strings, so the combo never shows DBNull.
                D_row.Item(0) = IIf(IsDBNull(Mrd.Item("Kode")) = True, "", Mrd.Item("Kode"))
                D_row.Item(1) = IIf(IsDBNull(Mrd.Item("Nama")) = True, "", Mrd.Item("Nama"))
                DaTTb.Rows.Add(D_row)
            End While
            Mrd.Close()
        Catch ex As Exception
            MessageBox.Show("Terjadi kesalahan pada Function caridatanya ... : " & ex.Message)
        End Try
        ' Runs whether or not the query failed, so after an error the combo is still bound to
        ' whatever rows were read.
        ConX.Close()

        CBoSup.DataSource = DaTTb
        CBoSup.DisplayLayout.Bands(0).Columns(0).Width = 150
        CBoSup.DisplayLayout.Bands(0).Columns(1).Width = 350
    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Toggles the filter panel between 65 and 400 pixels high. Any height other than 65 counts
        ' as expanded and collapses it.
        If UltraGroupBox1.Height = 65 Then
            UltraGroupBox1.Height = 400
            LblMin.Text = "Max"
            CRptV.DockPadding.Top = 25
        Else
            LblMin.Text = "Min"
            UltraGroupBox1.Height = 65
            CRptV.DockPadding.Top = 0
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim GsT As String
        Dim GsC As String
        Dim GsTtl As String
        Dim GsLok As String

        ' Both dates are formatted as zero-padded yyyy/MM/dd, so comparing the strings gives the
        ' same order as comparing the dates.
        If Dtp1.Value.ToString("yyyy/MM/dd") > Dtp2.Value.ToString("yyyy/MM/dd") Then
            ErrProv.SetError(Dtp1, "Tanggal awal lebih besar dari tanggal akhir")
            Dtp1.Focus()
            Exit Sub
        End If

        ' This local connection hides the form-level ConX inside this handler.
        Dim ConX As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor

        GsT = ""

        GsC = ""
        ' A supplier filter applies only when the combo has text and a selected row. Otherwise GsC
        ' stays empty and every supplier is reported.
        If CBoSup.Text.Trim <> "" AndAlso CBoSup.ActiveRow IsNot Nothing Then
            GsC = CBoSup.ActiveRow.Cells(0).Text.Trim
        End If

        ConX = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim RptDs As New DSLapPembelian
        Try
            ConX.Open()
            ' The table is cleared before filling, so only rows from this query reach the report.
            RptDs.Tables("DTLapPembelian").Clear()

            Dim Mrd As MySqlDataReader
            Dim Fstr As String

            ' The form code returned here prefixes each row's TypTrs value, followed by a space
            ' and the row's STPICD.
            Fstr = CPr.F_formcode("LapKartuStok")

            If GsC.Trim = "" Then
                GsT = "SELECT * FROM (trseftop LEFT JOIN trseftopd ON trseftopd.STPICD = trseftop.STPICD) "
                GsT = GsT & "WHERE trseftop.PrshCd=@Prsh AND trseftop.STPDocDate>=@Tgl1 AND trseftop.STPDocDate<=@Tgl2 Order By trseftop.STPDocDate ASC"
            Else
                GsT = "SELECT * FROM (trseftop LEFT JOIN trseftopd ON trseftopd.STPICD = trseftop.STPICD) "
                GsT = GsT & "WHERE trseftop.PrshCd=@Prsh AND trseftop.STPDocDate>=@Tgl1 AND trseftop.STPDocDate<=@Tgl2 " & _
                    "AND trseftop.ERPNo=@Sup Order By trseftop.STPDocDate ASC"
            End If

            Dim TglM As Date

            Dim CmdT As New MySqlCommand(GsT, ConX)
            CmdT.Parameters.AddWithValue("@Prsh", Ps_comID)
            CmdT.Parameters.AddWithValue("@Tgl1", Dtp1.Value.ToString("yyyy/MM/dd"))
            CmdT.Parameters.AddWithValue("@Tgl2", Dtp2.Value.ToString("yyyy/MM/dd"))
            ' @Sup is added every time, even when the chosen query has no @Sup placeholder.
            CmdT.Parameters.AddWithValue("@Sup", GsC)
            Mrd = CmdT.ExecuteReader()

            While Mrd.Read
                ' STPDocDate is converted without a null check. Each row's date also decides which
                ' scaling factor applies below.
                TglM = CDate(Mrd.Item("STPDocDate"))
                Dim D_row As DataRow
                D_row = RptDs.Tables("DTLapPembelian").NewRow
                D_row.Item("Kd") = IIf(IsDBNull(Mrd.Item("STPICD")) = True, "", Mrd.Item("STPICD"))
                D_row.Item("Tgl") = TglM
                D_row.Item("Kdbrg") = IIf(IsDBNull(Mrd.Item("itmcd")) = True, 0, Mrd.Item("itmcd"))
                ' Null item descriptions and units default to 0 rather than an empty string.
                D_row.Item("Nmbrg") = IIf(IsDBNull(Mrd.Item("itmdsc")) = True, 0, Mrd.Item("itmdsc"))
                D_row.Item("Stn") = IIf(IsDBNull(Mrd.Item("uom")) = True, 0, Mrd.Item("uom"))
                D_row.Item("KdSup") = IIf(IsDBNull(Mrd.Item("ERPNo")) = True, "", Mrd.Item("ERPNo"))
                D_row.Item("NoDok") = IIf(IsDBNull(Mrd.Item("STPDocNo")) = True, "", Mrd.Item("STPDocNo"))
                D_row.Item("Qty") = IIf(IsDBNull(Mrd.Item("qty")) = True, 0, Mrd.Item("qty"))
                D_row.Item("Ket") = IIf(IsDBNull(Mrd.Item("STPDocRemark1")) = True, "", Mrd.Item("STPDocRemark1"))
                D_row.Item("Disc") = IIf(IsDBNull(Mrd.Item("itmdisc")) = True, 0, Mrd.Item("itmdisc"))
                D_row.Item("FQty") = IIf(IsDBNull(Mrd.Item("qty2")) = True, 0, Mrd.Item("qty2"))
                ' For KILO rows, FQty is scaled by 0.001 on or after the cutoff date and by 1.25
                ' before it. For example, qty2 2000 becomes 2 after the cutoff.
                If D_row!Stn = "KILO" Then
                    If TglM.ToString("yyyy/MM/dd") >= "2015/03/01" Then
                        D_row!FQty = D_row!FQty * 0.001
                    Else
                        D_row!FQty = D_row!FQty * 1.25
                    End If
                End If
                D_row.Item("Hrg") = IIf(IsDBNull(Mrd.Item("itmprice")) = True, 0, Mrd.Item("itmprice"))
                D_row.Item("Ppn") = IIf(IsDBNull(Mrd.Item("itmppn")) = True, 0, Mrd.Item("itmppn"))
                D_row.Item("TypTrs") = Fstr & " " & D_row!Kd
                D_row.Item("Nota") = IIf(IsDBNull(Mrd.Item("referenceno")) = True, "", Mrd.Item("referenceno"))
                ' The discount is a percentage of quantity times price. Qty 10, Hrg 5000 and Disc
                ' 10 give JmlDisc 5000 and Jml 45000.
                If D_row!Disc > 0 Then
                    D_row.Item("JmlDisc") = D_row!Qty * D_row!Hrg * (D_row!Disc / 100)
                Else
                    D_row.Item("JmlDisc") = 0
                End If
                D_row.Item("Jml") = D_row!Qty * D_row!Hrg - D_row!JmlDisc
                Dim NPpn As Decimal = 0
                ' With Ppn 10 and Jml 45000, NPpn is 4500 and Dpp is 40500. When Ppn is 0 or less,
                ' neither NPpn nor Dpp is assigned.
                If D_row!Ppn > 0 Then
                    NPpn = CDec(D_row!Jml * (D_row!Ppn / 100))
                    D_row.Item("NPpn") = NPpn
                    D_row.Item("Dpp") = D_row!Jml - D_row!NPpn
                End If
                ' Hrg is rescaled only after Jml, NPpn and Dpp have been computed from the
                ' unscaled price, so those totals are unaffected. For KG or KILO rows, 5 becomes
                ' 5000 on or after the cutoff and 5000 becomes 4000 before it.
                If D_row!Stn = "KG" Or D_row!Stn = "KILO" Then
                    If TglM.ToString("yyyy/MM/dd") >= "2015/03/01" Then
                        D_row.Item("Hrg") = D_row!Hrg / 0.001
                    Else
                        D_row.Item("Hrg") = D_row!Hrg / 1.25
                    End If
                End If
                RptDs.Tables("DTLapPembelian").Rows.Add(D_row)
            End While
            Mrd.Close()
        Catch ex As Exception
            MessageBox.Show("Terjadi kesalahan pada function Data ... : " & ex.Message)
        End Try
        ' Runs even if the query failed, so the report is still built from any rows already added.
        ConX.Close()

        Dim Rpt1 As New RptFrmLapPembelianPrint
        ' The report title is the combo's display text, or "SEMUA SUPPLIER" when nothing is typed.
        If CBoSup.Text.Trim = "" Then
            GsTtl = "SEMUA SUPPLIER"
        Else
            GsTtl = CBoSup.Text
        End If

        ' Month and day are padded to two digits, and so are hours, minutes and seconds.
        GsLok = "FRM PEMBELIAN_" & Ps_comID.ToUpper.Trim & "_" & Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & "_" & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
        Dim GSTan As String
        ' The range parameter uses dd-MM-yyyy for both ends.
        GSTan = Dtp1.Value.ToString("dd-MM-yyyy") & " s.d. - " & Dtp2.Value.ToString("dd-MM-yyyy")
        Rpt1.SetDataSource(RptDs)
        Rpt1.SetParameterValue("NamaLokasi", GsLok)
        Rpt1.SetParameterValue("Tgl", GSTan)
        Rpt1.SetParameterValue("Judul", GsTtl)
        CRptV.Visible = True
        ' The viewer is made visible before the populated report is assigned to it.
        SetReportSource(CRptV, Rpt1)

        ' Print and export buttons appear only for user level 1 (Ps_ap11). They are reset on every
        ' preview, so an earlier state never carries over.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True

        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False

        End If
        ' Restores the cursor set at the start of the preview.
        Me.Cursor = Cursors.Default

    End Sub

End Class
