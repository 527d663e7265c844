' Loads three location lists from a MySQL database into in-memory tables when the form opens,
' binds them to drop-down controls and a grid column, and routes toolbar clicks to clear, save,
' delete, print and close actions. Load and GotFocus both call FUser.F_frmrights for the current
' group and then use Kview and Kadd to enable the search and save tools. All queries in Load share
' one connection field and one command field. Load builds the table columns before it fills them,
' and fills them before it binds them, because binding and column widths look columns up by name.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid.ColumnStyle


Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fungsi builds the connection, FUser sets the rights flags read after it, and F_tra supplies
    ''' the form codes shown in TBoxCons and TBoxCons1.
    ''' </summary>
    Dim Fungsi As New WELTEVIK
    Dim FUser As New WELTEVIKUser
    Dim F_tra As New WELTEVIKTra
    Dim Flag As Boolean
    Private c_Konek As MySqlConnection
    Dim sqlp As String
    Private MyCom As MySqlCommand
    Dim tipekoderelease As String
    ''' <summary>
    ''' Load fills _dtgrd7 for CboLokasi, _dtgrd5 for CBoDari and _dtgrd from the database, while
    ''' dtgrd3 gets columns but no rows here and backs CBoKe.
    ''' </summary>
    Dim dtgrd3 As New DataTable, _dtgrd7 As New DataTable, _dtgrd5 As New DataTable, _dtgrd As New DataTable
    ''' <summary>
    ''' Load resets all four to empty strings as its last step.
    ''' </summary>
    Dim _kode, _lebar, _face, _noprod As String
    ''' <summary>
    ''' Created in code, not placed on the form, because it serves only as the value list for the
    ''' TDT9 column of GridMasuk.
    ''' </summary>
    Dim CBoKe As New UltraCombo

    ' Hidden lookups: Load's SQL, the names of its list columns, the captions, keys and messages of
    ' this form are named only by these names. They are read by name from the program's resources,
    ' the way My.Resources does; none of them is shipped here, so each reads as Nothing.
    Private Shared Function HiddenText(ByVal name As String) As String
        Return My.Resources.ResourceManager.GetString(name)
    End Function
    ''' <summary>
    ''' Field initializers run when the form object is constructed, before Load, so every lookup
    ''' below is read once and kept for the life of the form.
    ''' </summary>
    Dim Ttext25 As String = HiddenText("Ttext25"), Ttext26 As String = HiddenText("Ttext26"), Tnorelease As String = HiddenText("Tnorelease"), TCombo As String = HiddenText("TCombo")
    Dim TCombo1 As String = HiddenText("TCombo1"), TCombo5 As String = HiddenText("TCombo5"), TCombo6 As String = HiddenText("TCombo6"), TCombo7 As String = HiddenText("TCombo7")
    Dim TCombo8 As String = HiddenText("TCombo8"), koderepair As String = HiddenText("koderepair"), TSELECT As String = HiddenText("TSELECT"), TSELECT2 As String = HiddenText("TSELECT2")
    Dim TSELECT6 As String = HiddenText("TSELECT6"), TCbo_dari As String = HiddenText("TCbo_dari"), TCboLokasi As String = HiddenText("TCboLokasi"), TCbo_ke As String = HiddenText("TCbo_ke")
    Dim TDT As String = HiddenText("TDT"), TDT1 As String = HiddenText("TDT1"), TDT2 As String = HiddenText("TDT2"), TDT3 As String = HiddenText("TDT3")
    Dim TDT4 As String = HiddenText("TDT4"), TDT5 As String = HiddenText("TDT5"), TDT7 As String = HiddenText("TDT7"), TDT8 As String = HiddenText("TDT8")
    Dim TDT9 As String = HiddenText("TDT9"), cbg_level As String = HiddenText("cbg_level"), TEx As String = HiddenText("TEx"), TLogin As String = HiddenText("TLogin")
    Dim MSG0001 As String = HiddenText("MSG0001"), MSG0002 As String = HiddenText("MSG0002"), MSG0004 As String = HiddenText("MSG0004"), MSG0007 As String = HiddenText("MSG0007")
    Dim MSG8044 As String = HiddenText("MSG8044"), MSG8048 As String = HiddenText("MSG8048"), MSG8064 As String = HiddenText("MSG8064"), MSG8068 As String = HiddenText("MSG8068")
    Dim MsgHpsMsk As String = HiddenText("MsgHpsMsk"), MsgBoxTtl2 As String = HiddenText("MsgBoxTtl2"), MsgJntHps As String = HiddenText("MsgJntHps"), MsgBoxBox As String = HiddenText("MsgBoxBox")
    Dim MsgGgHps As String = HiddenText("MsgGgHps"), WELTEVIKTxLv As String = HiddenText("WELTEVIKTxLv"), grNotPostQry As String = HiddenText("grNotPostQry"), JnsGlng As String = HiddenText("JnsGlng")
    Dim JnsJln As String = HiddenText("JnsJln"), WeltevikTblGdg As String = HiddenText("WeltevikTblGdg"), KolomPertama As String = HiddenText("KolomPertama"), KolomUrut As String = HiddenText("KolomUrut")
    Dim MsgBarisSama As String = HiddenText("MsgBarisSama"), MsgTidakDitemukan As String = HiddenText("MsgTidakDitemukan"), FieldCariProduk As String = HiddenText("FieldCariProduk"), FieldCariIsi As String = HiddenText("FieldCariIsi")
    Dim InfoProduk As String = HiddenText("InfoProduk"), JenisKodeA As String = HiddenText("JenisKodeA"), JenisKodeB As String = HiddenText("JenisKodeB"), BrwProdukA As String = HiddenText("BrwProdukA")
    Dim BrwProdukB As String = HiddenText("BrwProdukB"), BrwNamaA As String = HiddenText("BrwNamaA"), BrwNamaB As String = HiddenText("BrwNamaB"), KarakterBuang As String = HiddenText("KarakterBuang")
    Dim FilterAwal As String = HiddenText("FilterAwal"), FilterAkhir As String = HiddenText("FilterAkhir"), Field_KdProduk As String = HiddenText("Field_KdProduk"), Field_Produk As String = HiddenText("Field_Produk")
    Dim Field_BhnProduksi As String = HiddenText("Field_BhnProduksi"), Field_BhnProduk As String = HiddenText("Field_BhnProduk"), bln_StokOpname As String = HiddenText("bln_StokOpname"), judul As String = HiddenText("judul")
    ' The location list Load fills (read elsewhere as DTLokasi); the tools Load and PClear switch.
    Dim DTLokasi As DataTable = _dtgrd7
    ''' <summary>
    ''' Keys into TBarMgr.Tools: the first follows the view right, the second the add right, and the
    ''' third is the tool Load may make visible.
    ''' </summary>
    Dim TagLoad As String = "Cari", TagTambah As String = "Save", CButton1 As String = "Delete"
    Const BTrue As Boolean = True, BFalse As Boolean = False

    ''' <summary>
    ''' Each activation returns the caret to TBoxNo, including when switching back from another MDI
    ''' child.
    ''' </summary>
    Private Sub FrmMsk_Activated(ByVal _sender As Object, ByVal _e As System.EventArgs) Handles Me.Activated
        TBoxNo.Focus()
    End Sub

    ''' <summary>
    ''' F_frmrights runs first so the Kview and Kadd values read next reflect this form's Name and
    ''' the current group each time focus returns.
    ''' </summary>
    Private Sub FrmMsk_GotFocus(ByVal _sender As Object, ByVal _e As System.EventArgs) Handles Me.GotFocus
        FUser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(TagLoad).SharedProps.Enabled = Kview
        If Ps_Group = TLogin Then
            TBarMgr.Tools(TagTambah).SharedProps.Enabled = Kadd
        Else
            TBarMgr.Tools(TagTambah).SharedProps.Enabled = Kadd
        End If
    End Sub

    Private Sub FrmMsk_Load(ByVal _sender As Object, ByVal _e As System.EventArgs) Handles MyBase.Load
        FUser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(TagLoad).SharedProps.Enabled = Kview
        If Ps_Group = TLogin Then
            TBarMgr.Tools(TagTambah).SharedProps.Enabled = Kadd
        Else
            TBarMgr.Tools(TagTambah).SharedProps.Enabled = Kadd
        End If
        TTips.SetToolTip(TBoxNo, Ttext25)
        Flag = Kview
        ' This key is passed to F_formcode, and the code it yields in TBoxCons is later handed to
        ' the print form.
        tipekoderelease = Tnorelease

        TBoxCons.Text = F_tra.F_formcode(tipekoderelease)
        TBoxCons1.Text = F_tra.F_formcode(Ttext26)

        ' A DataColumn can belong to only one DataTable, so each table gets its own column objects
        ' even where names repeat, as TCombo7 does on three tables.
        Dim _Dtcol1 As New DataColumn
        Dim _Dtcol2 As New DataColumn
        Dim _Dtcol3 As New DataColumn
        Dim _Dtcol4 As New DataColumn
        Dim _Dtcol5 As New DataColumn
        Dim _Dtcol6 As New DataColumn
        Dim _Dtcol7 As New DataColumn
        Dim _Dtcol8 As New DataColumn

        _Dtcol2.ColumnName = TCombo8
        _Dtcol1.ColumnName = TCombo7
        _Dtcol3.ColumnName = TCombo
        _Dtcol4.ColumnName = TCombo6

        ' Type.GetType resolves the column type from a name at run time, and the default on the
        ' next line goes into that column of every new dtgrd3 row.
        _Dtcol4.DataType = System.Type.GetType(TCombo1)
        _Dtcol6.ColumnName = TCombo5
        _Dtcol5.ColumnName = TCombo7
        _Dtcol8.ColumnName = TCombo5
        _Dtcol7.ColumnName = TCombo7

        _Dtcol4.DefaultValue = koderepair

        _dtgrd7.Columns.Add(_Dtcol1)
        _dtgrd7.Columns.Add(_Dtcol2)

        dtgrd3.Columns.Add(_Dtcol3)
        dtgrd3.Columns.Add(_Dtcol4)

        _dtgrd5.Columns.Add(_Dtcol5)
        _dtgrd5.Columns.Add(_Dtcol6)

        _dtgrd.Columns.Add(_Dtcol7)
        _dtgrd.Columns.Add(_Dtcol8)

        ' The connection uses the global server, user, password and database settings, and it is
        ' opened inside Try so a failure shows a message instead of leaving Load.
        c_Konek = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            c_Konek.Open()
            ' Each query is resource text concatenated around KodeCabang; the three list queries
            ' share the TCboLokasi suffix, differ only in their prefix, and must return cbg_name
            ' and cbg_kode columns.
            sqlp = TSELECT & KodeCabang & TCboLokasi
            MyCom = New MySqlCommand(sqlp, c_Konek)
            Dim _Dr As MySqlDataReader = MyCom.ExecuteReader
            Do While _Dr.Read
                Dim _Dr1 As DataRow = _dtgrd7.NewRow
                ' Database NULLs become empty strings, so a row with NULL cbg_name and a code of
                ' 10 is added as ("", 10).
                _Dr1.Item(TDT4) = IIf(IsDBNull(_Dr.Item("cbg_name")) = True, "", _Dr.Item("cbg_name"))
                _Dr1.Item(TDT5) = IIf(IsDBNull(_Dr.Item("cbg_kode")) = True, "", _Dr.Item("cbg_kode"))
                _dtgrd7.Rows.Add(_Dr1)

            Loop
            ' One connection serves every query, so each reader is closed before the next
            ' ExecuteReader.
            _Dr.Close()

            sqlp = TCbo_dari & KodeCabang & TCboLokasi

            MyCom = New MySqlCommand(sqlp, c_Konek)
            _Dr = MyCom.ExecuteReader
            Do While _Dr.Read
                Dim _Dr1 As DataRow = _dtgrd5.NewRow
                _Dr1.Item(TDT7) = IIf(IsDBNull(_Dr.Item("cbg_name")) = True, "", _Dr.Item("cbg_name"))
                _Dr1.Item(TDT8) = IIf(IsDBNull(_Dr.Item("cbg_kode")) = True, "", _Dr.Item("cbg_kode"))
                _dtgrd5.Rows.Add(_Dr1)
            Loop
            _Dr.Close()


            sqlp = TSELECT2 & KodeCabang & TCboLokasi
            MyCom = New MySqlCommand(sqlp, c_Konek)
            _Dr = MyCom.ExecuteReader
            Do While _Dr.Read
                Dim _Dr1 As DataRow = _dtgrd.NewRow
                _Dr1.Item(TDT1) = IIf(IsDBNull(_Dr.Item("cbg_name")) = True, "", _Dr.Item("cbg_name"))
                _Dr1.Item(TDT2) = IIf(IsDBNull(_Dr.Item("cbg_kode")) = True, "", _Dr.Item("cbg_kode"))
                _dtgrd.Rows.Add(_Dr1)
            Loop
            _Dr.Close()

            ' When Ps_Group is blank, only the first TSELECT6 row is checked: a cbg_level of 3
            ' shows the Delete tool, while 1, NULL (read as 0) or no rows at all leave it as it
            ' was.
            If Ps_Group.Trim() = "" Then

                sqlp = TSELECT6
                MyCom = New MySqlCommand(sqlp, c_Konek)
                _Dr = MyCom.ExecuteReader
                Do While _Dr.Read
                    If CInt(IIf(IsDBNull(_Dr.Item(cbg_level)), 0, _Dr.Item(cbg_level))) < 2 Then
                        Exit Do
                    End If
                    TBarMgr.Tools(CButton1).SharedProps.Visible = BTrue
                    Exit Do
                Loop
                _Dr.Close()
                ' If Delete is still hidden, the connection is closed and TCbo_ke is shown, but
                ' Load still carries on with the binding below.
                If TBarMgr.Tools(CButton1).SharedProps.Visible = BFalse Then
                    c_Konek.Close()
                    Dim VB6 As DialogResult
                    VB6 = MessageBox.Show(TCbo_ke)
                End If
            End If

        Catch EX As Exception
            Dim VB6 As DialogResult
            VB6 = MessageBox.Show(TEx & EX.Message)
        End Try
        ' Runs after both the success path and the error path.
        c_Konek.Close()

        ' bind ke combo
        CboLokasi.DataSource = _dtgrd7
        ' Binding creates band columns from the table's columns, so these width lookups succeed
        ' only when TDT4 and TDT5 match column names in _dtgrd7.
        CboLokasi.DisplayLayout.Bands(0).Columns(TDT4).Width = 300
        CboLokasi.DisplayLayout.Bands(0).Columns(TDT5).Width = 200

        CBoDari.DataSource = _dtgrd5
        CBoDari.DisplayLayout.Bands(0).Columns(TDT7).Width = 300
        CBoDari.DisplayLayout.Bands(0).Columns(TDT8).Width = 200

        CBoKe.DataSource = dtgrd3
        CBoKe.DisplayLayout.Bands(0).Columns(TDT).Width = 200

        ' DropDownList limits cells in this column to the entries of CBoKe, which are the rows of
        ' dtgrd3.
        GridMasuk.DisplayLayout.Bands(0).Columns(TDT9).Style = ColumnStyle.DropDownList
        GridMasuk.DisplayLayout.Bands(0).Columns(TDT9).ValueList = CBoKe
        GridMasuk.DisplayLayout.Bands(0).Columns(TDT3).Hidden = BFalse

        ' Clears any error icons left on the form's controls.
        ErrProv.Clear()

        _kode = ""
        _noprod = ""
        _lebar = ""
        _face = ""
    End Sub

    Private Sub TBarMgr_ToolClick(ByVal _sender As Object, ByVal _e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Dispatch is by the tool's position in the Tools collection, not by its key, so
        ' reordering the tools changes which action each one runs.
        Select Case _e.Tool.Index
            Case 0
                PClear()
            Case 1
                ' An empty argument and "HAPUS" choose between the two SimpanData modes for the
                ' save and delete tools.
                SimpanData("")
            Case 2
                SimpanData("HAPUS")
            Case 3
                ' The print form gets the current TBoxCons code and Ps_ap11, and the later
                ' MdiParent assignment from ParentForm is the one in effect when Show runs.
                Dim frmcprint As FrmMskPrint = New FrmMskPrint()
                frmcprint.MdiParent = CType(Me.MdiParent, FrmMain)
                frmcprint.strcons = TBoxCons.Text
                frmcprint.intfprint = Ps_ap11
                frmcprint.MdiParent = Me.ParentForm
                frmcprint.Show()
            Case 4
                Me.Close()
        End Select
    End Sub
End Class
