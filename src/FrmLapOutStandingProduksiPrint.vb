' Builds an outstanding-production preview from TBlapProduksi in MySQL and shows it through
' Crystal Reports in CRptV. Load fills the owner combo, and Preview calls Pout for the two date
' modes or PPros for the per-process mode. Pout folds SK rows into one row per Ur, with quantity
' columns for each step. It then adds up the dyeing and SJ amounts for each Ur and drops every row
' whose KetGrade they cover. PPros lists SK rows one per line and removes every Ur that has a
' celup row. Both methods open their own connection, fill a fresh DSLapProduksi and pass it to the
' report with a printed-by stamp and a period heading.
Imports MySql.Data.MySqlClient
Public Class FrmLapOutStandingProduksiPrint
    Dim CK As New WELTEVIK
    Dim BSatuan As New WELTEVIKTra
    Dim User As New WELTEVIKUser
    ''' <summary>
    ''' Used only by Load; Pout and PPros each declare a local Cn that hides this one.
    ''' </summary>
    Dim Cn As New MySqlConnection
    Dim Cmd As MySqlCommand
    Dim Sql As String
    Dim DS As New DataTable
    ''' <summary>
    ''' Owner list bound to CBoCus; Pout and PPros read the selected owner's code from its first
    ''' cell.
    ''' </summary>
    Dim DSC As New DataTable
    ' The owner condition spliced into each WHERE; none here, so every owner is read.
    Dim StrKons As String = ""
    ' Hidden lookups: the form-code keys of the production and dyeing forms are named only here.
    ' They are read by name from the program's resources, the way My.Resources does; none is
    ' shipped, so each reads as Nothing.
    Private ReadOnly Property colFrmProduksi As String = My.Resources.ResourceManager.GetString("colFrmProduksi")
    Private ReadOnly Property colFrmCelup As String = My.Resources.ResourceManager.GetString("colFrmCelup")
    ''' <summary>
    ''' Each time the form is activated, focus goes to the date picker, so the date is ready to
    ''' edit.
    ''' </summary>
    Private Sub FrmLapOutStandingProduksiPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dtp1.Select()
    End Sub

    Private Sub FrmLapOutStandingProduksiPrint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Rights are checked again whenever the form gets focus, with the same group and title
        ' that Load uses.
        User.F_frmrights(Ps_Group, "Lap. Out Standing Form Produksi Print")
    End Sub

    Private Sub FrmLapOutStandingProduksiPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        User.F_frmrights(Ps_Group, "Lap. Out Standing Form Produksi Print")
        Dim Cl As New DataColumn
        Dim Cl2 As New DataColumn
        ' Column 0 is the code and column 1 the name. The widths below and the Cells(0) reads in
        ' Pout and PPros rely on this order.
        Cl.ColumnName = "Kode"
        Cl2.ColumnName = "Nama Pemilik"
        DSC.Columns.Add(Cl)
        DSC.Columns.Add(Cl2)
        Cn = CK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' A failed open or read shows the message and leaves the combo empty; the connection is
        ' still closed afterwards.
        Try
            Cn.Open()
            Sql = "SELECT Pemilik, Nama FROM VIEW_0001_صئةüïثئî WHERE idx=1001 and ascii(left(nama,1)) " & StrKons & " Order by Nama"
            Cmd = New MySqlCommand(Sql, Cn)
            Dim Dr As MySqlDataReader = Cmd.ExecuteReader
            Do While Dr.Read
                Dim R As DataRow = DSC.NewRow
                ' Nulls become empty strings, so the combo never holds DBNull.
                R(0) = IIf(IsDBNull(Dr("Pemilik")), "", Dr("Pemilik"))
                R(1) = IIf(IsDBNull(Dr("Nama")), "", Dr("Nama"))
                DSC.Rows.Add(R)
            Loop
            Dr.Close()
        Catch ex As Exception
            MessageBox.Show(";Formulir Pemilik :" & ex.Message)
        End Try
        Cn.Close()
        CBoCus.DataSource = DSC
        CBoCus.DisplayLayout.Bands(0).Columns(0).Width = 60
        CBoCus.DisplayLayout.Bands(0).Columns(1).Width = 200

    End Sub
    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Any height other than 34 counts as expanded and collapses the box; the viewer's top
        ' padding follows, 40 when open and 8 when collapsed.
        If UltraGroupBox1.Height = 34 Then
            UltraGroupBox1.Height = 149
            LblMin.Text = "_"
            CRptV.DockPadding.Top = 40
        Else
            LblMin.Text = "+"
            UltraGroupBox1.Height = 34
            CRptV.DockPadding.Top = 8
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' With no option checked nothing runs; RBtn1 or RBtn2 runs Pout and RBtn3 runs PPros.
        If RBtn1.Checked Or RBtn2.Checked Then
            Call Pout()
        End If
        If RBtn3.Checked Then
            Call PPros()
        End If
    End Sub
    ''' <summary>
    ''' Opens its own connection, builds DtLapFrmProduksi in two passes (SK steps, then celup and SJ
    ''' amounts), then fills and shows the report.
    ''' </summary>
    Sub Pout()
        Dim Cn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim Strsql As String = ""
        Dim Pemilik As String = ""
        ' An owner filter applies only when the combo has text and an active row; otherwise every
        ' owner is read.
        If CBoCus.Text.Trim <> "" AndAlso CBoCus.ActiveRow IsNot Nothing Then
            Pemilik = CBoCus.ActiveRow.Cells(0).Text.Trim
        End If
        Cn = CK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim Ds As New DSLapProduksi
        ' Keterangan becomes the key. Rows are added only for an Ur not yet in the table, so each
        ' key stays unique.
        Dim Pk(0 To 0) As DataColumn
        Pk(0) = Ds.Tables("DtLapFrmProduksi").Columns("Keterangan")
        Ds.Tables("DtLapFrmProduksi").PrimaryKey = Pk
        Try
            Cn.Open()
            '$---------Proses--------
            Dim Caps(0 To 10) As String
            Dim I As Integer = 0
            For I = 0 To 10
                Select Case I
                    Case 0
                        Caps(I) = "SEMUA"
                    Case 1
                        Caps(I) = "DYEING"
                    Case 2
                        Caps(I) = "PREWASH"
                    Case 3
                        Caps(I) = "SAND WASH"
                    Case 4
                        Caps(I) = "REDUCTION CLEARING"
                    Case 5
                        Caps(I) = "ANALISA IJIN POTONG"
                    Case 6
                        Caps(I) = "PENCUCIAN AKHIR"
                    Case 7
                        Caps(I) = "CUTTING CHECK"
                    Case 8
                        Caps(I) = "AT SHRINKAGE"
                    Case 9
                        Caps(I) = "INSEAM SEAMING"
                    Case 10
                        Caps(I) = "OXI DIP (GBC KEPHRA SAJA)"
                End Select
            Next
            I = 0
            Strsql = "SELECT Id,Ur,Tglpro,  Keterangan,KodeSat,KetGrade,Pemilik,Qty,nodo FROM TBlapProduksi"
            Strsql = Strsql & vbCrLf & " Where Transaksi   ='SK' " & StrKons & " "
            If RBtn1.Checked Then
                ' Both modes keep TglPro on or before the picked day, written as yyyyMMdd; RBtn1
                ' keeps TglPro values whose length is not 8, RBtn2 only those of length 8.
                Strsql = Strsql & vbCrLf & " and length(tglpro)<>8 and TglPro<=" & Dtp1.Value.ToString("yyyyMMdd")
            End If
            If RBtn2.Checked Then
                Strsql = Strsql & vbCrLf & " and length(tglpro)=8 and TglPro<=" & Dtp1.Value.ToString("yyyyMMdd")
            End If
            If Pemilik <> "" Then
                Strsql = Strsql & vbCrLf & " and pemilik=@Pemilik "
            End If
            Dim CmdLap As New MySqlCommand(Strsql, Cn)
            CmdLap.CommandTimeout = 3600
            ' The parameter is added in both cases; it is used only when the pemilik clause was
            ' appended.
            CmdLap.Parameters.AddWithValue("@Pemilik", Pemilik)
            Dim Dr0 As MySqlDataReader = CmdLap.ExecuteReader
            Ds.Tables("DtLapFrmProduksi").Clear()
            Dim Formcode As String = BSatuan.F_formcode(colFrmProduksi)
            Dim Id As String
            Dim Urt As Integer
            While Dr0.Read
                Id = IIf(IsDBNull(Dr0.Item("Id")), "", Dr0.Item("Id"))
                ' A null Ur is treated as 999, so all such rows collect in one group.
                Urt = IIf(IsDBNull(Dr0.Item("Ur")), 999, Dr0.Item("Ur"))
                Dim Beda As Boolean = False
                ' Looks for the row already made for this Ur; at most one exists, and Exit For
                ' stops after it.
                Dim FDs() As DataRow = Ds.Tables("DtLapFrmProduksi").Select(" Urur=" & Urt, "Keterangan")
                For Each D1 As DataRow In FDs
                    For I = 0 To 10
                        If Caps(I) <> "" Then
                            If Caps(I).Trim = Id.Trim Then
                                ' An Id that matches a caption adds this record's Qty and nodo to
                                ' that step's running totals; an unmatched Id changes nothing.
                                D1(7 + (I * 3)) += IIf(IsDBNull(Dr0("Qty")), 0, Dr0("Qty"))
                                D1(8 + (I * 3)) += IIf(IsDBNull(Dr0("nodo")), 0, Dr0("nodo"))
                            End If
                        End If
                    Next
                    Beda = True
                    Exit For
                Next
                ' The first record of an Ur creates the row; its descriptive fields come from that
                ' first record only.
                If Beda = False Then
                    Dim R As DataRow = Ds.Tables("DtLapFrmProduksi").NewRow
                    R("Urur") = Urt
                    ' The key is the production form code, a dot and the Ur, so Ur 12 gives the
                    ' form code followed by ".12".
                    R("Keterangan") = Formcode & "." & Urt
                    R("Ginger") = Dr0("Keterangan")
                    R("tglpakai") = IIf(IsDBNull(Dr0("KodeSat")), "", Dr0("KodeSat"))
                    R("Bng") = IIf(IsDBNull(Dr0("KetGrade")), 0, Dr0("KetGrade"))
                    R("Pemilik") = IIf(IsDBNull(Dr0("Pemilik")), "", Dr0("Pemilik"))
                    R("TglJoin") = Dr0("Tglpro")
                    R("Enzym") = ""
                    R("Acukarex") = 0
                    For I = 0 To 10
                        If Caps(I) <> "" Then
                            ' Every step column is set to its caption and zeroed, and only the
                            ' step named by this record's Id gets its figures.
                            R(6 + (I * 3)) = Caps(I)
                            R(7 + (I * 3)) = 0
                            R(8 + (I * 3)) = 0
                            If Caps(I).Trim = Id.Trim Then
                                R(7 + (I * 3)) = IIf(IsDBNull(Dr0("Qty")), 0, Dr0("Qty"))
                                R(8 + (I * 3)) = IIf(IsDBNull(Dr0("nodo")), 0, Dr0("nodo"))
                            End If
                        End If
                    Next
                    Ds.Tables("DtLapFrmProduksi").Rows.Add(R)
                End If
            End While
            Dr0.Close()
            ' The second pass runs only if the first produced rows; with none, the report shows an
            ' empty table.
            If Ds.Tables("DtLapFrmProduksi").Rows.Count > 0 Then
                '$---------Celup--------
                Strsql = "SELECT Ur,UrFrm,Jumlah FROM TBlapProduksi"
                ' Combines SK rows with id 'celup' and all SJ rows up to the picked date; no owner
                ' or tglpro-length filter is applied here.
                Strsql = Strsql & vbCrLf & " Where Transaksi   ='SK' and id = 'celup' " & StrKons & " and TglPro<=" & Dtp1.Value.ToString("yyyyMMdd")
                Strsql &= vbCrLf & " Union All "
                Strsql = Strsql & vbCrLf & " SELECT Ur,UrFrm,Jumlah FROM TBlapProduksi Where Transaksi   ='SJ' " & StrKons & " and TglPro<=" & Dtp1.Value.ToString("yyyyMMdd")
                CmdLap = New MySqlCommand(Strsql, Cn)
                CmdLap.CommandTimeout = 3600
                Dr0 = CmdLap.ExecuteReader
                Formcode = BSatuan.F_formcode(colFrmCelup)
                While Dr0.Read
                    Urt = IIf(IsDBNull(Dr0("Ur")), 999, Dr0("Ur"))
                    Dim Cari As DataRow() = Ds.Tables("DtLapFrmProduksi").Select(" Urur=" & Urt, "Keterangan")
                    ' Only the row for the same Ur is touched; records whose Ur has no row are
                    ' skipped.
                    For Each FCDyeingF As DataRow In Cari
                        If FCDyeingF("Enzym").ToString.Trim = "" Then
                            ' Each matching record appends its form reference, so two records with
                            ' UrFrm 3 and 5 leave the dyeing form code with .3 and .5, separated
                            ' by a comma.
                            FCDyeingF("Enzym") = Formcode & "." & IIf(IsDBNull(Dr0("UrFrm")), "", Dr0("UrFrm"))
                        Else
                            FCDyeingF("Enzym") = FCDyeingF("Enzym").ToString.Trim & ", " & Formcode & "." & IIf(IsDBNull(Dr0("UrFrm")), "", Dr0("UrFrm"))
                        End If
                        ' Acukarex is the running total of Jumlah for this Ur and is compared with
                        ' Bng below.
                        FCDyeingF("Acukarex") += IIf(IsDBNull(Dr0("Jumlah")), 0, Dr0("Jumlah"))
                        Exit For
                    Next
                End While
                Dr0.Close()
                ' Select returns an array, so marking rows deleted during the loop does not
                ' disturb the iteration.
                Dim Urut() As DataRow = Ds.Tables("DtLapFrmProduksi").Select("", "Keterangan")
                For Each Baris As DataRow In Urut
                    ' Acukarex now holds the summed celup and SJ amounts, so this removes forms
                    ' they cover, and rows whose KetGrade is zero, negative or null.
                    If Baris("Bng") <= Baris("Acukarex") Then
                        Baris.Delete()
                    End If
                Next
            End If
        Catch ex As Exception
            ' After an error, the rows filled so far stay in the dataset and the report below is
            ' still built from them.
            MessageBox.Show("" & ex.Message)
        End Try
        Cn.Close()

        '---Crystal Report
        Dim RptN As New RptLapFrmOutStandingProduksiPrint
        Dim StrSk As String = ""
        ' The date parts are zero-padded and so are the time parts. For example, 9:05:03 prints
        ' as "090503".
        StrSk = "Dicetak Oleh : " & Ps_User.ToUpper.Trim & " " & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & " " & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)

        Dim CPilih As String = ""
        If RBtn1.Checked = True Then
            ' The heading names the mode and the picked date with the full month name; it stays
            ' empty if neither option is checked.
            CPilih = "PER TGL : " & Dtp1.Value.ToString("dd/MMMM/yyyy")
        End If
        If RBtn2.Checked = True Then
            CPilih = "PER BULAN : " & Dtp1.Value.ToString("dd/MMMM/yyyy")
        End If


        ' The report reads the whole dataset; the title and period text are passed as the
        ' parameters JdlLap1 and JdlLap2.
        RptN.SetDataSource(Ds)
        RptN.SetParameterValue("JdlLap1", StrSk)
        RptN.SetParameterValue("JdlLap2", CPilih)
        CRptV.Visible = True
        SetReportSource(CRptV, RptN)

        ' Print and export appear only when the user's level Ps_ap11 is exactly 1. The setting is
        ' reapplied on every preview.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Lists SK production rows one per line in DtLapFrmProduksiP, then removes every Ur that has a
    ''' celup row, and shows the second report layout.
    ''' </summary>
    Sub PPros()
        Dim Cn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim Strsql As String = ""
        Dim Pemilik As String = ""
        ' Same owner rule as in Pout.
        If CBoCus.Text.Trim <> "" AndAlso CBoCus.ActiveRow IsNot Nothing Then
            Pemilik = CBoCus.ActiveRow.Cells(0).Text.Trim
        End If
        Cn = CK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim Ds As New DSLapProduksi
        Ds.Tables("DtLapFrmProduksiP").Clear()
        Dim Formcode As String = ""
        Dim TglPro As Date
        Dim Urt As Integer
        Try
            Cn.Open()
            '$---------Proses--------
            Strsql = "SELECT Id,Ur,Tglpro,  Keterangan,Ginger,KodeSat,Qty,bgd,Pemilik,nodo FROM TBlapProduksi"
            Strsql = Strsql & vbCrLf & " Where Transaksi   ='SK' " & StrKons & " "
            If RBtn1.Checked Then
                Strsql = Strsql & vbCrLf & " and length(tglpro)<>8 and TglPro<=" & Dtp1.Value.ToString("yyyyMMdd")
            End If
            If RBtn2.Checked Then
                Strsql = Strsql & vbCrLf & " and length(tglpro)=8 and TglPro<=" & Dtp1.Value.ToString("yyyyMMdd")
            End If
            If Pemilik <> "" Then
                Strsql = Strsql & vbCrLf & " and pemilik=@Pemilik "
            End If
            ' Narrows to one process through curingk whenever the process combo has text,
            ' including when the combo is hidden.
            If CboProses.Text <> "" Then
                Strsql = Strsql & vbCrLf & " and curingk=@Proses "
            End If
            Dim CmdLap As New MySqlCommand(Strsql, Cn)
            CmdLap.CommandTimeout = 3600
            CmdLap.Parameters.AddWithValue("@Pemilik", Pemilik)
            CmdLap.Parameters.AddWithValue("@Proses", CboProses.Text)
            Dim Dr0 As MySqlDataReader = CmdLap.ExecuteReader
            Formcode = BSatuan.F_formcode(colFrmProduksi)
            While Dr0.Read
                Dim R As DataRow = Ds.Tables("DtLapFrmProduksiP").NewRow
                ' Here a null Ur becomes an empty string, whereas the celup pass looks a null Ur
                ' up as 999.
                R("Urur") = IIf(IsDBNull(Dr0("Ur")), "", Dr0("Ur"))
                R("Keterangan") = Dr0("Keterangan")
                ' TglPro must convert to a date; if it cannot, the read stops and the Catch shows
                ' the message.
                TglPro = CDate(Dr0("Tglpro"))
                R("TglJoin") = TglPro.ToString("dd/MM/yyyy")
                R("Id") = IIf(IsDBNull(Dr0("Id")), "", Dr0("Id"))
                R("Ginger") = IIf(IsDBNull(Dr0("Ginger")), "", Dr0("Ginger"))
                R("kdqty") = IIf(IsDBNull(Dr0("KodeSat")), "", Dr0("KodeSat"))
                R("Qty") = IIf(IsDBNull(Dr0("Qty")), 0, Dr0("Qty"))
                R("Bgd") = IIf(IsDBNull(Dr0("bgd")), "", Dr0("bgd"))
                R("Pemilik") = IIf(IsDBNull(Dr0("Pemilik")), "", Dr0("Pemilik"))
                R("nodo") = IIf(IsDBNull(Dr0("nodo")), 0, Dr0("nodo"))
                Ds.Tables("DtLapFrmProduksiP").Rows.Add(R)
            End While
            Dr0.Close()
            '$---------Celup--------
            Strsql = "SELECT Id,Ur,Tglpro,  Keterangan,Ginger,KodeSat,Qty,bgd,Pemilik,nodo FROM TBlapProduksi"
            ' The celup rows are read with the same date and owner filters as the first query, but
            ' without the process filter.
            Strsql = Strsql & vbCrLf & " Where Transaksi   ='SK' and id = 'celup' " & StrKons & " "
            If RBtn1.Checked Then
                Strsql = Strsql & vbCrLf & " and length(tglpro)<>8 and TglPro<=" & Dtp1.Value.ToString("yyyyMMdd")
            End If
            If RBtn2.Checked Then
                Strsql = Strsql & vbCrLf & " and length(tglpro)=8 and TglPro<=" & Dtp1.Value.ToString("yyyyMMdd")
            End If
            If Pemilik <> "" Then
                Strsql = Strsql & vbCrLf & " and pemilik=@Pemilik "
            End If
            Strsql &= vbCrLf & " Order By UrFrm"
            CmdLap = New MySqlCommand(Strsql, Cn)
            CmdLap.CommandTimeout = 3600
            CmdLap.Parameters.AddWithValue("@Pemilik", Pemilik)
            Dr0 = CmdLap.ExecuteReader
            While Dr0.Read
                Urt = IIf(IsDBNull(Dr0("Ur")), 999, Dr0("Ur"))
                ' Every listed row with this Ur is deleted, so an Ur with three SK rows and one
                ' celup row loses all three. The celup rows are gone as well, because the first
                ' query also read them.
                Dim Dc() As DataRow = Ds.Tables("DtLapFrmProduksiP").Select("Urur=" & Urt, "TglJoin")
                For Baris As Integer = 0 To Dc.Length - 1
                    Dc(Baris).Delete()
                Next
            End While
            Dr0.Close()
        Catch ex As Exception
            MessageBox.Show("" & ex.Message)
        End Try
        Cn.Close()

        '---Crystal Report
        Dim RptN As New RptLapFrmOutStandingProduksiPrint1
        Dim StrSk As String = ""
        Dim CPilih As String = ""
        StrSk = "Dicetak Oleh : " & Ps_User.ToUpper.Trim & " " & Now.Year & Strings.Right("0" & Now.Month, 2) & Strings.Right("0" & Now.Day, 2) & " " & Strings.Right("0" & Now.TimeOfDay.Hours, 2) & Strings.Right("0" & Now.TimeOfDay.Minutes, 2) & Strings.Right("0" & Now.TimeOfDay.Seconds, 2)

        CPilih = ""
        If RBtn1.Checked = True Then
            CPilih = "PER TGL : " & Dtp1.Value.ToString("dd/MMMM/yyyy")
        End If
        If RBtn2.Checked = True Then
            CPilih = "PER BULAN : " & Dtp1.Value.ToString("dd/MMMM/yyyy")
        End If

        RptN.SetDataSource(Ds)
        RptN.SetParameterValue("JdlLap1", StrSk)
        RptN.SetParameterValue("JdlLap2", CPilih)
        ' The production form code is passed to the report as Filter.
        RptN.SetParameterValue("Filter", Formcode)
        CRptV.Visible = True
        SetReportSource(CRptV, RptN)

        ' Uses the same print and export rule as Pout.
        If Ps_ap11 = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The two date modes hide the process picker, and only RBtn3 shows it; the label reads "Per
    ''' Bulan" only for RBtn2.
    ''' </summary>
    Private Sub RBtn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn1.Click
        Label1.Text = "Per Tgl Stock"
        Label4.Visible = False
        CboProses.Visible = False
    End Sub

    Private Sub RBtn2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn2.Click
        Label1.Text = "Per Bulan"
        Label4.Visible = False
        CboProses.Visible = False
    End Sub

    Private Sub RBtn3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn3.Click
        Label1.Text = "Per Tgl Stock"
        Label4.Visible = True
        CboProses.Visible = True
    End Sub
End Class
