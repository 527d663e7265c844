' Runs a data-entry form whose grid is backed by DTSM and whose toolbar actions are picked by tool
' index. On load it reads rights and fills the type combo from the jenisservis table. For a blank
' Ps_ID or a non-root login, it checks lokasiservis for an IDUser of at least 1 to show the New
' tool, and closes the form if New stays hidden. GotFocus resets Edit and Delete each time focus
' returns, and PClear blanks the controls and shared string fields for the next record.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    Dim WELTEVIK As New WELTEVIK, WELTEVIKUser As New WELTEVIKUser, WELTEVIKTra As New WELTEVIKTra
    Dim BolAddGrid As Boolean
    Dim ConDB As MySqlConnection
    Dim Query As String
    Dim CmdDB As MySqlCommand
    Dim Kode1 As String
    Dim DtLokasi1 As New DataTable
    Dim DtLokasi As New DataTable
    Dim strlokasino, strdo, strdotergrid, LKSi As String
    Dim strnama, strnamalks As String
    Dim CboNo As New Infragistics.Win.UltraWinGrid.UltraCombo
    Dim WELTEVIK_TRUE As Boolean = True, WELTEVIK_FALSE As Boolean = False
    Dim WELTEVIK_EmptyString As String = "", WELTEVIK_EmptyNumber As Integer = 0, WELTEVIK_ROOT_NAME As String = "root"
    ''' <summary>
    ''' mPerson_New and mPerson_Cancel both hold "Baru", and mPerson_Save and mPerson_Edit both hold
    ''' "Simpan", so each pair addresses one toolbar tool: enabling Cancel enables New.
    ''' </summary>
    Dim mPerson_New As String = "Baru", mPerson_Cancel As String = "Baru", mPerson_Save As String = "Simpan", mPerson_Edit As String = "Simpan", mPerson_Delete As String = "Hapus"
    Dim TabJenisServis As String = "jenisservis", TabLokasiServis As String = "lokasiservis"

    ''' <summary>
    ''' Rights are applied again every time the form regains focus. Edit is always enabled, and
    ''' Delete only when the login equals WELTEVIK_ROOT_NAME.
    ''' </summary>
    Private Sub FrmSM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        WELTEVIKUser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(mPerson_Edit).SharedProps.Enabled = WELTEVIK_TRUE
        If Ps_User = WELTEVIK_ROOT_NAME Then
            TBarMgr.Tools(mPerson_Delete).SharedProps.Enabled = WELTEVIK_TRUE
        Else
            TBarMgr.Tools(mPerson_Delete).SharedProps.Enabled = WELTEVIK_FALSE
        End If

    End Sub

    Private Sub FrmSM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WELTEVIKUser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(mPerson_Cancel).SharedProps.Enabled = WELTEVIK_TRUE
        If Ps_User = WELTEVIK_ROOT_NAME Then
            TBarMgr.Tools(mPerson_Delete).SharedProps.Enabled = WELTEVIK_TRUE
        Else
            TBarMgr.Tools(mPerson_Delete).SharedProps.Enabled = WELTEVIK_FALSE
        End If
        TTips.SetToolTip(TBoxNo, "ENTER For Browse No. or ESC for Cancel")
        BolAddGrid = WELTEVIK_FALSE
        Kode1 = "SM"
        TBoxCons.Text = WELTEVIKTra.F_formcode(Kode1)
        TBoxCons1.Text = WELTEVIKTra.F_formcode("SPK")
        ' DtLokasi gets two text columns that both receive the type name. DtLokasi1 gets a code
        ' column and a Boolean TlokN that starts False on each new row. The combos below look
        ' these columns up by name, so they must exist first.
        Dim TloC As New DataColumn
        Dim TloN As New DataColumn
        Dim TlokC As New DataColumn
        Dim TlokN As New DataColumn
        TloN.ColumnName = "TloN"
        TloC.ColumnName = "TloC"
        TlokC.ColumnName = "TlokC"
        TlokN.ColumnName = "TlokN"
        TlokN.DataType = System.Type.[GetType]("System.Boolean")
        TlokN.DefaultValue = WELTEVIK_FALSE
        DtLokasi.Columns.Add(TloC)
        DtLokasi.Columns.Add(TloN)

        DtLokasi1.Columns.Add(TlokC)
        DtLokasi1.Columns.Add(TlokN)


        ConDB = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Dim DR As MySqlDataReader
            ConDB.Open()
            'Jenis Servis
            Query = "SELECT * from " & TabJenisServis & ""
            CmdDB = New MySqlCommand(Query, ConDB)
            DR = CmdDB.ExecuteReader
            While DR.Read
                Dim NewRowTo As DataRow
                NewRowTo = DtLokasi.NewRow()
                ' A null NamaJenisServis becomes an empty string, so every row read still adds a
                ' combo entry with the same value as code and display text.
                NewRowTo("TloC") = IIf(IsDBNull(DR("NamaJenisServis")) = True, "", DR("NamaJenisServis"))
                NewRowTo("TloN") = IIf(IsDBNull(DR("NamaJenisServis")) = True, "", DR("NamaJenisServis"))
                DtLokasi.Rows.Add(NewRowTo)
            End While
            DR.Close()
            ' This comparison trims and lower-cases the login, while the Delete rule compares
            ' Ps_User to WELTEVIK_ROOT_NAME exactly. So a login such as "Root" skips this check
            ' yet still has Delete disabled.
            If Ps_ID.Trim = "" Or Ps_User.ToLower.Trim <> "root" Then
                Query = "SELECT * From " & TabLokasiServis
                CmdDB = New MySqlCommand(Query, ConDB)
                DR = CmdDB.ExecuteReader
                'Lokasi Servis
                While DR.Read
                    ' Only the first row decides. A null IDUser falls back to WELTEVIK_FALSE before
                    ' CInt, and a value below 1 leaves the New tool as it was.
                    If CInt(IIf(IsDBNull(DR("IDUser")) = True, WELTEVIK_FALSE, DR("IDUser"))) < 1 Then Exit While
                    TBarMgr.Tools(mPerson_New).SharedProps.Visible = WELTEVIK_TRUE
                    Exit While
                End While
                DR.Close()
                ' If New is still hidden, the connection is closed, "No Rights" shown and the form
                ' closes.
                If TBarMgr.Tools(mPerson_New).SharedProps.Visible = WELTEVIK_FALSE Then
                    ConDB.Close()
                    MessageBox.Show("No Rights")
                    Me.Close()
                    ' Leaving here skips the combo binding and the close after the Try, which is
                    ' why the connection is closed just above.
                    Exit Sub
                End If
            End If
        Catch SMExc As Exception
            ' A failure in either query is only reported with the F_GetDtLokasi prefix. Loading
            ' continues with the rows already added, and the connection is closed after the Try.
            MessageBox.Show("F_GetDtLokasi " & SMExc.Message)
        End Try
        ConDB.Close()

        ' CboNo is bound to DtLokasi1, which nothing here fills, and serves as the drop-down value
        ' list for the grid's KodeJs column; band 0 is the top-level band.
        CboLokasi.DataSource = DtLokasi
        CboLokasi.DisplayLayout.Bands(WELTEVIK_EmptyNumber).Columns("TloN").Width = 300

        CboNo.DataSource = DtLokasi1
        CboNo.DisplayLayout.Bands(WELTEVIK_EmptyNumber).Columns("TlokN").Width = 300

        GridSM.DisplayLayout.Bands(WELTEVIK_EmptyNumber).Columns("KodeJs").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDown
        GridSM.DisplayLayout.Bands(WELTEVIK_EmptyNumber).Columns("KodeJs").ValueList = CboNo

        ErrProv.Clear()
        strdotergrid = WELTEVIK_EmptyString
        strlokasino = WELTEVIK_EmptyString
        strnama = WELTEVIK_EmptyString
        ' CStr of False yields "False", so LKSi starts as that text.
        LKSi = CStr(WELTEVIK_FALSE)
        strdo = "SPK"
    End Sub

    ''' <summary>
    ''' The action depends on the tool's position in the collection, not its key, so reordering
    ''' tools changes what runs. Index 2 reuses Simpan with "Delete" as its argument.
    ''' </summary>
    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        Select Case e.Tool.Index
            Case 0
                PClear()
            Case 1
                Simpan("")
            Case 2
                Simpan("Delete")
            Case 3
                ' DirectCast needs the MDI parent to be a FrmMain or Nothing. The print form
                ' receives the current TBoxCons text and Ps_ap11.
                Dim FrmSMPrint As New FrmSMPrint, F As FrmMain = DirectCast(Me.MdiParent, FrmMain)
                FrmSMPrint.strcons = TBoxCons.Text
                FrmSMPrint.intfprint = Ps_ap11
                FrmSMPrint.MdiParent = F
                FrmSMPrint.Show()
            Case 4
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Enables Save and New and empties DTSM so the grid clears. The type resets to "SPK" and the
    ''' date to now. strdo is blanked here, unlike FrmSM_Load which sets it to "SPK", and LKSi is
    ''' left unchanged.
    ''' </summary>
    Public Sub PClear()
        TBarMgr.Tools(mPerson_Save).SharedProps.Enabled = WELTEVIK_TRUE
        TBarMgr.Tools(mPerson_Cancel).SharedProps.Enabled = WELTEVIK_TRUE
        ErrProv.Clear()
        BolAddGrid = WELTEVIK_FALSE
        DTSM.Rows.Clear()
        CBoJenis.Enabled = WELTEVIK_TRUE
        CboLokasi.Enabled = WELTEVIK_TRUE
        TBoxSPK.Enabled = WELTEVIK_TRUE
        Label3.Visible = WELTEVIK_TRUE
        TBoxCons1.Visible = WELTEVIK_TRUE
        TBoxSPK.Visible = WELTEVIK_TRUE
        TBoxNo.Text = WELTEVIK_EmptyString
        DtpTgl.Value = Now()
        CBoJenis.Text = "SPK"
        CboLokasi.Text = WELTEVIK_EmptyString
        TBoxSPK.Text = WELTEVIK_EmptyString
        TBoxKet.Text = WELTEVIK_EmptyString
        strdo = WELTEVIK_EmptyString
        strdotergrid = WELTEVIK_EmptyString
        strnama = WELTEVIK_EmptyString
        strnamalks = WELTEVIK_EmptyString
        strlokasino = WELTEVIK_EmptyString
        GridSM.DisplayLayout.Bands(WELTEVIK_EmptyNumber).Override.RowSelectors = WELTEVIK_TRUE
        TBoxNo.Focus()
    End Sub

End Class
