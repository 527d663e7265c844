' Sets up and runs a form that settles customer invoices against the MySQL database. On load it
' checks the user's rights, enables toolbar buttons to match and fills the customer combo with
' customers whose sales orders still carry a balance. The toolbar click handler sends each button
' to clearing, saving, deleting, printing or closing; save and delete both go through simpan_data,
' told apart by their argument. Pclear returns the inputs and the tmp fields to the same state
' Load leaves them in. FBrw opens a browse dialog and returns the number it chose.
Imports MySql.Data.MySqlClient

Partial Public Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    Dim pEvent As Boolean
    Dim sqlstr, Tracode As String
    Dim DtCus As New DataTable
    ''' <summary>
    ''' Working copies of the current transaction, blanked both by Load and by Pclear.
    ''' </summary>
    Dim tmpkdcus, tmpstatus, tmpno, tmpcons As String
    Dim tmptgl As DateTime
    Dim tmpjumlah As Decimal
    ' The number box's tip, the form code's name, today (for the customers owing) and what the
    ' browse dialog leaves.
    Dim msgtru As String = "Tekan F1 untuk mencari nomor", frmmsg As String = "Pelunasan Faktur"
    Dim curdate As String = Now.ToString("yyyy-MM-dd")
    ''' <summary>
    ''' Holders for a browse dialog's result; FBrw blanks them all before each dialog so no earlier
    ''' result carries over.
    ''' </summary>
    Dim strno, strtgl, strtgl1, strtgl2, strcus, struang, srtpajak, strbayar, strpiutg, strpor, Strpot1, strpoth, strpot2, strdisc, strtotal As String

    Private Sub FrmPerlunasanFaktur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        User.F_frmrights(Ps_ID10, Me.Text)
        TbarM.Tools("BtnSave").SharedProps.Enabled = True
        TbarM.Tools("BtnDel").SharedProps.Enabled = False
        ' Print is enabled only when Ps_ap11 equals 1, and the same value is passed on to the
        ' print form.
        If Ps_ap11 = 1 Then
            TbarM.Tools("BtnPrint").SharedProps.Enabled = True
        Else
            TbarM.Tools("BtnPrint").SharedProps.Enabled = False
        End If

        TTips.SetToolTip(TBoxNo, msgtru)

        pEvent = True

        Tracode = frmmsg
        Dim Tra As New WELTEVIKTra
        TBoxCons.Text = Tra.F_formcode(Tracode)

        ' "kode" is added before "nama", so column 0 holds the customer code and column 1 the
        ' name; the combo layout relies on this order.
        Dim kodeCon As New DataColumn
        Dim nameCon As New DataColumn
        kodeCon.ColumnName = "nama"
        nameCon.ColumnName = "kode"
        DtCus.Columns.Add(nameCon)
        DtCus.Columns.Add(kodeCon)

        Dim cnn_Cus As New MySqlConnection
        cnn_Cus = cls.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cnn_Cus.Open()
            '.1 Customer name
            sqlstr = "SELECT distinct(th_jualso.Jso_custcode), customer.cus_name " & _
                     "FROM th_jualso " & _
                     "INNER JOIN customer ON th_jualso.Jso_custcode = customer.cus_code " & _
                     "WHERE th_jualso.Jso_balance <> '0.00' AND th_jualso.Jso_paydate <= @paydate " & _
                     "ORDER BY th_jualso.Jso_custcode ASC;"
            cmd = New MySqlCommand(sqlstr, cnn_Cus)
            cmd.Parameters.AddWithValue("@paydate", curdate & "%")
            Dim Drd As MySqlDataReader
            Drd = cmd.ExecuteReader()
            Do While Drd.Read()
                Dim row As DataRow = DtCus.NewRow()
                ' A DBNull code or name is stored as an empty string, so the combo never shows
                ' DBNull.
                row.Item(0) = IIf(IsDBNull(Drd!Jso_custcode), "", Drd!Jso_custcode)
                row.Item(1) = IIf(IsDBNull(Drd!cus_name), "", Drd!cus_name)
                DtCus.Rows.Add(row)
            Loop
            Drd.Close()

            ' With a blank Ps_ID only the first posisigrp row is read: a null idxgrp counts as 0,
            ' so idxgrp 1 keeps Save visible while idxgrp 3 hides it and warns the user.
            If Ps_ID.Trim = "" Then
                sqlstr = "select * from posisigrp where posisi = ''"
                cmd = New MySqlCommand(sqlstr, cnn_Cus)
                Drd = cmd.ExecuteReader()
                Do While Drd.Read()
                    If CInt(IIf(IsDBNull(Drd("idxgrp")), 0, Drd("idxgrp"))) < 2 Then
                        Exit Do
                    Else
                        TbarM.Tools("BtnSave").SharedProps.Visible = False
                    End If
                    Exit Do
                Loop
                Drd.Close()
                If TbarM.Tools("BtnSave").SharedProps.Visible = False Then
                    cnn_Cus.Close()
                    MessageBox.Show("User tidak mempunyai hak transaksi...")
                End If
            End If
        Catch ex As Exception
            Dim msg As DialogResult
            msg = MessageBox.Show("Terjadi Kesalahan : " & ex.Message)
        End Try
        ' Runs after both success and failure, so the connection is closed even when a query
        ' throws.
        cnn_Cus.Close()

        ErrProv.Clear()

        'initialisasi private variable
        tmpkdcus = ""
        tmpstatus = ""
        tmpno = ""
        tmptgl = Now
        tmpjumlah = Nothing
        tmpcons = ""

        'atur kolom grid
        CboCus.DataSource = DtCus
        ' Width 0 hides the code column, leaving only the name visible.
        CboCus.DisplayLayout.Bands(0).Columns(0).Width = 0
        CboCus.DisplayLayout.Bands(0).Columns(1).Width = 100

    End Sub

    Private Sub TbarM_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TbarM.ToolClick
        ' Cases go by the tool's position in the toolbar, so reordering tools changes which action
        ' each button runs.
        Select Case e.Tool.Index
            Case 0
                Pclear()
            Case 1
                simpan_data("")
            Case 2
                ' Button2 (No) is the default, so pressing Enter does not delete; only Yes calls
                ' simpan_data with "postdel".
                If MessageBox.Show("apakah betul data transaksi ini akan dihapus ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    simpan_data("postdel")
                End If
            Case 3
                Dim frmPrint As New FrmPerlunasanFakturPrint
                ' The print form opens as an MDI child of this form's own parent.
                Dim frmParent As FrmMain = Me.MdiParent
                frmPrint.strcons = TBoxCons.Text
                frmPrint.intfprint = Ps_ap11  'get usertype
                frmPrint.MdiParent = frmParent
                frmPrint.Show()
            Case 4
                Me.Close()

        End Select
    End Sub
    ''' <summary>
    ''' Resets inputs and buttons like Load does, but keeps the customer list and empties DtAr's
    ''' rows.
    ''' </summary>
    Sub Pclear()
        TbarM.Tools("BtnSave").SharedProps.Enabled = True
        TbarM.Tools("BtnDel").SharedProps.Enabled = False
        ErrProv.Clear()
        pEvent = True
        TBoxNo.Text = ""
        DTPTgl.Value = Now
        TBoxRem.Text = ""

        CboCus.Text = ""

        CEdtBayar.Value = 0

        GrdAR.Visible = True
        CEdtBayar.Enabled = True


        'initialisasi private variable
        tmpkdcus = ""
        tmpstatus = ""
        tmpno = ""
        tmptgl = Now
        tmpjumlah = Nothing
        tmpcons = ""


        DtAr.Rows.Clear()

        TBoxNo.Focus()

    End Sub
    ''' <summary>
    ''' Returns the browse dialog's number if it set one, otherwise returns nilai as given.
    ''' </summary>
    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        'jenis = Nama form yg akan dibuka
        'nilai = nomor transaksi
        strno = ""
        strtgl = ""
        strtgl1 = ""
        strtgl2 = ""
        strcus = ""
        struang = ""
        srtpajak = ""
        strbayar = ""
        strpiutg = ""
        strpor = ""
        Strpot1 = ""
        strpoth = ""
        strpot2 = ""
        strdisc = ""
        strtotal = ""

        Dim Ds As New DataSet
        ' The match ignores case, and any other form name returns nilai unchanged without opening
        ' a dialog.
        Select Case LCase(jenis)
            Case "t_beli"
                Dim vbro As New FrmBrowse1
                vbro.strtransaksi = "BINV"
                Dim myResult As DialogResult
                myResult = vbro.ShowDialog()
                vbro.Dispose()
                ' strno was blanked above, so a non-empty value here can only have been set while
                ' the dialog was open.
                If strno <> "" Then nilai = strno
        End Select
        Return nilai

    End Function

End Class
