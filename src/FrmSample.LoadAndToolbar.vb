' Sets up the sample form and routes its toolbar clicks. On load and on focus it applies form
' rights and enables the search and print tools. Load then fills the customer combo from
' tcustomerdetail, checks branch access through tuserplant, and resets the working fields. Option
' Compare Text makes the `<>` string test below ignore case, so a lowercased branch code still
' equals "PAS".
Option Compare Text

Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    Private VarMgr As New WELTEVIK
    Private UserMgr As New WELTEVIKUser

    Private flgfullakses As Boolean

    ''' <summary>
    ''' Load opens this connection only for its two queries and closes it before the combo is bound.
    ''' </summary>
    Dim m_varconn As MySqlConnection
    Dim strtrans As String
    Dim cmdsql As MySqlCommand
    ''' <summary>
    ''' Holds customers with name in column 0 and code in column 1, the order the load adds them.
    ''' </summary>
    Dim dtcustomer As New DataTable

    ''' <summary>
    ''' Load resets each of these working fields to "", 0 or the current time.
    ''' </summary>
    Dim masterproduk As String
    Dim master1 As String
    Dim kodebarang As String
    Dim dodomfg As String
    Dim slomfg As String
    Dim kodecustomer As String
    Dim kodedputt As String
    Dim kodematerial As String
    Dim CB1 As String
    Dim CB2 As String
    Dim CB3 As String
    Dim CB4 As String
    Dim CB5 As String
    Dim tdate As DateTime
    Dim estdate As DateTime
    Dim sampleid As Integer
    Dim approve1 As Integer
    Dim approve2 As Integer
    Dim approve3 As Integer
    Dim userCetak As Integer
    Dim UserCrt As Integer
    Dim userupd As Integer
    Dim userdel As Integer
    Dim CB6 As Integer
    Dim CB7 As Integer
    Dim CB8 As Integer
    Dim CB9 As Integer
    Dim CB10 As Integer
    Dim CB11 As Integer
    Dim CB12 As Integer
    Dim CB13 As Integer
    Dim CB14 As Integer
    Dim CB15 As Integer
    Dim CB16 As Integer
    Dim CB17 As Integer
    Dim CB18 As Integer

    ''' <summary>
    ''' Puts the cursor in TBoxNo every time the form is activated, not only the first time.
    ''' </summary>
    Private Sub Form_Activated(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles Me.Activated
        Me.TBoxNo.Select()
    End Sub

    ''' <summary>
    ''' Applies the same rights and tool states as load, so they are refreshed whenever the form
    ''' regains focus.
    ''' </summary>
    Private Sub Form_GotFocus(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles Me.GotFocus
        UserMgr.F_frmrights(Ps_ID10, "tambahan")
        ' Tools(3) (print) is always enabled. Tools(2) (search by form code) is enabled only for
        ' Ps_ap11 = 1.
        Me.TBarMgr.Tools(3).SharedProps.Enabled = True
        If Ps_ap11 = 1 Then                                                'untuk superuser
            Me.TBarMgr.Tools(2).SharedProps.Enabled = True
        Else
            Me.TBarMgr.Tools(2).SharedProps.Enabled = False
        End If
    End Sub

#Region "Form Load"

    Private Sub FrmSample_Load(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load

        UserMgr.F_frmrights(Ps_ID10, "tambahan")
        Me.TBarMgr.Tools(3).SharedProps.Enabled = True
        If Ps_ap11 = 1 Then                                                'untuk superuser
            Me.TBarMgr.Tools(2).SharedProps.Enabled = True
        Else
            Me.TBarMgr.Tools(2).SharedProps.Enabled = False
        End If

        Me.TTips.SetToolTip(Me.TBoxNo, "Tekan F9 untuk mencari No.")
        Me.TTips.SetToolTip(Me.CboCus, "Tekan F9 untuk mencari Customer.")

        ' Load sets this flag to False every time.
        Me.flgfullakses = False
        strtrans = "Sample"

        Dim fmc As WELTEVIKTra = New WELTEVIKTra
        ' The form code shown in TBoxCons is later passed to the print form.
        Me.TBoxCons.Text = fmc.F_formcode(strtrans)

        Dim rowcustomer, rowproduk As DataColumn
        rowcustomer = New DataColumn
        rowproduk = New DataColumn
        rowcustomer.Caption = "kode_customer"
        rowproduk.Caption = "Customer"
        rowcustomer.ColumnName = "kode"
        rowproduk.ColumnName = "nama"
        ' The name column is added before the code column, so the reader below fills index 0 with
        ' cusname and index 1 with cuskode.
        Me.dtcustomer.Columns.Add(rowproduk)
        Me.dtcustomer.Columns.Add(rowcustomer)

        Me.m_varconn = VarMgr.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Me.m_varconn.Open()
            strsql = "SELECT * FROM " & SvrDB_ & ".tcustomerdetail"
            Me.cmdsql = New MySqlCommand(strsql, Me.m_varconn)
            Dim readersql As MySqlDataReader = Me.cmdsql.ExecuteReader()
            Do While readersql.Read()
                Dim rowcustomers As DataRow = dtcustomer.NewRow
                ' A NULL name or code becomes "" so each row can still be added.
                rowcustomers(0) = IIf(IsDBNull(readersql("cusname")), "", readersql("cusname"))
                rowcustomers(1) = IIf(IsDBNull(readersql("cuskode")), "", readersql("cuskode"))
                dtcustomer.Rows.Add(rowcustomers)
            Loop
            readersql.Close()
            ' The branch check runs when Ps_User is blank or the branch code is not PAS. `Or`
            ' evaluates both sides.
            If Ps_User.Trim = "" Or _
                KodeCabang.ToLower.Trim <> "PAS" Then
                strsql = "SELECT * FROM tuserplant"
                Me.cmdsql = New MySqlCommand(strsql, Me.m_varconn)
                readersql = Me.cmdsql.ExecuteReader()
                Do While readersql.Read()
                    ' A NULL plantcode counts as 0, which does not show the save tool.
                    Dim varplantcodecheck As Integer = IIf(IsDBNull(readersql("plantcode")), 0, readersql("plantcode"))
                    If varplantcodecheck >= 1 Then                               'cabang
                        Me.TBarMgr.Tools(1).SharedProps.Visible = True
                    End If
                    ' Only the first tuserplant row is checked. For example, if that row's
                    ' plantcode is 0, Tools(1) is not shown even if a later row has 1.
                    Exit Do
                Loop
                readersql.Close()
                ' Tools(1) still hidden means no branch access. The message is shown and the form
                ' closes.
                If Me.TBarMgr.Tools(1).SharedProps.Visible = False Then
                    ' The connection is closed here because Exit Sub skips the Close that follows
                    ' the Try block.
                    Me.m_varconn.Close()
                    MessageBox.Show("Anda tidak berhak atas menu ini." & Chr(13) & "Hubungi administrator untuk memberi hak akses.")
                    Me.Close()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' After an error, loading continues: the connection is closed and the combo is bound
            ' to whatever rows were read.
            Dim dlgres As DialogResult = MessageBox.Show("Utama :" & ex.Message)
        End Try
        Me.m_varconn.Close()

        Me.CboCus.DataSource = dtcustomer
        ' The name column is 200 wide and the code column 150.
        Me.CboCus.DisplayLayout.Bands(0).Columns(0).Width = 200
        Me.CboCus.DisplayLayout.Bands(0).Columns(1).Width = 150

        Me.ErrProv.Clear()

        Me.masterproduk = ""
        Me.master1 = ""
        Me.kodebarang = ""
        Me.dodomfg = ""
        Me.slomfg = ""
        Me.kodecustomer = ""
        Me.kodedputt = ""
        Me.kodematerial = ""
        Me.CB1 = ""
        Me.CB2 = ""
        Me.CB3 = ""
        Me.CB4 = ""
        Me.CB5 = ""
        ' Both dates start at the time the form loads.
        Me.tdate = Now()
        Me.estdate = Now()
        Me.sampleid = 0
        Me.approve1 = 0
        Me.approve2 = 0
        Me.approve3 = 0
        Me.userCetak = 0
        Me.UserCrt = 0
        Me.userupd = 0
        Me.userdel = 0
        Me.CB6 = 0
        Me.CB7 = 0
        Me.CB8 = 0
        Me.CB9 = 0
        Me.CB10 = 0
        Me.CB11 = 0
        Me.CB12 = 0
        Me.CB13 = 0
        Me.CB14 = 0
        Me.CB15 = 0
        Me.CB16 = 0
        Me.CB17 = 0
        Me.CB18 = 0
    End Sub

#End Region

#Region "Toolbar Event"

    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, _
                                ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) _
                                Handles TBarMgr.ToolClick

        Dim ToolKey As Integer
        ' Actions are chosen by tool position: 0 clear, 1 save, 2 search by form code, 3 print,
        ' 4 close. Reordering the toolbar changes which action runs.
        ToolKey = e.Tool.Index
        Select Case ToolKey
            Case Is = 0
                PClear()
            Case Is = 1
                Save("")
            Case Is = 2
                ' Searches using whatever is currently typed in TBoxNo.
                FTampil1(TBoxNo.Text)
            Case Is = 3
                ' The print form gets the current form code and the Ps_ap11 level, and it opens as
                ' a child of the same FrmMain parent.
                Dim frmcetaksampel As New FrmSamplePrint
                Dim frmp As FrmMain = CType(Me.MdiParent, FrmMain)
                frmcetaksampel.strcons = Me.TBoxCons.Text
                frmcetaksampel.intfprint = Ps_ap11
                frmcetaksampel.MdiParent = frmp
                frmcetaksampel.Show()
            Case Is = 4
                Me.Close()
        End Select

    End Sub

#End Region

End Class
