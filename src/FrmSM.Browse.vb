' Lets the user pick a transaction number from a modal lookup list and hands it back, with Option
' Compare Text making every = and Select Case string test in the file case-insensitive. FBrw
' branches on the jenis code. Most branches load one MySQL table into a new "Hasil" table, rename
' key columns to captions, and bind them to a FrmBrowse grid. They then activate the first row
' whose number starts with the passed value and show the grid modally. Afterwards the branch reads
' cTrn, or cCr for "mr", and returns it when non-empty. The "fc" and "mr" branches run no query
' here.
Option Compare Text

Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Imports WELTEVIK.A.ModGlobal
Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-call selection state. FBrw clears every one of these except cCr on entry and sets some
    ''' of them to branch-specific codes before a dialog opens. Once the dialog closes it reads
    ''' cTrn, or cCr in the "mr" branch. cCr is never cleared in FBrw, so it keeps whatever value it
    ''' last held.
    ''' </summary>
    Dim cKet, cTtp, cTrn, cTrOff, cTlk, cKdrTlk, cOutlet, cItmOut, cKrm, cUser1, cUser2, cUser3, cMenuURL, cWs, cJab, cCr As String
    ''' <summary>
    ''' Extra SQL text appended verbatim to every branch's query; while it stays empty, each query
    ''' is just its fixed text. It lands in different positions per branch: after a table name,
    ''' after a condition, or before a trailing AND.
    ''' </summary>
    Dim GnWhere As String = ""
    ''' <summary>
    ''' Only the "so" branch requires this flag to be True, on top of a non-empty cTrn, before it
    ''' accepts the picked number; FBrw itself never sets it.
    ''' </summary>
    Dim GstsPilih As Boolean

    ''' <summary>
    ''' Opens a browser for the transaction type in jenis and returns the number the user
    ''' picked. If nothing is picked, it returns the start number in nilai as passed in. All
    ''' selection results come back through the shared globals reset below.
    ''' </summary>
    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        ' Clearing these before any dialog opens keeps a value from an earlier lookup from passing
        ' as a new selection. Nothing in FBrw assigns cTrn, so a non-empty cTrn after ShowDialog
        ' must have been set while the dialog was open.
        cKet = ""
        cTtp = ""
        cTrn = ""
        cTrOff = ""
        cTlk = ""
        cKdrTlk = ""
        cOutlet = ""
        cItmOut = ""
        cKrm = ""
        cUser1 = ""
        cUser2 = ""
        cUser3 = ""
        cMenuURL = ""
        cWs = ""
        cJab = ""
        Dim cSqlA As String = ""

        ' A new DataSet per call. Only one Case runs, so the "Hasil" table is filled exactly once
        ' and starts with no columns, which the positional renaming below depends on.
        Dim dt As Data.DataSet
        dt = New Data.DataSet
        ' Column position counter for the renaming loops. It starts at 0 and is never reset, which
        ' works because a single branch runs per call.
        Dim cp As Short
        Dim dba As Integer
        Dim sCn As MySqlConnection
        Dim dta As MySqlDataAdapter
        Dim cCol As New System.Data.DataColumn
        ' Branches on the lower-cased code; an unmatched code falls through to the Return with
        ' nilai unchanged. With Option Compare Text the Case tests would ignore case even without
        ' LCase.
        Select Case LCase(jenis)
            Case Is = "fc"
                If LCase(jenis) = "fc" Then

                    ' The "FC" lookup uses a separate browse form that receives its transaction
                    ' type through strtransaksi; no query is built here, and the result is still
                    ' read from cTrn.
                    Dim FFC As New FrmBrowse1
                    FFC.strtransaksi = "FC"
                    FFC.ShowDialog()
                    FFC.Dispose()

                    If cTrn <> "" Then
                        nilai = cTrn
                    End If

                End If
            Case Is = "so"
                If LCase(jenis) = "so" Then

                    ' Only cWs and cJab get codes in this branch; the other fields stay empty from
                    ' the reset above while the dialog is shown.
                    cWs = "SO"
                    cJab = "FC"

                    Dim aFSO As New FrmBrowse

                    sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                    ' With GnWhere empty this selects every tbhso row. The trailing space keeps a
                    ' non-empty GnWhere apart from the table name.
                    cSqlA = "SELECT * FROM tbhso " & GnWhere

                    dta = New MySqlDataAdapter(cSqlA, sCn)
                    cCol = New System.Data.DataColumn
                    ' Fill opens and closes the connection itself when it is closed, creates
                    ' "Hasil" with the query's columns, and returns the number of rows added into
                    ' dba.
                    dba = dta.Fill(dt, "Hasil")

                    ' Renames by position: cp always equals the index of the current cCol, so
                    ' renaming by index changes the column the loop is on. For columns cTrn, dTrn,
                    ' cltm and one more, the result is No.Transaksi, Tgl.Transaksi, No.MR. and the
                    ' fourth name unchanged. Text comparison means a column named CTRN would also
                    ' match.
                    For Each cCol In dt.Tables("Hasil").Columns
                        Dim cx As String = cCol.ColumnName
                        Select Case cx
                            Case "cTrn" : cx = "No.Transaksi"
                            Case "dTrn" : cx = "Tgl.Transaksi"
                            Case "cltm" : cx = "No.MR."
                        End Select
                        dt.Tables("Hasil").Columns(cp).ColumnName = cx
                        cp = cp + 1
                    Next

                    aFSO.DtGrid.Text = "FORM SALES ORDER"
                    aFSO.DtGrid.DataSource = dt
                    aFSO.DtGrid.DataMember = "Hasil"
                    aFSO.Name = "FSO"
                    ' These lookups use the renamed keys, so the query must return cTrn and dTrn
                    ' columns for the grid to have No.Transaksi and Tgl.Transaksi.
                    aFSO.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Width = 150
                    aFSO.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Width = 90

                    ' Preselection runs only for a non-blank start value; nilai must not be
                    ' Nothing, since Trim is called on it.
                    If nilai.Trim <> "" Then
                        For Each aRow As UltraGridRow In aFSO.DtGrid.Rows
                            ' Prefix match on the trimmed value. For nilai " so12 ", "so12" is
                            ' compared with the first four characters of each number, so SO1234
                            ' matches and SO1300 does not. Left returns the whole text when it is
                            ' shorter, so a shorter number matches only if equal. Only the first
                            ' match in grid order is activated.
                            If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                                aRow.Activated = True
                                Exit For
                            End If
                        Next
                    End If

                    ' ShowDialog blocks until the browse form closes, so cTrn is read only after
                    ' the user is done. A form shown modally is not disposed on close, hence the
                    ' explicit Dispose.
                    aFSO.ShowDialog()
                    aFSO.Dispose()

                    ' Unlike the other branches, the number is taken only when GstsPilih is also
                    ' True; And evaluates both sides here.
                    If cTrn <> "" And GstsPilih = True Then

                        nilai = cTrn
                    End If

                End If

            Case Is = "suk"
                ' The stock-taking branch sets all four transaction codes plus cWs and cJab before
                ' showing the list, and its query fixes cTtp and ctlk to SUK.
                cTtp = "SUK"
                cTrOff = "STKOFFSET"
                cTlk = "SUK"
                cKdrTlk = "SUK MUTASI"
                cWs = "STKOFFSET"
                cJab = "KONV"

                Dim aPrw As New FrmBrowse

                sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                cSqlA = "SELECT * FROM tbhstk where cTtp='SUK' AND ctlk='SUK' " & GnWhere

                dta = New MySqlDataAdapter(cSqlA, sCn)
                cCol = New System.Data.DataColumn
                dba = dta.Fill(dt, "Hasil")

                For Each cCol In dt.Tables("Hasil").Columns
                    Dim cx As String = cCol.ColumnName
                    Select Case cx
                        Case "cTrn" : cx = "No.Transaksi"
                        Case "dTrn" : cx = "Tgl.Transaksi"
                        Case "cltm" : cx = "No.MR."
                    End Select
                    dt.Tables("Hasil").Columns(cp).ColumnName = cx
                    cp = cp + 1
                Next

                aPrw.DtGrid.Text = "FORM STOCK OPNAME KACA MATA"
                aPrw.DtGrid.DataSource = dt
                aPrw.DtGrid.DataMember = "Hasil"
                aPrw.Name = "Suk"
                aPrw.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Width = 150
                aPrw.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Width = 90

                If nilai.Trim <> "" Then
                    For Each aRow As UltraGridRow In aPrw.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                            aRow.Activated = True
                            Exit For
                        End If
                    Next
                End If
                aPrw.ShowDialog()
                aPrw.Dispose()

                ' Any non-empty cTrn replaces nilai; GstsPilih plays no part in this branch.
                If cTrn <> "" Then
                    nilai = cTrn
                End If
            Case Is = "mr"
                If LCase(jenis) = "mr" Then
                    ' The MR branch shows a FrmBrowse with no data source, title or name set here,
                    ' and its result comes back through cCr rather than cTrn.
                    cWs = "Master MR"

                    Dim aFMR As New FrmBrowse

                    aFMR.ShowDialog()
                    aFMR.Dispose()
                    ' cCr is not cleared at entry, so a value from an earlier call still passes
                    ' this test. A Nothing cCr compares equal to "" in VB, so it leaves nilai
                    ' unchanged.
                    If cCr <> "" Then
                        nilai = cCr
                    End If
                End If

            Case Is = "iz"
                ' Sets IZ as cTtp and INITSK for the three other codes. The query below likewise
                ' fixes cTtp to IZ and three columns to INITSK.
                cTtp = "IZ" : cTrOff = "INITSK" : cTlk = "INITSK" : cKdrTlk = "INITSK"

                cWs = "INITSK" : cJab = "KONV"
                Dim aIZ As New FrmBrowse

                ' No space precedes GnWhere here, so with GnWhere empty the statement ends at the
                ' last INITSK condition, and a non-empty value must supply its own leading space.
                cSqlA = "SELECT * FROM tbhstk where cTtp='IZ' AND cTlk='INITSK' AND cKdrTtp='INITSK' AND cKdrtlk='INITSK'" & GnWhere

                sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                dta = New MySqlDataAdapter(cSqlA, sCn)
                cCol = New System.Data.DataColumn
                dba = dta.Fill(dt, "Hasil")

                For Each cCol In dt.Tables("Hasil").Columns

                    Dim cx As String = cCol.ColumnName
                    Select Case cx
                        Case "cTrn" : cx = "No.Transaksi"
                        Case "dTrn" : cx = "Tgl.Transaksi"
                        Case "cltm" : cx = "No.MR."
                    End Select
                    dt.Tables("Hasil").Columns(cp).ColumnName = cx
                    cp = cp + 1
                Next
                aIZ.DtGrid.Text = "STOCK PINDAHAN KACAMATA"
                aIZ.DtGrid.DataSource = dt
                aIZ.DtGrid.DataMember = "Hasil"
                aIZ.Name = "Iz"
                aIZ.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Width = 150
                aIZ.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Width = 90

                If nilai.Trim <> "" Then
                    For Each aRow As UltraGridRow In aIZ.DtGrid.Rows

                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                            aRow.Activated = True
                            Exit For
                        End If
                    Next
                End If

                aIZ.ShowDialog()
                aIZ.Dispose()

                If cTrn <> "" Then

                    nilai = cTrn

                End If

            Case Is = "tkv"
                cTrOff = "TKV"
                cWs = "tkv"
                cJab = "KONV"

                Dim aTkv As New FrmBrowse
                sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' With GnWhere empty this yields where cStb='' AND ctrn='TKV', so only rows with
                ' an empty cStb and ctrn equal to TKV are listed. GnWhere lands between those two
                ' conditions.
                cSqlA = "SELECT * FROM tbhstkh where cStb='" & "'" & GnWhere & " AND ctrn='TKV'"
                dta = New MySqlDataAdapter(cSqlA, sCn)
                cCol = New System.Data.DataColumn
                dba = dta.Fill(dt, "Hasil")

                For Each cCol In dt.Tables("Hasil").Columns

                    Dim cx As String = cCol.ColumnName
                    Select Case cx
                        Case "cTrn" : cx = "No.Transaksi"
                        Case "dTrn" : cx = "Tgl.Transaksi"
                        Case "cltm" : cx = "No.MR."
                    End Select
                    dt.Tables("Hasil").Columns(cp).ColumnName = cx
                    cp = cp + 1
                Next

                aTkv.DtGrid.Text = "FORM STOK MR PERIKSA"
                aTkv.DtGrid.DataSource = dt
                aTkv.DtGrid.DataMember = "Hasil"
                aTkv.Name = "Tkv"
                aTkv.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Width = 90
                aTkv.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Width = 90
                ' This branch sizes No.MR. too, so the query must return a cltm column for that
                ' key to exist.
                aTkv.DtGrid.DisplayLayout.Bands(0).Columns("No.MR.").Width = 90

                If nilai.Trim <> "" Then
                    For Each aRow As UltraGridRow In aTkv.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                            aRow.Activated = True
                            Exit For
                        End If
                    Next
                End If
                aTkv.ShowDialog()
                aTkv.Dispose()

                If cTrn <> "" Then

                    nilai = cTrn
                End If
            Case Is = "sst"
                cWs = "Stock Soft Lens"
                cJab = "SO"
                Dim aFsst As New FrmBrowse
                sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' Lists only rows whose cStb is empty when GnWhere is empty. Only cTrn and dTrn
                ' are renamed, so this grid has no No.MR. column.
                cSqlA = "SELECT * FROM tbhstks where cStb='" & "'" & GnWhere
                dta = New MySqlDataAdapter(cSqlA, sCn)
                cCol = New System.Data.DataColumn
                dba = dta.Fill(dt, "Hasil")

                For Each cCol In dt.Tables("Hasil").Columns

                    Dim cx As String = cCol.ColumnName
                    Select Case cx
                        Case "cTrn" : cx = "No.Transaksi"
                        Case "dTrn" : cx = "Tgl.Transaksi"
                    End Select
                    dt.Tables("Hasil").Columns(cp).ColumnName = cx
                    cp = cp + 1
                Next

                aFsst.DtGrid.Text = "FORM STK SO ALL OUTLET"
                aFsst.DtGrid.DataSource = dt
                aFsst.DtGrid.DataMember = "Hasil"
                aFsst.Name = "Hso"

                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").CellAppearance.FontData.Bold = DefaultableBoolean.True
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").CellAppearance.ForeColor = Color.DarkGreen
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Format = "dd-MM-yyyy"
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Format = "dd-MM-yyyy"
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Width = 150
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Width = 130
                ' The mask and the IncludeLiterals mode set how the date column is shown and
                ' edited in the grid; the widths differ from the other branches.
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").MaskInput = "dd/mm/yyyy"

                If nilai.Trim <> "" Then
                    For Each aRow As UltraGridRow In aFsst.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                            aRow.Activated = True
                            Exit For
                        End If
                    Next
                End If

                aFsst.ShowDialog()
                aFsst.Dispose()

                If cTrn <> "" Then

                    nilai = cTrn

                End If

            Case Is = "tsks"
                cWs = "SAY"
                cJab = "SALES"
                Dim aFrw As New FrmBrowse
                sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Same empty-cStb filter as the sst branch, applied to tbhtks; again only cTrn and
                ' dTrn are renamed.
                cSqlA = "SELECT * FROM tbhtks where cStb='" & "'" & GnWhere
                dta = New MySqlDataAdapter(cSqlA, sCn)
                cCol = New System.Data.DataColumn
                dba = dta.Fill(dt, "Hasil")

                For Each cCol In dt.Tables("Hasil").Columns

                    Dim cx As String = cCol.ColumnName
                    Select Case cx
                        Case "cTrn" : cx = "No.Transaksi"
                        Case "dTrn" : cx = "Tgl.Transaksi"
                    End Select
                    dt.Tables("Hasil").Columns(cp).ColumnName = cx
                    cp = cp + 1
                Next

                aFrw.DtGrid.Text = "FORM TRANSAKSI KAS MUTALIH HUTANG"
                aFrw.DtGrid.DataSource = dt
                aFrw.DtGrid.DataMember = "Hasil"
                aFrw.Name = "tsks"

                aFrw.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Width = 150
                aFrw.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Width = 90

                If nilai.Trim <> "" Then
                    For Each aRow As UltraGridRow In aFrw.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                            aRow.Activated = True
                            Exit For
                        End If
                    Next
                End If

                aFrw.ShowDialog()
                aFrw.Dispose()

                If cTrn <> "" Then

                    nilai = cTrn
                End If

            Case Is = "tkn"
                ' Only cTtp is set here; cWs, cJab and the other codes stay empty from the reset
                ' at entry.
                cTtp = "TKN"

                Dim aTkn As New FrmBrowse
                sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' The literal pieces join to where cTtp='TKN', followed directly by GnWhere.
                cSqlA = "SELECT * FROM tbhstk where cTtp='" & "TKN" & "'" & GnWhere
                dta = New MySqlDataAdapter(cSqlA, sCn)
                cCol = New System.Data.DataColumn
                dba = dta.Fill(dt, "Hasil")

                For Each cCol In dt.Tables("Hasil").Columns

                    Dim cx As String = cCol.ColumnName
                    Select Case cx
                        Case "cTrn" : cx = "No.Transaksi"
                        Case "dTrn" : cx = "Tgl.Transaksi"
                    End Select
                    dt.Tables("Hasil").Columns(cp).ColumnName = cx
                    cp = cp + 1
                Next
                aTkn.DtGrid.Text = "FORM TRANSAKSI BARANG"

                aTkn.DtGrid.DataSource = dt
                aTkn.DtGrid.DataMember = "Hasil"

                aTkn.Name = "Tkn"

                aTkn.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Width = 150
                aTkn.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Width = 130
                aTkn.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").MaskInput = "dd/mm/yyyy"

                If nilai.Trim <> "" Then
                    For Each aRow As UltraGridRow In aTkn.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                            aRow.Activated = True
                            Exit For
                        End If
                    Next
                End If
                aTkn.ShowDialog()
                aTkn.Dispose()

                If cTrn <> "" Then

                    nilai = cTrn
                End If

            Case Is = "tkm"
                ' Sets all four transaction codes to TKM, while the TKN branch sets only cTtp.
                cTtp = "TKM" : cTrOff = "TKM" : cTlk = "TKM" : cKdrTlk = "TKM"
                cWs = "tkm" : cJab = "sales"

                Dim aTkm As New FrmBrowse
                sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                cSqlA = "SELECT * FROM tbhstk where cTtp='" & "TKM" & "'" & GnWhere
                dta = New MySqlDataAdapter(cSqlA, sCn)
                cCol = New System.Data.DataColumn
                dba = dta.Fill(dt, "Hasil")

                For Each cCol In dt.Tables("Hasil").Columns
                    Dim cx As String = cCol.ColumnName
                    Select Case cx
                        Case "cTrn" : cx = "No.Transaksi"
                        Case "dTrn" : cx = "Tgl.Transaksi"
                        Case "cltm" : cx = "No.MR."
                    End Select
                    dt.Tables("Hasil").Columns(cp).ColumnName = cx
                    cp = cp + 1
                Next
                aTkm.DtGrid.Text = "FORM TRANSAKSI KACA MATA"

                aTkm.DtGrid.DataSource = dt
                aTkm.DtGrid.DataMember = "Hasil"

                aTkm.Name = "Tkm"

                aTkm.DtGrid.DisplayLayout.Bands(0).Columns("No.Transaksi").Width = 150
                aTkm.DtGrid.DisplayLayout.Bands(0).Columns("Tgl.Transaksi").Width = 90
                ' No.MR. is given a width and then hidden, so it stays in the bound data but is
                ' not shown.
                aTkm.DtGrid.DisplayLayout.Bands(0).Columns("No.MR.").Width = 200
                aTkm.DtGrid.DisplayLayout.Bands(0).Columns("No.MR.").Hidden = True

                If nilai.Trim <> "" Then
                    For Each aRow As UltraGridRow In aTkm.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                            aRow.Activated = True
                            Exit For
                        End If
                    Next
                End If
                aTkm.ShowDialog()
                aTkm.Dispose()

                If cTrn <> "" Then

                    nilai = cTrn

                End If
            Case Is = "sppm"
                ' aFsst is also declared in the sst branch, but each Case block has its own scope,
                ' so the two are separate variables. No codes are set before this dialog.
                Dim aFsst As New FrmBrowse
                sCn = Clsr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

                ' No space separates the table name from GnWhere. An empty GnWhere selects all of
                ' tbhjb, and a non-empty one must start with whitespace.
                cSqlA = "SELECT * FROM tbhjb" & GnWhere
                dta = New MySqlDataAdapter(cSqlA, sCn)
                cCol = New System.Data.DataColumn
                dba = dta.Fill(dt, "Hasil")

                For Each cCol In dt.Tables("Hasil").Columns
                    Dim cx As String = cCol.ColumnName
                    Select Case cx
                        ' This table uses other keys: cljb becomes No.Transaksi, which the
                        ' preselection below relies on, while clOutlet and ido become Cabang and
                        ' ID.
                        Case "cljb" : cx = "No.Transaksi"
                        Case "clOutlet" : cx = "Cabang"
                        Case "ido" : cx = "ID"
                    End Select
                    dt.Tables("Hasil").Columns(cp).ColumnName = cx
                    cp = cp + 1
                Next
                aFsst.DtGrid.Text = "FORM STK SO PAKET KACA MATA"
                aFsst.DtGrid.DataSource = dt
                aFsst.DtGrid.DataMember = "Hasil"
                ' The form gets the same Name, Tkm, that the tkm branch uses.
                aFsst.Name = "Tkm"
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("Cabang").Width = 150
                aFsst.DtGrid.DisplayLayout.Bands(0).Columns("ID").Width = 90

                If nilai.Trim <> "" Then
                    For Each aRow As UltraGridRow In aFsst.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(aRow.Cells("No.Transaksi").Text.ToLower, nilai.Trim.Length) Then
                            aRow.Activated = True
                            Exit For
                        End If
                    Next
                End If
                aFsst.ShowDialog()
                aFsst.Dispose()

                ' As in most branches, any non-empty cTrn is accepted without checking GstsPilih.
                If cTrn <> "" Then
                    nilai = cTrn
                End If
        End Select

        ' Returns the picked value, or the original nilai untrimmed when nothing was picked or
        ' jenis matched no branch.
        Return (nilai)

    End Function

End Class
