' Fills a customer combo box with the rows of mstcus that have one status when the form loads,
' then on preview calls the Rptpenjualan stored procedure for the chosen date range and optional
' customer. The result rows are copied by column position into a DSLapPenjualan dataset, with the
' unit price reduced by up to two discount ratios. The dataset is then bound to one of two report
' classes in the viewer CRptV. The form-level DtTable is filled only in Load and is the combo's
' data source, and BtnPreview reads that combo's active row. CBoxPrice chooses RptFrmLapSJ1 when
' checked and RptFrmLapSJ otherwise.
Imports MySql.Data.MySqlClient

Public Class FrmLapSJPrint
    Dim Clss As New WELTEVIK
    Dim ClsFr As New WELTEVIKTra
    Dim Cu As New WELTEVIKUser

    Private Sub FrmLapSJPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub

    ''' <summary>
    ''' Rights are applied again with the same arguments each time the form gets focus, not only
    ''' when it loads.
    ''' </summary>
    Private Sub FrmLapSJPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Call Cu.F_frmrights(Ps_Group, Me.Name)
    End Sub

    Dim Msqlcon As New MySqlConnection
    Dim Cmd As MySqlCommand
    Dim DtTable As New DataTable
    Dim SS As String
    ' The status of the customers the list offers.
    Dim GblIDStatus As String = "1"

    Private Sub FrmLapSJPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Cu.F_frmrights(Ps_Group, Me.Name)

        'Masukin Column untuk Combo

        Dim Dc1 As New DataColumn
        Dim DC2 As New DataColumn

        ' The reader loop below writes by index, so Kode must stay column 0 and Nama column 1.
        Dc1.ColumnName = "Kode"
        DC2.ColumnName = "Nama"

        DtTable.Columns.Add(Dc1)
        DtTable.Columns.Add(DC2)

        Msqlcon = Clss.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Msqlcon.Open()
            SS = "select * from mstcus where idstatus = @idstatus"

            Cmd = New MySqlCommand(SS, Msqlcon)
            Cmd.Parameters.AddWithValue("@idstatus", GblIDStatus)

            Dim Dtr As MySqlDataReader = Cmd.ExecuteReader
            While Dtr.Read
                Dim Dr As DataRow = DtTable.NewRow

                ' Null codes and names become empty strings. IIf evaluates both arguments, which
                ' is harmless here because reading a null column returns DBNull without throwing.
                Dr.Item(0) = IIf(IsDBNull(Dtr("Kode")), "", Dtr("Kode"))
                Dr.Item(1) = IIf(IsDBNull(Dtr("Nama")), "", Dtr("Nama"))

                DtTable.Rows.Add(Dr)
            End While
            Dtr.Close()
        Catch ex As Exception
            MessageBox.Show("Comand : " & ex.Message)
        End Try
        ' The connection is closed whether or not the query failed, and the combo is bound to
        ' whatever rows were added before any error.
        Msqlcon.Close()

        CBoCus.DataSource = DtTable
        ' Band 0's columns 0 and 1 are the Kode and Nama columns added above.
        Me.CBoCus.DisplayLayout.Bands(0).Columns(0).Width = 150
        Me.CBoCus.DisplayLayout.Bands(0).Columns(1).Width = 400

        ' For a user level Ps_ap11 other than 1 the box is hidden while unchecked, so those users
        ' always get RptFrmLapSJ.
        If Ps_ap11 <> 1 Then
            CBoxPrice.Visible = False
        Else
            CBoxPrice.Visible = True
        End If
    End Sub

    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Any height other than 20 counts as expanded and collapses the box. The viewer's top
        ' padding follows it, 104 when expanded and 30 when collapsed, so the report stays below
        ' the box.
        If UltraGroupBox1.Height = 20 Then
            UltraGroupBox1.Height = 104
            LblMin.Text = "Min.."
            CRptV.DockPadding.Top = 104
        Else
            LblMin.Text = "Max.."
            UltraGroupBox1.Height = 20
            CRptV.DockPadding.Top = 30
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim Msqlcon As New MySqlConnection
        Dim DS As DSLapPenjualan
        Dim DR As MySqlDataReader
        Dim Frm As String
        Dim Rpt As RptFrmLapSJ
        Dim Rpt1 As RptFrmLapSJ1
        Dim SSQL As String
        Dim C39 As String
        Dim C40 As String

        ' Equal dates skip the check. If the start date is later than the end date, the error is
        ' set on Dtp1 and nothing is queried.
        If Dtp1.Value.ToString <> Dtp2.Value.ToString Then
            If Dtp1.Value > Dtp2.Value Then
                ErrProv.SetError(Dtp1, "Tgl. Tidak Benar")
                Dtp1.Focus()
                Exit Sub
            End If
        End If

        Msqlcon = New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        ' The form code is passed as @Frm and is also prefixed to each Nota in column 29.
        Frm = ClsFr.F_formcode("FAC")

        SSQL = ""
        C39 = ""
        ' Blank combo text leaves C39 empty even when a row is active. Text with no active row
        ' also leaves it empty, so the report covers all customers.
        If CBoCus.Text.Trim = "" Then
        ElseIf CBoCus.ActiveRow IsNot Nothing Then
            C39 = CBoCus.ActiveRow.Cells(0).Text.Trim
        End If

        Msqlcon = Clss.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        DS = New DSLapPenjualan
        Try
            Msqlcon.Open()
            ' With no customer the call passes the literal 1, no code ('') and 0. With one customer
            ' it passes 2, the code and 0.
            If (C39.Trim = "") Then
                SSQL = "CALL Rptpenjualan(@Frm"
                SSQL = SSQL & ", @Divisi"
                SSQL = SSQL & ",@Tgl1"
                SSQL = SSQL & ",@Tgl2"
                SSQL = SSQL & ",1,'',0)"
            Else
                SSQL = "CALL Rptpenjualan(@Frm"
                SSQL = SSQL & ", @Divisi"
                SSQL = SSQL & ",@Tgl1"
                SSQL = SSQL & ",@Tgl2"
                SSQL = SSQL & ",2"
                SSQL = SSQL & ",@Kode"
                SSQL = SSQL & ",0)"
            End If

            Cmd = New MySqlCommand(SSQL, Msqlcon)
            Cmd.Parameters.AddWithValue("@Frm", Frm)
            Cmd.Parameters.AddWithValue("@Divisi", KodeCabang)
            ' Both dates are sent as strings in yyyy/MM/dd form.
            Cmd.Parameters.AddWithValue("@Tgl1", Dtp1.Value.ToString("yyyy/MM/dd"))
            Cmd.Parameters.AddWithValue("@Tgl2", Dtp2.Value.ToString("yyyy/MM/dd"))
            ' @Kode is added in both branches, but only the customer branch's SQL refers to it.
            Cmd.Parameters.AddWithValue("@Kode", C39)
            DR = Cmd.ExecuteReader
            DS.Tables("DtTable").Clear()
            While DR.Read
                Dim DtR As DataRow
                DtR = DS.Tables("DtTable").NewRow
                ' Columns are filled by position, and some indices, such as 6 to 8, are never
                ' written here. Nulls in NamaK, Alamat, Nmbr and Kdbr become 0, and nulls in Nota,
                ' Ket, Sat and Bykrw become empty strings. KRNum, HJqty, HJ, Tot and KRP are read
                ' with GetDecimal and have no null check.
                DtR.Item(0) = IIf(IsDBNull(DR("Nota")), "", DR("Nota"))
                DtR.Item(1) = DR("TGl")
                DtR.Item(2) = IIf(IsDBNull(DR("IDKons")), 0, DR("IDKons"))
                DtR.Item(3) = IIf(IsDBNull(DR("KodeK")), "", DR("KodeK"))
                DtR.Item(4) = IIf(IsDBNull(DR("NamaK")), 0, DR("NamaK"))
                DtR.Item(5) = IIf(IsDBNull(DR("Alamat")), 0, DR("Alamat"))
                DtR.Item(9) = DR.GetDecimal("KRNum")
                DtR.Item(10) = IIf(IsDBNull(DR("Ket")), "", DR("Ket"))
                DtR.Item(13) = IIf(IsDBNull(DR("Tot")), "", DR("Tot"))
                ' Kdbr goes into both column 16 and, through C40, column 19.
                C40 = IIf(IsDBNull(DR("Kdbr")), 0, DR("Kdbr"))
                DtR.Item(14) = IIf(IsDBNull(DR("Nmbr")), 0, DR("Nmbr"))
                DtR.Item(16) = IIf(IsDBNull(DR("Kdbr")), 0, DR("Kdbr"))
                DtR.Item(19) = C40
                DtR.Item(20) = DR.GetDecimal("HJqty")
                DtR.Item(21) = DR.GetDecimal("HJ")
                DtR.Item(22) = DR.GetDecimal("Tot")
                DtR.Item(23) = DR.GetDecimal("KRP")
                DtR.Item(24) = IIf(IsDBNull(DR("Sat")), "", DR("Sat"))
                DtR.Item(29) = Frm & DtR("Nota")
                DtR.Item(30) = IIf(IsDBNull(DR("Bykrw")), "", DR("Bykrw"))
                ' Column 34 is computed before the discounts, so it keeps the undiscounted amount.
                ' For example, HJqty 10 and HJ 5000 give 50000.
                DtR.Item(34) = DtR("HJqty") * DtR("HJ")

                ' Each discount cuts HJ by the ratio KRP/KRNum. For example, HJ 5000 with KRP 10
                ' and KRNum 100 becomes 4500. A second ratio of 5/100 then applies to 4500 and
                ' gives 4275. KRP2 and KRNum2 are not written by this loop, so the second step
                ' uses whatever values the row already holds.
                If DtR("KRP") > 0 And DtR("KRNum") > 0 Then
                    DtR("HJ") = DtR("HJ") - (DtR("HJ") * (DtR("KRP") / DtR("KRNum")))
                End If
                If DtR("KRP2") > 0 And DtR("KRNum2") > 0 Then
                    DtR("HJ") = DtR("HJ") - (DtR("HJ") * (DtR("KRP2") / DtR("KRNum2")))
                End If
                DS.Tables("DtTable").Rows.Add(DtR)
            End While
            DR.Close()
        Catch ex As Exception
            MessageBox.Show("Comand : " & ex.Message)
        End Try

        Msqlcon.Close()

        If Not CBoxPrice.Checked Then
            Rpt = New RptFrmLapSJ

            ' The title joins a fixed prefix, the upper-cased company id, the year, month and day,
            ' and then the hours, minutes and seconds each padded to two digits.
            Dim Nom As String = "REPORT_WELTEVIK_BIP_" & Ps_comID.ToUpper.Trim & "_" & Now.Year & Microsoft.VisualBasic.Right("" & Now.Month, 2) & Microsoft.VisualBasic.Right("" & Now.Day, 2) & "" & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
            Dim tgl As String
            ' Both dates use dd.MMMM.yyyy and are joined by " s/d ".
            tgl = Dtp1.Value.ToString("dd.MMMM.yyyy") & " s/d " & Dtp2.Value.ToString("dd.MMMM.yyyy")
            Rpt.SetDataSource(DS)
            Rpt.SetParameterValue("Judul", Nom)
            Rpt.SetParameterValue("Tanggal", tgl)
            Rpt.SetParameterValue("Pers", ClsFr.F_formcode("ALLPRSH"))
            Me.CRptV.Visible = True
            SetReportSource(CRptV, Rpt)
            ' Only user level 1 (Ps_ap11) gets the print and export buttons. Every other level can
            ' only view.
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        Else
            ' This branch matches the one above, except that it uses the report class
            ' RptFrmLapSJ1.
            Rpt1 = New RptFrmLapSJ1

            Dim Nom As String = "REPORT_WELTEVIK_BIP_" & Ps_comID.ToUpper.Trim & "_" & Now.Year & Microsoft.VisualBasic.Right("" & Now.Month, 2) & Microsoft.VisualBasic.Right("" & Now.Day, 2) & "" & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
            Dim tgl As String
            tgl = Dtp1.Value.ToString("dd.MMMM.yyyy") & " s/d " & Dtp2.Value.ToString("dd.MMMM.yyyy")
            Rpt1.SetDataSource(DS)
            Rpt1.SetParameterValue("Judul", Nom)
            Rpt1.SetParameterValue("Tanggal", tgl)
            Rpt1.SetParameterValue("Pers", ClsFr.F_formcode("ALLPRSH"))
            Me.CRptV.Visible = True
            SetReportSource(CRptV, Rpt1)
            If Ps_ap11 = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

End Class
