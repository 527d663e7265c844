' Sets up a transaction entry form: on load it applies toolbar switches, fills a customer table
' for the combo from active ms_cus rows, and checks whether the current user has a
' supervisor-level row in userlevel. Toolbar clicks are routed by tool position to clearing,
' saving, deleting, printing or closing. The private state fields are reset both at load and by
' Pclear, so the two must be kept in step. FBrw resets the browse fields before opening a browse
' dialog and returns either the browse result or the value it was given.
Imports MySql.Data.MySqlClient
Partial Public Class FrmTT
    Inherits System.Windows.Forms.Form

    Dim WELTEVIK As New WELTEVIK
    Dim WELTEVIKUser As New WELTEVIKUser
    ' On/off of the tools, the number box's tip, the customer columns (the combo's and ms_cus's),
    ' the pieces of the customer query, the supervisor level, the messages, the delete mode and
    ' the browse keys.
    Const TFControlADD As Boolean = True, TFControlSave As Boolean = True, TFControlPrint As Boolean = True
    Const TFPlsComNo As String = "Tekan F1 untuk mencari nomor", TFKosong As String = ""
    Const TFPL As String = "NmCus", TFField As String = "KdCus", TFCusName As String = "NmCus", TFCusNo As String = "KdCus"
    Const TFCusnm As String = "cus_nama", TFCust As String = "cus_kode", TFVIEWCOST As String = "BtnSimpan"
    Const TFSlct As String = "SELECT * FROM ", TFTable As String = ".", TFWhere As String = " WHERE ", TFActive0 As String = "nonaktif=0", VBLEVELSPV As Integer = 2
    Const VBCTCENZOR As String = "User tidak mempunyai hak transaksi...", TFErn As String = "Terjadi Kesalahan : "
    Const VBC1 As String = "Apakah betul data transaksi ini akan dihapus ?", VBC3 As String = "Message", VBC4 As String = "Ubah"
    Const TFtranno As String = "tt", TFTranno0 As String = "tt"
    ''' <summary>
    ''' Every one of these fields is cleared at the start of FBrw, so any browse values they hold
    ''' only last until the next browse.
    ''' </summary>
    Dim strbrwno, str1, str2, str3, str4, str5, str6, str7, str8, str9, str10, str11, str12, str13, str14, str15 As String
    Dim kondisi As Boolean
    Dim strSelect, namadoc As String
    Dim cmddb As MySql.Data.MySqlClient.MySqlCommand
    Private strparam, strno, strcus, stroperator As String
    Private mydate As Date

    Private Sub FrmPO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WELTEVIKUser.F_frmrights(Ps_ID10, Me.Name)
        ''untuk toolbar
        TBarMgr.Tools("BtnBaru").SharedProps.Enabled = TFControlADD
        TBarMgr.Tools("BtnSimpan").SharedProps.Enabled = TFControlSave
        If Ps_ap11 = TFControlADD Then
            TBarMgr.Tools("BtnPrint").SharedProps.Enabled = TFControlPrint
        Else
            TBarMgr.Tools("BtnPrint").SharedProps.Enabled = TFControlADD
        End If
        ''untuk tips pada toolbar
        TTips.SetToolTip(TBoxNo, TFPlsComNo)
        ''Untuk Membuat Tipe
        kondisi = TFControlADD
        namadoc = "TT"
        ' The form code shown in TBoxCons is requested with the document name set just above, so
        ' namadoc must be assigned before this call.
        Dim tt As New WELTEVIKTra
        TBoxCons.Text = tt.F_formcode(namadoc)
        Dim dccus, dctk As DataColumn
        dccus = New DataColumn
        dctk = New DataColumn
        ' The column names must match TFCusNo and TFCusName, because row filling and the combo
        ' layout below look the columns up by those names.
        dccus.ColumnName = TFPL
        dctk.ColumnName = TFField
        dtcus.Columns.Add(dctk)
        dtcus.Columns.Add(dccus)
        Dim cnalamatm As New MySql.Data.MySqlClient.MySqlConnection
        cnalamatm = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cnalamatm.Open()
            ' If SvrDB_ were sales, the text would be SELECT * FROM sales.ms_cus WHERE nonaktif=0,
            ' so only customers with nonaktif equal to 0 are loaded.
            strSelect = TFSlct & SvrDB_ & TFTable & "ms_cus" & TFWhere & TFActive0
            cmddb = New MySql.Data.MySqlClient.MySqlCommand(strSelect, cnalamatm)
            Dim da4 As MySql.Data.MySqlClient.MySqlDataReader = cmddb.ExecuteReader
            Do While da4.Read()
                Dim drrol As DataRow
                drrol = dtcus.NewRow()
                ' IIf evaluates both branches, and a null column is replaced by an empty string so
                ' the DataRow never receives DBNull.
                drrol.Item(TFCusName) = IIf(IsDBNull(da4.Item(TFCusnm)) = True, "", da4.Item(TFCusnm))
                drrol.Item(TFCusNo) = IIf(IsDBNull(da4.Item(TFCust)) = True, "", da4.Item(TFCust))
                dtcus.Rows.Add(drrol)
            Loop
            da4.Close()
            If Ps_ID.Trim <> "" Then
                ' With VBLEVELSPV at 2, the query asks for a userlevel row at level 2 for this
                ' user. The user id is passed as a parameter, while the level is joined into the
                ' SQL text.
                strSelect = TFSlct & "userlevel" & TFWhere & "userid=@userid and levelid=" & VBLEVELSPV
                cmddb = New MySql.Data.MySqlClient.MySqlCommand(strSelect, cnalamatm)
                cmddb.Parameters.AddWithValue("@userid", Ps_ID)
                da4 = cmddb.ExecuteReader
                Do While da4.Read()
                    If IIf(IsDBNull(da4.Item("levelid")) = True, TFControlADD, da4.Item("levelid")) >= VBLEVELSPV Then
                        TBarMgr.Tools(TFVIEWCOST).SharedProps.Visible = TFControlADD
                    End If
                    ' Only the first returned row is checked, since the query already limits rows
                    ' to the supervisor level.
                    Exit Do
                Loop
                da4.Close()
                ' When no supervisor row made the save tool visible, the connection is closed and
                ' a message is shown, but loading continues and the form stays open.
                If TBarMgr.Tools(TFVIEWCOST).SharedProps.Visible = False Then
                    cnalamatm.Close()
                    MessageBox.Show(VBCTCENZOR)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(TFErn & ex.Message)
        End Try
        cnalamatm.Close()
        ErrProv.Clear()
        strparam = TFKosong
        strno = TFKosong
        strcus = TFKosong
        mydate = Now()
        stroperator = ""
        With CboCus
            .DataSource = dtcus
            .DisplayLayout.Bands(0).Columns(TFCusNo).Width = 120
            .DisplayLayout.Bands(0).Columns(TFCusName).Width = 250
        End With
    End Sub

    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' The action depends on the tool's position in TBarMgr, so reordering the tools changes
        ' what each click does.
        Dim index As Integer = e.Tool.Index
        Select Case index
            Case 0
                Pclear()
            Case 1
                Psimpan("")
            Case 2
                Dim confirm As Int32
                ' The second button, No, is the default, so pressing Enter does not confirm the
                ' delete.
                confirm = MessageBox.Show(VBC1, VBC3, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If confirm = DialogResult.Yes Then
                    ' The same routine as Save is used, but it gets VBC4 as its mode argument
                    ' instead of an empty string.
                    Psimpan(VBC4)
                End If
            Case 3
                ' The print form is opened as a child of the same MDI parent and receives the form
                ' code and Ps_ap11 before it is shown.
                Dim pBukti As FrmTTPrint = New FrmTTPrint
                Dim f As FrmMain = MdiParent
                pBukti.strcons = TBoxCons.Text
                pBukti.intfprint = Ps_ap11
                pBukti.MdiParent = f
                pBukti.Show()
            Case 4
                close()
        End Select
    End Sub

    ''' <summary>
    ''' Returns the form to its just-loaded state: tools are enabled, the inputs and grid rows are
    ''' cleared, and the private fields are reset the same way as at load.
    ''' </summary>
    Public Sub Pclear()
        TBarMgr.Tools("BtnBaru").SharedProps.Enabled = TFControlADD
        TBarMgr.Tools("BtnSimpan").SharedProps.Enabled = TFControlADD
        ErrProv.Clear()
        kondisi = TFControlADD
        TBoxNo.Text = ""
        DtpTgl.Value = Now()
        ' The number 1 is converted to the string "1".
        TBoxDari.Text = 1
        CboCus.Text = ""
        GridFak.Visible = TFControlADD
        strparam = TFKosong
        strno = TFKosong
        strcus = TFKosong
        mydate = Now()
        stroperator = TFKosong
        DTFak.Rows.Clear()
        TBoxNo.Focus()
    End Sub

    ''' <summary>
    ''' nilai is returned as given unless jenis matches the transaction key and strbrwno holds text
    ''' once the browse dialog has closed.
    ''' </summary>
    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        strbrwno = ""
        str1 = ""
        str2 = ""
        str3 = ""
        str4 = ""
        str5 = ""
        str6 = ""
        str7 = ""
        str8 = ""
        str9 = ""
        str10 = ""
        str11 = ""
        str12 = ""
        str13 = ""
        str14 = ""
        str15 = ""
        Dim ds As New DataSet
        Dim trs As String
        ' jenis is lowercased before the comparison, so TFtranno must be lower-case to ever
        ' match.
        trs = LCase(jenis)
        If trs = TFtranno Then
            Dim xNew As New FrmBrowse1
            xNew.strTransaksi = TFTranno0
            Dim dr As DialogResult
            dr = xNew.ShowDialog()
            ' The dialog is disposed once ShowDialog returns, so nothing may be read from xNew
            ' after this line.
            xNew.Dispose()
            ' The dialog result is ignored. If nothing was picked, nilai comes back unchanged.
            If strbrwno <> "" Then
                nilai = strbrwno
            End If
        End If
        Return nilai
    End Function
End Class
