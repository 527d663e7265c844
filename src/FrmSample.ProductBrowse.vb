' Two MySQL lookups for the form: FTampilProduk reads the unit stored for one item code, and FBrw
' opens a browse dialog and returns the chosen code. Both get their connection from
' m_koneksi.F_con with the shared server settings. FBrw clears the shared mstr fields, shows the
' dialog modally, then reads mstritem after it closes, so a code comes back only if mstritem was
' set while the dialog was open.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection factory used by both functions; each call builds a fresh connection.
    ''' </summary>
    Dim m_koneksi As New WELTEVIK
    ' What the browse dialogs leave.
    Dim mstritem, mstrListitem, mstrListIDitem, mstrListJmlitem, mstrIDitem, mstrsatuan, mstrNamaitem, mstrHargasat, mstrKategory, mstrkdkategory, mstrTgl, mstr1, mstr2, mstr3, mstr4 As String
    ''' <summary>
    ''' Only the "aktiva" branch checks this flag, together with mstritem.
    ''' </summary>
    Dim mbolOK As Boolean
    Dim cn_local As MySqlConnection
    Dim m_strSQL As String
    Dim m_sqlcmd As MySqlCommand
   
    ''' <summary>
    ''' Gives back m_satuan for the item code on this site. If several rows match, the last one read
    ''' wins. No row, a NULL value or an error all give "".
    ''' </summary>
    Public Function FTampilProduk(ByVal stritem As String) As String

        Me.Cursor = Cursors.WaitCursor
        cn_local = Me.m_koneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Me.m_strSQL = "select m_satuan from m_item " & _
        "where KD_item = @kditem and m_siteid = @siteid "
        Dim datarow As MySqlDataReader
        Dim f_produk As String = ""

        Try
            cn_local.Open()
            Me.m_sqlcmd = New MySqlCommand(Me.m_strSQL, cn_local)
            Me.m_sqlcmd.Parameters.AddWithValue("@kditem", stritem)
            ' SvrDB_ serves both as the database name and as the site id filter.
            Me.m_sqlcmd.Parameters.AddWithValue("@siteid", SvrDB_)
            datarow = Me.m_sqlcmd.ExecuteReader
            Do While datarow.Read
                ' A DBNull unit becomes "" so the String result never holds DBNull.
                f_produk = IIf(IsDBNull(datarow("m_satuan")), "", datarow("m_satuan"))
            Loop
            datarow.Close()
        Catch ex As Exception
            ' After the message, execution goes on to close the connection and return whatever was
            ' read, usually "".
            MessageBox.Show("Error" + ex.Message.ToString)
        End Try

        cn_local.Close()
        Me.Cursor = Cursors.Default

        Return f_produk
    End Function

    ''' <summary>
    ''' jenis picks the browse type, in any case. nilai is the code already typed, and it is
    ''' returned unchanged when nothing is chosen or the type is not recognised.
    ''' </summary>
    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        ' Clearing these fields first keeps a choice from an earlier browse from being returned.
        mstritem = ""
        mstrListitem = ""
        mstrListIDitem = ""
        mstrListJmlitem = ""
        mstrIDitem = ""
        mstrsatuan = ""
        mstrNamaitem = ""
        mstrHargasat = ""
        mstrKategory = ""
        mstrkdkategory = ""
        mstrTgl = ""
        mstr1 = ""
        mstr2 = ""
        mstr3 = ""
        mstr4 = ""
        Dim strSQL As String = ""
        Dim myds As New DataSet

        ' LCase makes the match case-insensitive, so "ITEM" and "Item" both pick the first branch.
        Select Case LCase(jenis)
            Case "item"
                Dim Fbrowse As New FrmBrowse1
                Fbrowse.strtransaksi = "m_itemx"
                Dim hasil As DialogResult = Fbrowse.ShowDialog()
                Fbrowse.Dispose()
                ' An empty mstritem means nothing was picked, so the typed code stays.
                If mstritem <> "" Then
                    nilai = mstritem
                End If
            Case "aktiva"
                mstrKategory = "aktiva"
                Dim Fbrowse As New FrmBrowse
                Dim cnstr As New MySqlConnection
                cnstr = Me.m_koneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' ucase makes every code upper case, which is what the prefix search below
                ' compares against in lower case.
                strSQL = "select ucase(m_produk.KD_Produk) as KD_Produk, m_produk.NmProduk from " & SvrDB_ & ".m_produk "
                Dim sdaAR As New MySqlDataAdapter(strSQL, cnstr)
                Dim dcolProduk As New DataColumn
                Dim iRow As Integer = sdaAR.Fill(myds, "m_produk")
                Dim ii As Short
                ' ii starts at 0 and follows the column order, so KD_Produk at index 0 becomes
                ' "KODE ITEM" and NmProduk at index 1 becomes "Nama Item".
                For Each dcolProduk In myds.Tables("m_produk").Columns
                    Dim strColumnName As String = dcolProduk.ColumnName
                    Dim strHeaderName As String = dcolProduk.ColumnName
                    Select Case strHeaderName
                        Case "KD_Produk"
                            strColumnName = "KODE ITEM"
                        Case "NmProduk"
                            strColumnName = "Nama Item"
                    End Select
                    myds.Tables("m_produk").Columns(ii).ColumnName = strColumnName
                    ii = ii + 1
                Next

                Fbrowse.DtGrid.Text = "m_kategory"
                Fbrowse.DtGrid.DataSource = myds
                Fbrowse.DtGrid.DataMember = "m_produk"
                Fbrowse.Name = "m_kategory"

                ' These widths assume the query above returns exactly two columns.
                Fbrowse.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 120
                Fbrowse.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 300

                If nilai.Trim <> "" Then
                    Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow
                    Dim E As Infragistics.Win.UltraWinGrid.RowEnumerator
                    E = Fbrowse.DtGrid.Rows.GetEnumerator
                    Do While E.MoveNext
                        r = E.Current
                        ' This is a case-insensitive prefix match on the code. For example, nilai
                        ' "ab" activates the first row whose code starts with "AB", such as
                        ' "AB12". The loop then stops.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(r.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            r.Activated = True
                            Exit Do
                        End If
                    Loop
                End If

                Dim hasil As DialogResult = Fbrowse.ShowDialog
                Fbrowse.Dispose()
                ' This branch needs both a picked code and mbolOK, while the "item" branch needs
                ' only mstritem.
                If mstritem <> "" And mbolOK = True Then
                    nilai = mstritem
                End If


        End Select

        Return nilai
    End Function

End Class
