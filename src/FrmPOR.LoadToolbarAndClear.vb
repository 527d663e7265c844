' A purchase form that checks the user's rights when it opens or is activated, and loads the
' user's signature levels into a table. It may close itself if no signature level reaches the
' required one. Toolbar clicks are dispatched by tool index to clearing, saving, printing or
' closing. PClear and the end of Load reset the same header fields to the same defaults, so a
' cleared form starts in the state a fresh load leaves.
Imports MySql.Data.MySqlClient
Partial Public Class FrmPOR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the MySQL connection through F_con, using the server, user and database globals.
    ''' </summary>
    Private Cons As New WELTEVIK
    ''' <summary>
    ''' F_frmrights is given the user's group and this form's name before any toolbar state is set.
    ''' </summary>
    Private Usr As New WELTEVIKUser
    ' Tool indexes (New, Delete, the admin-only tool, Print), the level the user's is compared with,
    ' the level used when the signature table has none, the default supplier name and the print right.
    Dim KClear As Integer = 0, KDHps As Integer = 2, KDHaps As Integer = 2, KPrint As Integer = 3
    Dim KGL As Integer, User02 As String = "0", KUndf As String = "", GUDG As Integer
    ''' <summary>
    ''' Reset to False both on load and by PClear.
    ''' </summary>
    Private headercheck As Boolean
    Private cnMySQL As MySqlConnection
    Private strSQL, frmcode As String
    Private CMD As MySqlCommand
    Private strnopo, stridcus, stridsup, strnosup, stridbnk, strnamasup As String
    Private dtgrup As Date
    Private dcdisc, TotB As Decimal
    ''' <summary>
    ''' Filled in Load with one row per signature record for the current Ps_ID, holding idlevel and
    ''' namalevel.
    ''' </summary>
    Private dta As New DataTable

    Private Sub FrmPOR_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo.Select()
    End Sub

    ''' <summary>
    ''' Although it is named for focus, this handler runs on Activated as well, so rights are
    ''' checked again each time the form is activated.
    ''' </summary>
    Private Sub FrmPOR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Usr.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(KClear).SharedProps.Enabled = TBarMgr.Tools(KClear).SharedProps.Enabled
        If KGL = Ps_ap11 Then
            TBarMgr.Tools(KDHps).SharedProps.Enabled = TBarMgr.Tools(KDHps).SharedProps.Enabled
        Else
            TBarMgr.Tools(KDHps).SharedProps.Enabled = TBarMgr.Tools(KDHps).SharedProps.Enabled
        End If
    End Sub
    Private Sub FrmPOR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DTS As New WELTEVIKTra
        Dim DCDtas, DCDta As New DataColumn
        Dim strSQL1 As String
        Dim CMD As MySqlCommand
        Dim Drc As MySqlDataReader
        Dim strm, strds As String
        Dim ToLvl As String
        Usr.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(KClear).SharedProps.Enabled = TBarMgr.Tools(KClear).SharedProps.Enabled
        If KGL = Ps_ap11 Then
            TBarMgr.Tools(KDHps).SharedProps.Enabled = TBarMgr.Tools(KDHps).SharedProps.Enabled
        Else
            TBarMgr.Tools(KDHps).SharedProps.Enabled = TBarMgr.Tools(KDHps).SharedProps.Enabled
        End If
        TTips.SetToolTip(TBoxNo, ("No Purchase On..."))
        TTips.SetToolTip(TBoxNopo, ("No Purchase Order..."))
        headercheck = False
        frmcode = "4004"
        DCDtas.Caption = ("Rights")
        DCDtas.ColumnName = "namalevel"
        DCDta.Caption = ("Level")
        DCDta.ColumnName = "idlevel"
        dta.Columns.Add(DCDta)
        dta.Columns.Add(DCDtas)
        ' The connection is closed at the end of Load whether or not the query succeeded, and an
        ' error only shows a message and lets Load go on.
        cnMySQL = Cons.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cnMySQL.Open()
            strSQL1 = "Select namalevel, idlevel From signature Where sid = @sid"

            CMD = New MySqlCommand(strSQL1, cnMySQL)
            CMD.Parameters.AddWithValue("@sid", Ps_ID)
            Drc = CMD.ExecuteReader
            Do While Drc.Read
                ' IIf evaluates both branches, and a NULL column becomes an empty string.
                strm = IIf(IsDBNull(Drc("idlevel")),
                           "",
                           Drc("idlevel"))
                strds = IIf(IsDBNull(Drc("namalevel")),
                            "",
                            Drc("namalevel"))
                Dim Drw As DataRow
                Drw = dta.NewRow
                Drw("namalevel") = strds
                Drw("idlevel") = strm
                dta.Rows.Add(Drw)
            Loop
            Drc.Close()

            ' The level check runs only when Ps_ID10 is not empty; otherwise the form stays open.
            If Not Ps_ID10 = "" Then
                strSQL1 = "Select max(idlevel) From signature"
                CMD = New MySqlCommand(strSQL1, cnMySQL)
                Drc = CMD.ExecuteReader
                ' At most one row is used, since both paths leave the loop. For example, with
                ' max(idlevel) = 3 and Ps_ap11 = 2, 3 >= 2 shows the tool. A NULL max falls back
                ' to User02 "0", which fails against 2.
                Do While Drc.Read
                    ToLvl = IIf(IsDBNull(Drc("max(idlevel)")),
                                User02,
                                Drc("max(idlevel)"))
                    ' CInt throws on a non-numeric level, and the error is caught below.
                    If Not CInt(ToLvl) >= CInt(Ps_ap11) Then
                        Exit Do
                    End If
                    TBarMgr.Tools(KDHaps).SharedProps.Visible = True

                    Exit Do
                Loop
                Drc.Close()
                ' The tool's visibility serves as the pass flag: if it is still hidden, the form
                ' tells the user and closes from within Load.
                If TBarMgr.Tools(KDHaps).SharedProps.Visible = False Then
                    cnMySQL.Close()
                    MessageBox.Show("Not Authorize to open this window.")
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            Dim sb As DialogResult = MessageBox.Show("Error " & ex.Message)
        End Try
        cnMySQL.Close()
        ' The form code "4004" and "OA" are turned into the text of the two code boxes.
        TBoxCons.Text = DTS.F_formcode(frmcode)
        TBoxCons1.Text = DTS.F_formcode("OA")
        ErrProv.Clear()
        strnosup = ""
        stridbnk = ""
        strnamasup = KUndf
        stridcus = ""
        stridsup = ""
        dtgrup = Now
        dcdisc = Decimal.Zero
        TotB = Decimal.Zero
        strnopo = ""
    End Sub
    Private Sub FrmPOR_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Tool indexes are matched as literals: 0 clears, 1 and 2 save with different arguments, 3
        ' prints and 4 closes.
        Select Case e.Tool.Index
            Case 0
                PClear()
            Case 1
                SaveData("")
            Case 2
                SaveData("Batal")
            Case 3
                ' The print form receives the code text and GUDG, and opens as a child of this
                ' form's MDI parent.
                Dim child As New FrmPORPrint
                Dim MDI As FrmMain
                MDI = MdiParent
                child.strcons = TBoxCons.Text()
                child.intfprint = GUDG
                child.MdiParent = MDI
                child.Show()
            Case 4
                Me.Close()
        End Select
    End Sub
    Sub PClear()
        ' Re-enables the New and Print tools before the inputs are emptied.
        TBarMgr.Tools(KClear).SharedProps.Enabled = True
        TBarMgr.Tools(KPrint).SharedProps.Enabled = True
        ErrProv.Clear()
        ' Clears the line grid along with every header input and total.
        DTPO.Rows.Clear()
        RBtn2.Checked = False
        TBoxNo.Text = ("")
        TBoxNopo.Text = ("")
        TBoxNopo.Enabled = True
        DtpTgl.Value = Now
        TBoxSup.Text = ("")
        TBoxKet.Text = ("")
        CEdtDisc.Value = Decimal.Zero
        CEdtDiscA.Value = Decimal.Zero
        CEdtTotal.Value = Decimal.Zero
        CEdtPPN.Value = Decimal.Zero
        CEdtBayar.Value = Decimal.Zero
        strnosup = ""
        stridbnk = ""
        strnamasup = KUndf
        stridcus = ""
        stridsup = ""
        dtgrup = Now
        dcdisc = Decimal.Zero
        TotB = Decimal.Zero
        strnopo = ""
        ' Row selectors go back to the grid's default setting.
        GrdPO.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.Default
        headercheck = False
        ' Focus returns to the first number box, as it does on activation.
        TBoxNo.Focus()
    End Sub
End Class
