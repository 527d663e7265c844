Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid.ColumnStyle


Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    Dim Fungsi As WELTEVIK
    Dim FUser As WELTEVIKUser
    Dim F_tra As WELTEVIKTra
    Dim Flag As Boolean
    Private c_Konek As MySqlConnection
    Dim sqlp As String
    Private MyCom As MySqlCommand
    Dim tipekoderelease As String
    Dim dtgrd3, _dtgrd7, _dtgrd5, _dtgrd As DataTable
    Dim _kode, _lebar, _face, _noprod As String
    Dim CBoKe As UltraCombo

    Private Sub FrmMsk_Activated(ByVal _sender As Object, ByVal _e As System.EventArgs) Handles Me.Activated
        TBoxNo.Focus()
    End Sub

    Private Sub FrmMsk_GotFocus(ByVal _sender As Object, ByVal _e As System.EventArgs) Handles Me.GotFocus
        ' Rights are read again each time the form gains focus, so the buttons follow the current
        ' rights. Each tool is enabled only when its right equals 1.
        FUser.F_frmrights(Flogin.KodeUser, IntFormKode)
        TBarMgr.Tools(TagLoad).SharedProps.Enabled = AksesLoad = 1
        If Flogin.Tipeuser = TLogin Then
            TBarMgr.Tools(TagTambah).SharedProps.Enabled = AksesTambah = 1
        Else
            TBarMgr.Tools(TagTambah).SharedProps.Enabled = AksesTambah = 1
        End If
    End Sub

    Private Sub FrmMsk_Load(ByVal _sender As Object, ByVal _e As System.EventArgs) Handles MyBase.Load
        FUser.F_frmrights(Flogin.KodeUser, IntFormKode)
        TBarMgr.Tools(TagLoad).SharedProps.Enabled = AksesLoad = 1
        If Flogin.Tipeuser = TLogin Then
            TBarMgr.Tools(TagTambah).SharedProps.Enabled = AksesTambah = 1
        Else
            TBarMgr.Tools(TagTambah).SharedProps.Enabled = AksesTambah = 1
        End If
        TTips.SetToolTip(TBoxNo, Ttext25)
        ' Flag is true only when the load right equals 1.
        Flag = AksesLoad = 1
        tipekoderelease = Tnorelease

        TBoxCons.Text = F_tra.F_formcode(tipekoderelease)
        TBoxCons1.Text = F_tra.F_formcode(Ttext26)

        ' Separate DataColumn objects are needed even where names repeat, since a column can
        ' belong to only one DataTable.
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

        _Dtcol4.DataType = System.Type.GetType(TCombo1)
        _Dtcol6.ColumnName = TCombo5
        _Dtcol5.ColumnName = TCombo7
        _Dtcol8.ColumnName = TCombo5
        _Dtcol7.ColumnName = TCombo7

        ' New rows in dtgrd3 get koderepair in this column unless set otherwise.
        _Dtcol4.DefaultValue = koderepair

        _dtgrd7.Columns.Add(_Dtcol1)
        _dtgrd7.Columns.Add(_Dtcol2)

        dtgrd3.Columns.Add(_Dtcol3)
        dtgrd3.Columns.Add(_Dtcol4)

        _dtgrd5.Columns.Add(_Dtcol5)
        _dtgrd5.Columns.Add(_Dtcol6)

        _dtgrd.Columns.Add(_Dtcol7)
        _dtgrd.Columns.Add(_Dtcol8)

        ' The connection is opened once and serves every query below. Each reader is closed before
        ' the next ExecuteReader, because a MySqlConnection allows only one open reader at a time.
        c_Konek = Fungsi.F_con(MyServer, MyUserID, MyPassword, MyDatabase)
        Try
            c_Konek.Open()
            sqlp = TSELECT & Flogin.Cabang & TCboLokasi
            MyCom = New MySqlCommand(sqlp, c_Konek)
            Dim _Dr As MySqlDataReader = MyCom.ExecuteReader
            Do While _Dr.Read
                Dim _Dr1 As DataRow = _dtgrd7.NewRow
                ' Null fields are stored as empty strings, so the pick lists never hold DBNull.
                _Dr1.Item(TDT4) = IIf(IsDBNull(_Dr.Item("cbg_name")) = True, "", _Dr.Item("cbg_name"))
                _Dr1.Item(TDT5) = IIf(IsDBNull(_Dr.Item("cbg_kode")) = True, "", _Dr.Item("cbg_kode"))
                _dtgrd7.Rows.Add(_Dr1)

            Loop
            _Dr.Close()

            sqlp = TCbo_dari & Flogin.Cabang & TCboLokasi

            MyCom = New MySqlCommand(sqlp, c_Konek)
            _Dr = MyCom.ExecuteReader
            Do While _Dr.Read
                Dim _Dr1 As DataRow = _dtgrd5.NewRow
                _Dr1.Item(TDT7) = IIf(IsDBNull(_Dr.Item("cbg_name")) = True, "", _Dr.Item("cbg_name"))
                _Dr1.Item(TDT8) = IIf(IsDBNull(_Dr.Item("cbg_kode")) = True, "", _Dr.Item("cbg_kode"))
                _dtgrd5.Rows.Add(_Dr1)
            Loop
            _Dr.Close()


            sqlp = TSELECT2 & Flogin.Cabang & TCboLokasi
            MyCom = New MySqlCommand(sqlp, c_Konek)
            _Dr = MyCom.ExecuteReader
            Do While _Dr.Read
                Dim _Dr1 As DataRow = _dtgrd.NewRow
                _Dr1.Item(TDT1) = IIf(IsDBNull(_Dr.Item("cbg_name")) = True, "", _Dr.Item("cbg_name"))
                _Dr1.Item(TDT2) = IIf(IsDBNull(_Dr.Item("cbg_kode")) = True, "", _Dr.Item("cbg_kode"))
                _dtgrd.Rows.Add(_Dr1)
            Loop
            _Dr.Close()

            If Flogin.Tpe.Trim() = "" Then

                ' Only the first row is examined. The button is shown when its level is 2 or more,
                ' and a null level counts as 0. The loop exits after one row either way.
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
                ' With the button still hidden, the connection is closed and a message shown, but
                ' loading goes on to bind the lists.
                If TBarMgr.Tools(CButton1).SharedProps.Visible = BFalse Then
                    c_Konek.Close()
                    Dim VB6 As DialogResult
                    VB6 = MessageBox.Show(TCbo_ke)
                End If
            End If

        Catch EX As Exception
            ' Any failure only shows the message. Binding below still runs with whatever rows were
            ' read.
            Dim VB6 As DialogResult
            VB6 = MessageBox.Show(TEx & EX.Message)
        End Try
        c_Konek.Close()

        ' bind ke combo
        CboLokasi.DataSource = _dtgrd7
        ' TDT4 and TDT5 must match column names of _dtgrd7 for these band lookups.
        CboLokasi.DisplayLayout.Bands(0).Columns(TDT4).Width = 300
        CboLokasi.DisplayLayout.Bands(0).Columns(TDT5).Width = 200

        CBoDari.DataSource = _dtgrd5
        CBoDari.DisplayLayout.Bands(0).Columns(TDT7).Width = 300
        CBoDari.DisplayLayout.Bands(0).Columns(TDT8).Width = 200

        CBoKe.DataSource = dtgrd3
        CBoKe.DisplayLayout.Bands(0).Columns(TDT).Width = 200

        GridMasuk.DisplayLayout.Bands(0).Columns(TDT9).Style = ColumnStyle.DropDownList
        ' CBoKe becomes the value list for TDT9 cells, so those cells can only take rows from
        ' dtgrd3.
        GridMasuk.DisplayLayout.Bands(0).Columns(TDT9).ValueList = CBoKe
        GridMasuk.DisplayLayout.Bands(0).Columns(TDT3).Hidden = BFalse

        ErrProv.Clear()

        ' Working fields start empty for a fresh entry.
        _kode = ""
        _noprod = ""
        _lebar = ""
        _face = ""
    End Sub

    Private Sub TBarMgr_ToolClick(ByVal _sender As Object, ByVal _e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Actions are picked by tool position, not key, so reordering the toolbar tools changes
        ' what each button does.
        Select Case _e.Tool.Index
            Case 0
                PClear()
            Case 1
                SimpanBukti("")
            Case 2
                SimpanBukti(Ttext19)
            Case 3
                Dim frmcprint As FrmMskPrint = New FrmMskPrint()
                frmcprint.MdiParent = CType(Me.MdiParent, FrmMain)
                frmcprint.strcons = TBoxCons.Text
                ' The print view gets the current document number and the user's print right.
                frmcprint.intfprint = AksesPrint
                frmcprint.MdiParent = Me.ParentForm
                frmcprint.Show()
            Case 4
                Me.Close()
        End Select
    End Sub
End Class
