' Gives FrmCO one lookup routine, FBrw, that picks a query from a case-insensitive keyword, loads
' the rows from MySQL into a DataSet, renames the columns, binds them to a modal FrmBrowse grid
' and returns a code. State passes through the form's single hf instance. FBrw clears its string
' fields, may seed one or two of them, opens the dialog, and after disposing it reads hf.CID (or
' hf.cSelect in one branch) to decide what to return. The incoming value is used in two ways: as a
' prefix for preselecting a grid row, and as the result when nothing is picked.
Imports MySql.Data.MySqlClient
Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ' What the lookup dialogs hand back to FBrw.
    Private hf As New HfBrowse
    ''' <summary>
    ''' The one instance lives as long as the form, so values written during one FBrw call stay
    ''' until the next call's reset.
    ''' </summary>
    Private Class HfBrowse
        ''' <summary>
        ''' Of these fields FBrw reads back only CID, and the only one it writes apart from the
        ''' reset is cFJT.
        ''' </summary>
        Public cFJT, cDEPT, cGOL, cIDBARANG, cKonv, cPer, CID, CREKENING, CREKPEMBANTU, [CTYPE], CSPL, cID2, CNMBRGBLN As String
        ''' <summary>
        ''' cSelect is read only in the jns_agg branch, and CFR_REK is set to "A" before the rek and
        ''' nmbrg2 dialogs open.
        ''' </summary>
        Public CFR_REK, CFR_DEPT, CFR_SKPD, cSelect, cTglt As String
        ''' <summary>
        ''' Unlike the string fields, bcancel is not cleared by FBrw. The rek, barang, nmbrg2 and
        ''' nmpeg branches return a code only when it is True.
        ''' </summary>
        Public bcancel As Boolean
    End Class

    ''' <summary>
    ''' Opens the lookup dialog named by jenis and returns the chosen code. When nothing is picked,
    ''' or jenis matches no case, it returns nilai as it was passed in.
    ''' </summary>
    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        ' Clearing every string field first means that a non-empty hf.CID or hf.cSelect after the
        ' dialog can only have been written during this call.
        hf.cFJT = "" : hf.cDEPT = "" : hf.cGOL = "" : hf.cIDBARANG = "" : hf.cKonv = "" : hf.cPer = "" : hf.CID = ""
        hf.CREKENING = "" : hf.CREKPEMBANTU = "" : hf.CTYPE = "" : hf.CSPL = "" : hf.cID2 = "" : hf.CNMBRGBLN = ""
        hf.CFR_REK = "" : hf.CFR_DEPT = "" : hf.CFR_SKPD = "" : hf.CSelect = "" : hf.cTglt = ""
        ' ds is filled under the table name dsMaster, which each branch then uses as the grid's
        ' DataMember.
        Dim sSQL As String = "" : Dim ds = New DataSet() : Dim baris As Integer
        ' nKolom is the position of the column being renamed; only one branch runs per call, so it
        ' starts at 0 for that branch's loop.
        Dim nKolom As Short = 0
        ' LCase makes the keyword case-insensitive, so "FJT" reaches the fjt branch; a keyword
        ' matching no Case falls through and nilai is returned untouched.
        Select Case LCase(jenis)
            Case "jns_agg"
                ' This branch opens FrmBrowse1 with strtransaksi "jns_agg" instead of a query
                ' built here, and reads the answer from hf.cSelect rather than hf.CID.
                Dim browse1 = New FrmBrowse1
                browse1.strtransaksi = "jns_agg"
                Dim hasil2 = browse1.ShowDialog
                ' ShowDialog does not dispose the form when it closes, so it is disposed here; the
                ' answer survives because it was written to hf on this form.
                browse1.Dispose()
                If hf.cSelect <> "" Then nilai = hf.cSelect
            Case "fjt"
                Dim browse As New FrmBrowse
                Dim sAmbilConn As New MySqlConnection
                sAmbilConn = _ClassWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Columns come back in select order (nmfungsi, cfjt, Tahun, Ukuran), and the
                ' index-based widths and formats below depend on that order.
                sSQL = "SELECT nmfungsi, cfjt, ethn Tahun, ket_uk Ukuran From fjt " & _
                    "ORDER BY cfjt"
                Dim sqlDA As New MySqlDataAdapter(sSQL, sAmbilConn)
                Dim sDc As New DataColumn
                ' Fill returns the number of rows added, kept in baris; it opens a closed
                ' connection for the query and closes it again.
                baris = sqlDA.Fill(ds, "dsMaster")
                For Each Column As DataColumn In ds.Tables("dsMaster").Columns
                    Dim sMyColoumn As String = Column.ColumnName
                    Dim Column_Name As String = Column.ColumnName
                    Select Case (Column_Name)
                        Case "nmfungsi"
                            Column_Name = "Nama Fungsi"
                        Case "cfjt"
                            Column_Name = "Kode Fungsi"
                        Case "Tahun"
                            Column_Name = "Tahun"
                        Case "Ukuran"
                            Column_Name = "Uraian"
                    End Select
                    ' Renaming by position keeps step with the loop: column 0 nmfungsi becomes
                    ' "Nama Fungsi", 1 cfjt "Kode Fungsi", 2 stays "Tahun", 3 Ukuran becomes
                    ' "Uraian".
                    ds.Tables("dsMaster").Columns(nKolom).ColumnName = Column_Name
                    nKolom += 1
                Next
                browse.DtGrid.Text = "Fungsi yang terpilih tidak ada di Database."
                browse.DtGrid.DataSource = ds
                browse.DtGrid.DataMember = "dsMaster"
                browse.Name = "FR"
                browse.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                browse.DtGrid.DisplayLayout.Bands(0).Columns(1).CellAppearance.ForeColor = Color.DarkGreen
                ' Column 2 is Tahun; this format is replaced three lines down by "n0", so only
                ' "n0" takes effect.
                browse.DtGrid.DisplayLayout.Bands(0).Columns(2).Format = "###,###,###,###.##"
                browse.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 200
                browse.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 120
                browse.DtGrid.DisplayLayout.Bands(0).Columns(2).Format = "n0"
                ' For preselection, the trimmed value is compared, lowercased, with the same
                ' number of leading characters of the code column, index 1 here. For nilai " 01 "
                ' the test is "01" = Left(cell, 2), so the first row whose code starts with 01 is
                ' activated and the loop stops. Left returns the whole text when the cell is
                ' shorter.
                If nilai.Trim <> "" Then
                    For Each row1 As Infragistics.Win.UltraWinGrid.UltraGridRow In browse.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row1.Cells(1).Text.ToLower, nilai.Trim.Length) Then
                            row1.Activated = True : Exit For
                        End If
                    Next
                End If
                Dim hasil = browse.ShowDialog()
                browse.Dispose()
                ' Here any non-empty hf.CID is enough, because this branch does not check bcancel.
                If hf.CID <> "" Then nilai = hf.CID
            Case "skpd"
                ' Set after the reset, so the value is still in hf while the dialog is open; FBrw
                ' does not read it back.
                hf.cFJT = "KP"
                Dim browse As New FrmBrowse
                Dim sAmbilConn As New MySqlConnection
                sAmbilConn = _ClassWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Nama SKPD joins nmkel and nmsatker. The grid keeps these SQL aliases because the
                ' rename Select below has no cases and the loop never assigns a name back, so
                ' column 1 is still named ckel.
                sSQL = "SELECT Concat(nmkel,nmsatker) 'Nama SKPD', ckel, csatker 'Kode SKPD'  FROM skpd " & _
                    "ORDER BY concat(ckel, csatker)"
                Dim sqlDA As New MySqlDataAdapter(sSQL, sAmbilConn)
                Dim sDc As New DataColumn
                baris = sqlDA.Fill(ds, "dsMaster")
                For Each Column As DataColumn In ds.Tables("dsMaster").Columns
                    Dim sMyColoumn As String = Column.ColumnName
                    Dim Column_Name As String = Column.ColumnName
                    Select Case (Column_Name)

                    End Select
                Next
                browse.DtGrid.Text = "SKPD yang terpilih tidak ada di Database."
                browse.DtGrid.DataSource = ds
                browse.DtGrid.DataMember = "dsMaster"
                browse.Name = "FR"
                browse.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 200
                browse.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 50
                If nilai.Trim <> "" Then
                    For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In browse.DtGrid.Rows
                        ' Matching uses column 2, Kode SKPD, which holds csatker alone; a typed
                        ' value is compared with that code without the ckel part.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row.Cells(2).Text.ToLower, nilai.Trim.Length) Then
                            row.Activated = True : Exit For
                        End If
                    Next
                End If
                Dim hasil = browse.ShowDialog
                browse.Dispose()
                If hf.CID <> "" Then nilai = hf.CID
            Case "rek"
                ' Set after the reset, as cFJT is for skpd.
                hf.CFR_REK = "A"
                Dim browse As New FrmBrowse
                Dim sAmbilConn As New MySqlConnection
                sAmbilConn = _ClassWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' The UNION lists four-part rek5 codes with ccetak 'A' alongside five-part rek6
                ' codes with ckunci '0', and drops identical rows. Ordering on the joined code
                ' string puts a shorter code ahead of any longer code that begins with it.
                sSQL = "SELECT Concat(cKel,cJns,cObj,cRinc) 'Kode Rekening', nmrinc 'Uraian' " & _
                    "FROM rek5 WHERE ccetak='A' Union " & _
                    "SELECT Concat(cKel,cJns,cObj,cRinc,cSub) 'Kode Rekening', nmsub 'Uraian' " & _
                    "FROM rek6 WHERE ckunci='0' " & _
                    "ORDER BY `Kode Rekening`"
                Dim sqlDA As New MySqlDataAdapter(sSQL, sAmbilConn)
                Dim sDc As New DataColumn
                baris = sqlDA.Fill(ds, "dsMaster")
                For Each Column As DataColumn In ds.Tables("dsMaster").Columns
                    Dim sMyColoumn As String = Column.ColumnName
                    Dim Column_Name As String = Column.ColumnName
                    Select Case (Column_Name)
                        Case "Uraian"
                            Column_Name = "Nama Rekening"
                        Case "Kode Rekening"
                            Column_Name = "Kode Rekening"
                    End Select
                    ds.Tables("dsMaster").Columns(nKolom).ColumnName = Column_Name
                    nKolom += 1
                Next
                browse.DtGrid.Text = "Rekening yang terpilih tidak ada di Database."
                browse.DtGrid.DataSource = ds
                browse.DtGrid.DataMember = "dsMaster"
                browse.Name = "FR"
                browse.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 70
                browse.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 550
                If nilai.Trim <> "" Then
                    For Each row2 As Infragistics.Win.UltraWinGrid.UltraGridRow In browse.DtGrid.Rows
                        ' Matching is on column 0, the joined Kode Rekening.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row2.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row2.Activated = True : Exit For
                        End If
                    Next
                End If
                Dim hasil = browse.ShowDialog
                browse.Dispose()
                ' A code is returned only when the dialog set both hf.CID and hf.bcancel.
                ' Otherwise nilai comes back unchanged.
                If (hf.CID <> "" And hf.bcancel = True) Then
                    nilai = hf.CID
                End If
            ' Three keywords share one query, one dialog and the same result rule.
            Case "barang", "bhp", "nmbrg"
                Dim browse As New FrmBrowse
                Dim sAmbilConn As New MySqlConnection
                sAmbilConn = _ClassWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Only rek5 rows whose cijinkunci is not '0' are listed, ordered by the four code
                ' parts rather than by name.
                sSQL = "SELECT nmrinc 'NAMA BARANG',Concat(cKel,cJns,cObj,cRinc) 'KD RINC', ckonv KODEB From Rek5 " & _
                    "where cijinkunci <> '0' ORDER BY cKel,cJns,cObj,cRinc"
                Dim sqlDA As New MySqlDataAdapter(sSQL, sAmbilConn)
                Dim sDc As New DataColumn
                baris = sqlDA.Fill(ds, "dsMaster")
                For Each Column As DataColumn In ds.Tables("dsMaster").Columns
                    Dim sMyColoumn As String = Column.ColumnName
                    Dim Column_Name As String = Column.ColumnName
                    Select Case (Column_Name)
                        Case "KODEB"
                            Column_Name = "KONVERSI"
                        Case "KD RINC"
                            Column_Name = "Rekening"
                        ' Case Else catches NAMA BARANG, so column 0 becomes "Barang". Any further
                        ' column added to the query would also be renamed "Barang", and DataTable
                        ' rejects a second column with the same name.
                        Case Else
                            Column_Name = "Barang"
                    End Select
                    ds.Tables("dsMaster").Columns(nKolom).ColumnName = Column_Name
                    nKolom += 1
                Next
                browse.DtGrid.Text = "Barang yang terpilih tidak ada di Database."
                browse.DtGrid.DataSource = ds
                browse.DtGrid.DataMember = "dsMaster"
                browse.Name = "FR"
                browse.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 400
                browse.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 120
                If nilai.Trim <> "" Then
                    For Each row22 As Infragistics.Win.UltraWinGrid.UltraGridRow In browse.DtGrid.Rows
                        ' Matching here is against the item name in column 0, not the code in
                        ' column 1.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row22.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row22.Activated = True : Exit For
                        End If
                    Next
                End If
                Dim hasil = browse.ShowDialog
                browse.Dispose()
                If (hf.CID <> "" And hf.bcancel = True) Then
                    nilai = hf.CID
                End If
            Case "nmbrg2"
                hf.CFR_REK = "A"
                Dim browse As New FrmBrowse
                Dim sAmbilConn As New MySqlConnection
                sAmbilConn = _ClassWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' With no WHERE clause, every rek6 row is listed.
                sSQL = "SELECT nmsub 'NAMA BARANG', Concat(cKel,cJns,cObj,cRinc, cSub) KD_SUB From Rek6 " & _
                    "ORDER BY cKel,cJns,cObj,cRinc, cSub"
                Dim sqlDA As New MySqlDataAdapter(sSQL, sAmbilConn)
                Dim sDc As New DataColumn
                baris = sqlDA.Fill(ds, "dsMaster")
                For Each Column As DataColumn In ds.Tables("dsMaster").Columns
                    Dim sMyColoumn As String = Column.ColumnName
                    Dim Column_Name As String = Column.ColumnName
                    Select Case (Column_Name)
                        Case "KD_SUB"
                            Column_Name = "Kode Rek"
                        Case "NAMA BARANG"
                            Column_Name = "Barang"
                    End Select
                    ds.Tables("dsMaster").Columns(nKolom).ColumnName = Column_Name
                    nKolom += 1
                Next
                browse.DtGrid.Text = "Barang yang terpilih tidak ada di Database."
                browse.DtGrid.DataSource = ds
                browse.DtGrid.DataMember = "dsMaster"
                browse.Name = "FR"
                browse.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 300
                browse.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 120
                If nilai.Trim <> "" Then
                    For Each row22 As Infragistics.Win.UltraWinGrid.UltraGridRow In browse.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row22.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row22.Activated = True : Exit For
                        End If
                    Next
                End If
                Dim hasil = browse.ShowDialog
                browse.Dispose()
                If (hf.CID <> "" And hf.bcancel = True) Then
                    nilai = hf.CID
                End If
            Case "nmpeg"
                Dim browse As New FrmBrowse
                Dim sAmbilConn As New MySqlConnection
                sAmbilConn = _ClassWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                sSQL = "SELECT nmpeg 'NAMA PEGAWAI',nip BARCODE From pegawai " & _
                    "ORDER BY nmpeg"
                Dim sqlDA As New MySqlDataAdapter(sSQL, sAmbilConn)
                Dim sDc As New DataColumn
                baris = sqlDA.Fill(ds, "dsMaster")
                For Each Column As DataColumn In ds.Tables("dsMaster").Columns
                    Dim sMyColoumn As String = Column.ColumnName
                    Dim Column_Name As String = Column.ColumnName
                    Select Case (Column_Name)
                        Case "BARCODE"
                            Column_Name = "Kode"
                        Case Else
                            ' Case Else renames NAMA PEGAWAI; nip, aliased BARCODE, becomes
                            ' "Kode".
                            Column_Name = "Nama Pegawai"
                    End Select
                    ds.Tables("dsMaster").Columns(nKolom).ColumnName = Column_Name
                    nKolom += 1
                Next
                browse.DtGrid.Text = "Pegawai yang terpilih tidak ada di Database."
                browse.DtGrid.DataSource = ds
                browse.DtGrid.DataMember = "dsMaster"
                browse.Name = "FR"
                browse.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 400
                browse.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 120
                If nilai.Trim <> "" Then
                    For Each row23 As Infragistics.Win.UltraWinGrid.UltraGridRow In browse.DtGrid.Rows
                        ' Employees are preselected by name prefix in column 0, not by nip.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(row23.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            row23.Activated = True : Exit For
                        End If
                    Next
                End If
                Dim hasil = browse.ShowDialog
                browse.Dispose()
                If (hf.CID <> "" And hf.bcancel = True) Then
                    nilai = hf.CID
                End If

        End Select
        ' Returns either the code picked in the dialog or the caller's original nilai, surrounding
        ' spaces included, since only the comparisons used a trimmed copy.
        Return nilai
    End Function

End Class
