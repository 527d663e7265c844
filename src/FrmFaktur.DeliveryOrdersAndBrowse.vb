' Loads a customer's delivery orders into the invoice grid table through a stored procedure, and
' opens lookup dialogs whose choice comes back through shared fields. FTampilSJ fills DTFak from
' bacafaktur_new for the current branch, keeps only rows that share the first row's return date,
' and computes each due date from the form's date picker. FBrw clears the shared KONSTAN fields,
' shows a browse form, and returns what the dialog left in mycari, or the value passed in when
' nothing was chosen. Both reach the database through connections built by nKon.F_con with the
' same server settings.
Imports MySql.Data.MySqlClient

Partial Public Class FrmFaktur
    Inherits System.Windows.Forms.Form

    Dim nKon As New WELTEVIK
    ''' <summary>
    ''' The connection and command are class fields reused by FTampilSJ; each call builds a new
    ''' connection object through F_con.
    ''' </summary>
    Dim CnDb As MySqlConnection
    Dim _str As String
    Dim _cmd As MySqlCommand
    Dim LstKode As String
    ''' <summary>
    ''' Holds the return date of the row just read; FTampilSJ compares it with the first row's value
    ''' to decide which rows enter DTFak.
    ''' </summary>
    Dim strTglRtr As String
    Dim strKode As String
    Dim tempDec As Decimal
    Dim tdec1 As Decimal
    Dim tdec2 As Decimal

    ' The lookup results the browse dialogs leave, and the access level that locks saving.
    Private Class KONSTAN
        Public Shared mycari, NamaObject, mykdsupp, mykdcbg, myGrps, mykdbrg, repKdCus, mytipeform, MyTipeLaporan, MyTipech, kdcs, tgl1, tgl2, mykdgdg, mynotrans As String
        Public Shared akses As Integer
    End Class

    ''' <summary>
    ''' Returns True when the procedure yielded at least one row, even if an error later stopped the
    ''' read; with no declared type, the result comes back as an Object.
    ''' </summary>
    Function FTampilSJ(ByVal strcus As String)
        Dim IsExist As Boolean
        Me.Cursor = Cursors.WaitCursor
        CnDb = nKon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        LstKode = ""
        IsExist = False
        Dim hitung As Integer
        'tampilkan DO yang sudah lewat JTP nya dan belum full di faktur
        Try
            CnDb.Open()
            ' The third procedure argument is fixed at 0, and @cbg binds the current branch code.
            _str = "CALL bacafaktur_new(@cus,@cbg,0)"
            _cmd = New MySqlCommand(_str, CnDb)
            _cmd.Parameters.AddWithValue("@cus", strcus)
            _cmd.Parameters.AddWithValue("@cbg", KodeCabang)
            Dim DaReader As MySqlDataReader = _cmd.ExecuteReader()
            ' Old rows are cleared only after the reader has opened, so a failed connection leaves
            ' the previous grid contents in place.
            DTFak.Rows.Clear()
            tempDec = 0
            tdec1 = 0
            tdec2 = 0
            strTglRtr = ""
            Dim strTglJth As String = ""
            While DaReader.Read()

                IsExist = True

                ' hitung counts every row read, not only the rows added, so the numbers in column
                ' 0 can skip where rows are filtered out.
                hitung = hitung + 1
                Dim DRow As DataRow = DTFak.NewRow
                DRow(0) = hitung
                DRow(1) = IIf(IsDBNull(DaReader("nolink")), "", DaReader("nolink"))
                DRow(2) = DaReader("Tanggal")
                DRow(3) = IIf(IsDBNull(DaReader("Netto")), 0, DaReader("Netto"))
                DRow(4) = 0
                DRow(5) = IIf(IsDBNull(DaReader("DPP")), 0, DaReader("DPP"))
                DRow(6) = IIf(IsDBNull(DaReader("S/N")), "", DaReader("S/N"))
                DRow(7) = IIf(IsDBNull(DaReader("Supplier")), "", DaReader("Supplier"))
                DRow(8) = IIf(IsDBNull(DaReader("khusus")), "", DaReader("khusus"))
                DRow(9) = IIf(IsDBNull(DaReader("Tempo")), 0, DaReader("Tempo"))

                ' menghitung jth tempo faktur 
                If DRow(9) > 0 Then
                    DRow(10) = DtpTgl.Value.AddDays(DRow(9))
                Else
                    DRow(10) = DtpTgl.Value
                End If

                strTglRtr = IIf(IsDBNull(DaReader("Tgl_Retur")), "", DaReader("Tgl_Retur"))
                strKode = IIf(IsDBNull(DaReader("KodeS")), "", DaReader("KodeS"))
                tempDec = IIf(IsDBNull(DaReader("dOrder")), 0, DaReader("dOrder"))
                DRow(11) = IIf(IsDBNull(DaReader("PPN")), 0, DaReader("PPN"))
                ' The PPN value is stored in both column 11 and column 12.
                DRow(12) = DRow(11)
                If hitung = 1 Then
                    strTglJth = strTglRtr
                End If

                ' Rows whose Tgl_Retur differs from the first row's are skipped. Because a null
                ' value is turned into an empty string, an empty return date matches only other
                ' empty ones.
                If strTglJth = strTglRtr Then
                    DTFak.Rows.Add(DRow)
                End If
            End While
            DaReader.Close()
        Catch ex As Exception
            ' On failure, any rows already read stay in DTFak, and IsExist keeps whatever value it
            ' had reached.
            MessageBox.Show("Not Connection " & ex.Message.ToString)
        End Try
        CnDb.Close()

        If IsExist Then
            ' Access level 2 disables the edit tool and shows row selectors, while other levels
            ' hide them. When no row was read, neither setting changes.
            If KONSTAN.akses = 2 Then
                TBarMgr.Tools("CmdUbah").SharedProps.Enabled = False
                GridFak.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                GridFak.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            End If
        End If

        Me.Cursor = Cursors.Default

        Return IsExist

    End Function

    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        Dim idx As Short

        ' The shared lookup fields are reset first, so a cancelled dialog leaves mycari empty and
        ' the caller gets nilai back unchanged.
        KONSTAN.mycari = ""
        KONSTAN.NamaObject = ""
        KONSTAN.mykdsupp = ""
        KONSTAN.mykdcbg = ""
        KONSTAN.myGrps = ""
        KONSTAN.mykdbrg = ""
        KONSTAN.repKdCus = ""
        KONSTAN.mytipeform = ""
        KONSTAN.MyTipeLaporan = ""
        KONSTAN.MyTipech = ""
        KONSTAN.kdcs = ""
        KONSTAN.tgl1 = ""
        KONSTAN.tgl2 = ""
        KONSTAN.mykdgdg = ""
        KONSTAN.mynotrans = ""

        Dim StrSQL As String = ""
        Dim SearchDs = New DataSet()
        ' The match ignores case, and any other jenis returns nilai untouched.
        Select Case LCase(jenis)


            Case "nolink"

                ' The browse form is expected to set KONSTAN.mycari before it closes; only a
                ' non-empty value replaces nilai.
                Dim myDaftar = New FrmBrowse1 With {.strtransaksi = "fakturpenjualan"}
                Dim dr As DialogResult
                dr = myDaftar.ShowDialog()
                myDaftar.Dispose()
                If KONSTAN.mycari <> "" Then
                    nilai = KONSTAN.mycari
                End If
            Case "kdcus"
                Dim FBrowse = New FrmBrowse

                Dim con As New MySqlConnection

                con = nKon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' The LIKE pattern is "%" followed by the branch code, so it selects customers
                ' whose code ends with that code. The left join keeps customers that have no
                ' branch row, and their TOP comes back null.
                StrSQL = "select Pel.Nama as Customer,cbg.TOP as TOP,Pel.Alamat,Pel.KodePos,pel.Kota,pel.Telepon,pel.Kode as KodeC,pel.Propinsi,pel.Email,pel.NPWP,pel.alamatnpwp from mscustomer Pel left join mscustomercabang cbg on pel.Kode=cbg.KodeC where pel.Kode LIKE @cbg"

                Dim adapter = New MySqlDataAdapter(StrSQL, con)
                adapter.SelectCommand.Parameters.AddWithValue("@cbg", "%" & KodeCabang)
                Dim myColumn As New DataColumn
                Dim custom As Integer
                custom = adapter.Fill(SearchDs, "tbs")
                ' Columns are renamed by position, which relies on For Each visiting them in index
                ' order. Of the listed cases, only KodeC and alamatnpwp occur in this query.
                For Each kolom As DataColumn In SearchDs.Tables("tbs").Columns
                    Dim namaKolom As String = kolom.ColumnName
                    Select Case kolom.ColumnName
                        Case "nolink"
                            namaKolom = "No Link"
                        Case "Tanggal"
                            namaKolom = "Tgl"
                        Case "KodeC"
                            namaKolom = "Kode"
                        Case "alamatnpwp"
                            namaKolom = "Alamat NPWP"
                    End Select
                    SearchDs.Tables("tbs").Columns(idx).ColumnName = namaKolom
                    idx = idx + 1
                Next
                FBrowse.DtGrid.Text = "Cari Data Pelanggan"

                FBrowse.DtGrid.DataSource = SearchDs
                FBrowse.DtGrid.DataMember = "tbs"
                FBrowse.Name = "cari data pelanggan"
                ' In the query's column order, index 2 is Alamat, 5 is Telepon and 7 is Propinsi.
                FBrowse.DtGrid.DisplayLayout.Bands(0).Columns(2).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                FBrowse.DtGrid.DisplayLayout.Bands(0).Columns(2).CellAppearance.ForeColor = Color.DarkGreen
                FBrowse.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 300
                FBrowse.DtGrid.DisplayLayout.Bands(0).Columns(7).Width = 300
                FBrowse.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                FBrowse.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                FBrowse.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskInput = "+99 999 999 99999"

                ' Activates the first row whose column 2 text starts with nilai, ignoring case and
                ' surrounding spaces. For example, a nilai of " jl " activates a row starting "Jl.
                ' ".
                If nilai.Trim <> "" Then
                    For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In FBrowse.DtGrid.Rows()

                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(2).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = True
                            Exit For
                        End If
                    Next
                End If
                Dim dr As DialogResult
                dr = FBrowse.ShowDialog()
                FBrowse.Dispose()
                ' An empty mycari after the dialog closes means nothing was chosen, so the
                ' caller's nilai is kept.
                If KONSTAN.mycari <> "" Then
                    nilai = KONSTAN.mycari
                End If
        End Select
        Return nilai
    End Function

End Class
