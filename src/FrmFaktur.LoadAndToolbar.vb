' Fills a branch table from the database and binds it to the customer combo when the form loads,
' sets which toolbar commands are enabled, and can hide the edit command after reading the setup
' table. Toolbar clicks are routed by each tool's position to clearing, saving, deleting, printing
' or closing. PClear resets the entry controls and the form-level working fields that the rest of
' the class shares.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmFaktur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True on load and False by PClear.
    ''' </summary>
    Dim StatAdd As Boolean
    Dim con As MySqlConnection
    Dim sql As String
    Dim cmd As MySqlCommand

    Dim strstp As String
    ''' <summary>
    ''' Columns are added in the load handler, so this table is built once for each form instance.
    ''' </summary>
    Dim DTCus As New DataTable
    Dim strcus As String
    Dim strbrg As String

    Dim stritem As String
    Dim stritembrg As String
    Dim stritemqty As String
    Dim strtgl As String
    Dim curtot As Decimal
    Dim curqty As Decimal
    Dim curhrg As Decimal
    Dim intno As Integer
    Dim introw As Integer
    Dim intps As Integer

    Private Sub FrmFaktur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WELTEVIKUser.F_frmrights(Ps_ID10, "FrmFaktur")

        ' Edit stays enabled for every user; delete is enabled only when Ps_ap11 equals ADM.
        TBarMgr.Tools("CmdUbah").SharedProps.Enabled = 1
        If Ps_ap11 = ADM Then
            TBarMgr.Tools("CmdHapus").SharedProps.Enabled = 1
        Else
            TBarMgr.Tools("CmdHapus").SharedProps.Enabled = 0
        End If

        TTips.SetToolTip(TBoxNo, "Tekan F1 Untuk Bantuan")
        StatAdd = True

        strstp = "Selamat Datang"

        TBoxCons.Text = WELTEVIKTra.F_formcode(strstp)

        ErrProv.Clear()

        'fill dtgrid
        '   di row header
        Dim dCusCode As New DataColumn
        Dim dCusName As New DataColumn
        Dim dCusStp As New DataColumn
        Dim dCons As New DataColumn

        dCusCode.ColumnName = "kode"
        dCusName.ColumnName = "nama"
        dCusStp.ColumnName = "stp"
        dCons.Caption = ""

        ' The order the columns are added in (nama, kode, stp) is the order the combo shows them;
        ' the widths below look them up by name.
        DTCus.Columns.Add(dCusName)
        DTCus.Columns.Add(dCusCode)
        DTCus.Columns.Add(dCusStp)
        '   end di row header

        con = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            '   Database is open
            con.Open()

            ' Every branch is read in kdcabang order; a null code or name becomes an empty string
            ' and a null stp becomes 1.
            sql = "SELECT * FROM " & SvrDB_ & ".kpgcabang ORDER BY kdcabang ASC"
            cmd = New MySqlCommand(sql, con)

            Dim dtr As MySqlDataReader = cmd.ExecuteReader

            Dim rowCust As DataRow

            While dtr.Read
                rowCust = DTCus.NewRow
                rowCust.Item("kode") = IIf(IsDBNull(dtr.Item("kdcabang")), "", dtr.Item("kdcabang"))
                rowCust.Item("nama") = IIf(IsDBNull(dtr.Item("nmcabang")), "", dtr.Item("nmcabang"))
                rowCust.Item("stp") = IIf(IsDBNull(dtr.Item("stp")), 1, dtr.Item("stp"))
                DTCus.Rows.Add(rowCust)
            End While

            dtr.Close()

            ' The setup check runs only when KodeCabang is blank.
            If KodeCabang.Trim = "" Then
                sql = "SELECT * FROM kpgsetup"
                cmd = New MySqlCommand(sql, con)

                dtr = cmd.ExecuteReader

                ' Only the first setup row is examined, with a null lm counted as 1: lm 1 leaves
                ' edit visible, while lm 3 hides CmdUbah.
                While dtr.Read()
                    If CInt(IIf(IsDBNull(dtr.Item("lm")), 1, dtr.Item("lm"))) < 2 Then
                        Exit While
                    End If
                    TBarMgr.Tools("CmdUbah").SharedProps.Visible = 0
                    Exit While
                End While

                dtr.Close()

                ' Whether CmdUbah is visible is the only signal that the setup check hid edit; the
                ' connection is closed before the message is shown.
                If TBarMgr.Tools("CmdUbah").SharedProps.Visible = 0 Then
                    con.Close()
                    Dim diares As DialogResult = MessageBox.Show("Anda tidak bisa mengentry pada lokasi selain kantor pusat")
                End If

            End If
        Catch ex As Exception
            ' Any failure while opening or reading shows the exception text, and loading carries
            ' on with whatever rows were read.
            Dim diares As DialogResult = MessageBox.Show("Error while Add Data " & ex.Message)
        End Try
        '   Database is closed
        con.Close()


        stritem = ""
        strcus = ""
        strtgl = ""
        strbrg = ""
        stritembrg = ""

        intno = 0
        introw = 0
        intps = 0

        CboCus.DataSource = DTCus

        CboCus.DisplayLayout.Bands(0).Columns("kode").Width = 70
        CboCus.DisplayLayout.Bands(0).Columns("nama").Width = 175
        CboCus.DisplayLayout.Bands(0).Columns("stp").Width = 70
    End Sub

    Private Sub TBarMgr_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Actions are chosen by tool index, so reordering the tools changes which action runs.
        Select Case e.Tool.Index
            Case 0
                Call PClear()
            Case 1
                Call SimpanA("")
            Case 2
                Call SimpanA("Delete")
            Case 3
                ' The parent set in the initializer is replaced by ParentForm below; the last
                ' assignment is the one that takes effect.
                Dim frmNew As New FrmFakturPrint With {.MdiParent = CType(MdiParent, FrmMain)}
                frmNew.strcons = TBoxCons.Text
                frmNew.intfprint = Ps_ap11
                frmNew.MdiParent = ParentForm
                frmNew.Show()

            Case 4
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Unlike load, this disables delete for every role, while edit is enabled again.
    ''' </summary>
    Sub PClear()
        TBarMgr.Tools("CmdUbah").SharedProps.Enabled = 1
        TBarMgr.Tools("CmdHapus").SharedProps.Enabled = False

        ErrProv.Clear()
        StatAdd = False
        DTFak.Rows.Clear()
        TBoxNo.Text = ""
        DtpTgl.Value = Now
        TBoxKet.Text = ""
        CboCus.Text = ""

        CEdtTotal.Value = 0
        CEdtDisc.Value = 0
        CEdtDiscA.Value = 0
        CEdtGTotal.Value = 0
        CEdtPPN.Value = 0
        CEdtPPNB.Value = 0
        CEdtBayar.Value = 0
        intps = 0

        'di variable di isi baik
        strcus = ""
        stritem = ""
        strtgl = ""
        curtot = 0
        curqty = 0
        curhrg = 0
        strbrg = ""
        stritembrg = ""
        stritemqty = ""
        intno = 0
        introw = 0

        CboCus.Enabled = 1
        ' Turns off row selectors on the item grid after its rows are cleared.
        GridFak.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False

        TBoxNo.Focus()
    End Sub

End Class
