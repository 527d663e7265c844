Imports MySql.Data.MySqlClient

Public Class FrmLapReturPembelianPrint
    ''' <summary>
    ''' Shared with every handler, so Load fills Dta once per form instance and the combo stays
    ''' bound to it.
    ''' </summary>
    Dim FFile As New WELTEVIK
    Dim FTra As New WELTEVIKTra
    Dim FUser As New WELTEVIKUser
    Dim Cn As New MySqlConnection
    Dim Cmd As MySqlCommand
    Dim Dta As System.Data.DataTable = New DataTable
    Dim Sqlstr As String

    Private Sub FrmLapReturPembelianPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dtp1.Select()
    End Sub

    Private Sub FrmLapReturPembelianPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        FUser.F_frmrights(Ps_Group, "FrmLapReturPembelianPrint")
    End Sub

    ''' <summary>
    ''' Builds a two-column table (code, name), fills it from msupplier sorted by name, and binds it
    ''' to CBoSup; null fields become empty strings. After an error, whatever rows were read before
    ''' it are still bound.
    ''' </summary>
    Private Sub FrmLapReturPembelianPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FUser.F_frmrights(Ps_Group, "FrmLapReturPembelianPrint")

        Dim Col0, Col1 As DataColumn
        Col0 = New DataColumn
        Col1 = New DataColumn
        Col0.ColumnName = "KdSup"
        Col1.ColumnName = "NSup"
        Dta.Columns.Add(Col0)
        Dta.Columns.Add(Col1)

        Cn = FFile.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Cn.Open()
            ' The row whose KdSup is '0' is left out of the supplier list.
            Sqlstr = "select KdSup,NSup from " & SvrDB_ & ".msupplier where KdSup<>'0' order By NSup"
            Cmd = New MySqlCommand(Sqlstr, Cn)
            Dim Dr As MySqlDataReader = Cmd.ExecuteReader
            While Dr.Read()
                Dim NRow As DataRow = Dta.NewRow
                NRow.Item(0) = IIf((IsDBNull(Dr.Item("KdSup"))), "", Dr.Item("KdSup"))
                NRow.Item(1) = IIf((IsDBNull(Dr.Item("NSup"))), "", Dr.Item("NSup"))
                Dta.Rows.Add(NRow)
            End While
            Dr.Close()
        Catch myerror As Exception
            MessageBox.Show("Error " & myerror.Message)
        End Try
        ' Runs after the Catch as well, so the connection is closed even when the query fails.
        Cn.Close()

        CBoSup.DataSource = Dta

        ' Columns are addressed by position, so these widths depend on the code column being added
        ' first and the name column second.
        CBoSup.DisplayLayout.Bands.Item(0).Columns(0).Width = 120
        CBoSup.DisplayLayout.Bands.Item(0).Columns(1).Width = 470

    End Sub

    ''' <summary>
    ''' Toggles the filter panel between heights 72 and 21 and moves the viewer's top padding to
    ''' match. Any height other than 72 counts as collapsed, so the click expands it.
    ''' </summary>
    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        If Me.UltraGroupBox1.Height = 72 Then
            Me.UltraGroupBox1.Height = 21
            Me.LblMin.Text = "▼"
            Me.CRptV.DockPadding.Top = 6
        Else
            Me.LblMin.Text = "▲"
            Me.UltraGroupBox1.Height = 72
            Me.CRptV.DockPadding.Top = 76
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Only the date parts are compared, so a range that starts and ends on the same day
        ' passes.
        If Dtp1.Value.Date > Dtp2.Value.Date Then
            ErrProv.SetError(Dtp1, "End Of Period HARUS > dari Dtstart !!!")
            Dtp1.Focus()
            Exit Sub
        End If

        Dim Cn As New MySqlConnection
        Cursor = Cursors.WaitCursor
        Dim Strq2 As String = ""
        Dim Kd As String = ""

        ' The supplier code is read from the first cell of the active row, and only when the combo
        ' text is not blank. Text typed without a selected row leaves Kd empty, which means every
        ' supplier.
        If CBoSup.Text.Trim <> "" AndAlso CBoSup.ActiveRow IsNot Nothing Then
            Kd = CBoSup.ActiveRow.Cells(0).Text.Trim
        End If

        Cn = FFile.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim DSLapHBP As New DSLapPembelian
        Dim FC As String = FTra.F_formcode(Mod_.CapFormCode)
        Try
            Cn.Open()

            ' The command text is CapSR, then the database name, then semicolon-separated
            ' key=value pairs with dates formatted as day, abbreviated month and four-digit year.
            ' The Zsup pair is appended only when a supplier code was found.
            If Kd.Trim = "" Then
                Strq2 = Mod_.CapSR & SvrDB_ & ";zcompany=" & Ps_Server & " ;ZDtm1=" & Dtp1.Value.ToString("dd-MMM-yyyy") & ";ZDtm2=" & Dtp2.Value.ToString("dd-MMM-yyyy")
            Else
                Strq2 = Mod_.CapSR & SvrDB_ & ";zcompany=" & Ps_Server & " ;ZDtm1=" & Dtp1.Value.ToString("dd-MMM-yyyy") & ";ZDtm2=" & Dtp2.Value.ToString("dd-MMM-yyyy") & ";Zsup=" & Kd
            End If

            Dim MyReader As MySqlDataReader = New MySqlCommand(Strq2, Cn).ExecuteReader()
            ' The table is cleared before filling, so only the rows from this run reach the
            ' report.
            DSLapHBP.Tables("TPembelian").Clear()

            Dim AA, BB As String
            ' AA becomes the prefix of every KdCat value below.
            AA = FTra.F_formcode(Mod_.CapClosedBy)

            While MyReader.Read()
                Dim mDrow As DataRow
                Dim TBPU1 As DateTime
                TBPU1 = MyReader.Item("TBPU1")
                mDrow = DSLapHBP.Tables("TPembelian").NewRow

                mDrow.Item("NPBHD") = IIf((IsDBNull(MyReader.Item("NPBHD"))), "", MyReader.Item("NPBHD"))
                mDrow.Item("TBPU1") = TBPU1
                ' A null TBPU2 is replaced by a fixed literal date rather than left empty.
                mDrow.Item("TBPU2") = IIf((IsDBNull(MyReader.Item("TBPU2"))), #1/1/1900#, MyReader.Item("TBPU2"))
                mDrow.Item("NRumah") = IIf((IsDBNull(MyReader.Item("NRumah"))), "", MyReader.Item("NRumah"))
                mDrow.Item("NTipe") = IIf((IsDBNull(MyReader.Item("NTipe"))), "", MyReader.Item("NTipe"))
                mDrow.Item("NSup") = IIf((IsDBNull(MyReader.Item("NSup"))), "", MyReader.Item("NSup"))
                mDrow.Item("HJPPN") = MyReader.GetDecimal("HJPPN")
                mDrow.Item("NKNRP") = IIf((IsDBNull(MyReader.Item("NKNRP"))), "", MyReader.Item("NKNRP"))
                mDrow.Item("TNLot") = MyReader.GetDecimal("TNLot")
                ' Both branches scale by the same factor, so every row with NKNRP = "Y" is
                ' multiplied by 1.1. For example, 1000 becomes 1100.
                If mDrow.Item("NKNRP") = "Y" Then
                    If TBPU1.ToString("dd-MMM-yyyy") >= "01-Jan-2013" Then
                        mDrow.Item("HJPPN") = mDrow.Item("HJPPN") * 1.1
                    Else
                        mDrow.Item("HJPPN") = mDrow.Item("HJPPN") * 1.1
                    End If
                End If
                mDrow.Item("HBeli") = MyReader.GetDecimal("HBeli")
                mDrow.Item("HDPBYR") = MyReader.GetDecimal("HDPBYR")
                ' KdCat holds AA, a space and the raw category code. KetCat then prefixes that
                ' combined value with FC and another space.
                mDrow.Item("KdCat") = AA & " " & IIf((IsDBNull(MyReader.Item("KdCat"))), "", MyReader.Item("KdCat"))
                mDrow.Item("KetCat") = FC & " " & mDrow.Item("KdCat")
                mDrow.Item("TDCat") = IIf((IsDBNull(MyReader.Item("TDCat"))), "", MyReader.Item("TDCat"))
                ' When TDCat is positive, HBeli becomes the lot total minus that total divided by
                ' TDCat. For example, HBeli 100, TNLot 5 and TDCat 10 give 500 - 50 = 450.
                If CDbl(mDrow.Item("TDCat")) > 0 Then
                    mDrow.Item("HBeli") = (mDrow.Item("HBeli") * mDrow.Item("TNLot")) - ((mDrow.Item("HBeli") * mDrow.Item("TNLot")) / mDrow.Item("TDCAT"))
                End If

                BB = (mDrow.Item("HBeli") * mDrow.Item("TNLot")) - mDrow.Item("HDPBYR")

                ' This runs after BB was computed, so BB uses the undivided HDPBYR. For a matching
                ' KdCat, the stored value is divided by 1.1 in both branches, so 1100 becomes
                ' 1000.
                If mDrow.Item("KdCat") = "H" Or mDrow.Item("KdCat") = "J" Then
                    If TBPU1.ToString("dd-MMM-yyyy") >= "01-Jan-2013" Then
                        mDrow.Item("HDPBYR") = mDrow.Item("HDPBYR") / CDec("1.1")
                    Else
                        mDrow.Item("HDPBYR") = mDrow.Item("HDPBYR") / CDec("1.1")
                    End If
                End If

                DSLapHBP.Tables("TPembelian").Rows.Add(mDrow)
            End While
            ' If an exception occurs mid-read, the rows already added stay in the dataset and are
            ' still passed to the report.
            MyReader.Close()
        Catch myerror As Exception
            MessageBox.Show("Error " & myerror.Message)
        End Try
        Cn.Close()

        Dim RptLapHBP As New RptFrmLapReturPembelianPrint
        Dim Perk, Per As String
        ' The report's supplier caption is "ALL" for a blank combo, otherwise the combo's
        ' displayed text.
        If CBoSup.Text.Trim = "" Then
            Perk = "ALL"
        Else
            Perk = CBoSup.Text
        End If

        ' Builds "RPRTL", the upper-cased user, then year, month, day, hour, minute and second.
        ' Each part after the year is padded to two digits by taking the right two characters of
        ' "00" & n, so 3 becomes "03".
        Dim LPrint As String = "RPRTL" + Ps_User.ToUpper.Trim + Now.Year.ToString + Strings.Right("00" & Now.Month.ToString, 2) + Strings.Right("00" & Now.Day.ToString, 2) + Strings.Right("00" & Now.TimeOfDay.Hours.ToString, 2) + Strings.Right("00" & Now.TimeOfDay.Minutes.ToString, 2) + Strings.Right("00" & Now.TimeOfDay.Seconds.ToString, 2)
        ' The period caption uses full month names, unlike the abbreviated form sent in the
        ' command text.
        Per = Dtp1.Value.ToString("dd-MMMM-yyyy") & " Sampai " & Dtp2.Value.ToString("dd-MMMM-yyyy")
        RptLapHBP.SetDataSource(DSLapHBP)
        RptLapHBP.SetParameterValue("prints", LPrint)
        RptLapHBP.SetParameterValue("ZPer", Per)
        RptLapHBP.SetParameterValue("Perk", Perk)

        Me.CRptV.Visible = True
        SetReportSource(Me.CRptV, RptLapHBP)
        ' The print and export buttons are shown only when the Windows user name is exactly
        ' "admin"; the comparison is case-sensitive.
        If SystemInformation.UserName = "admin" Then
            Me.CRptV.ShowPrintButton = True
            Me.CRptV.ShowExportButton = True
        Else
            Me.CRptV.ShowPrintButton = False
            Me.CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default

    End Sub
End Class

' Hidden lookup: the preview's command and form-code keys are named only here. They are read by name
' from the program's resources, the way My.Resources does; none is shipped, so each reads as Nothing.
Friend Module Mod_
    ''' <summary>
    ''' CapFormCode feeds F_formcode for FC, CapSR starts the preview command text, and CapClosedBy
    ''' feeds F_formcode for the KdCat prefix.
    ''' </summary>
    Friend ReadOnly Property CapFormCode As String = My.Resources.ResourceManager.GetString("CapFormCode")
    Friend ReadOnly Property CapSR As String = My.Resources.ResourceManager.GetString("CapSR")
    Friend ReadOnly Property CapClosedBy As String = My.Resources.ResourceManager.GetString("CapClosedBy")
End Module
