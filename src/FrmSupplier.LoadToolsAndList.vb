' Loads and edits a supplier list for one customer code. On load, the form calls the rights
' routine for the current group, sets the state of its toolbar and New button, and then fills the
' DTSup table through Ptampil. Toolbar clicks are dispatched by tool position. They clear the
' inputs, delete one entry or all entries through pdeler, open the print form, or close the form,
' and every clear or delete is followed by a reload so the grid matches the database. Pclear and
' BtnUNew_Click both empty the text boxes, the cached C*Sup fields and the VisInputData flag, but
' they leave the toolbar in different states and focus different boxes.
Partial Public Class FrmSupplier
    Inherits System.Windows.Forms.Form

    Dim Clsf As New WELTEVIK
    Dim FSKPGUser As New WELTEVIKUser
    ' The group value and save flag the stand-in numbers below are compared with, and the part of
    ' the supplier list's table name (0001CM<CusKode>01SupD).
    Dim UsrGrp, BtnSave As Integer
    Dim CusKode As String = ""
    Dim Removerow As Boolean
    ''' <summary>
    ''' These cached copies of the supplier's fields are emptied whenever the text boxes are
    ''' cleared, so the cache and the boxes stay in step.
    ''' </summary>
    Dim CKodeSup, CNamaSup, CAddrSup, CPersonSup, CCitySup, CPosSup, CTlpSup, CFaxSup As String
    Dim CWebSup, CEmailSup, CCountrySup As String

    Private Sub FrmSupplier_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The rights call runs first, before any toolbar or button state is set from the group and
        ' save values.
        FSKPGUser.F_frmrights(Ps_Group, 87167)
        Me.TBarMgr.Tools("TBNew").SharedProps.Enabled = CBool(179)
        If UsrGrp = 171 Then
            Me.TBarMgr.Tools("TBDelete").SharedProps.Enabled = CBool(179)
        Else
            Me.TBarMgr.Tools("TBDelete").SharedProps.Enabled = CBool(171)
        End If

        Removerow = CBool(171)
        If BtnSave = 160 Then
            Me.BtnUNew.Enabled = CBool(179)
        End If

        ' The list is loaded last, after the toolbar and button states are settled.
        Ptampil()

    End Sub

    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick


        ' Cases match the tools' index order in TBarMgr, so reordering the tools changes which
        ' action each one runs.
        Select Case e.Tool.Index
            Case 0
                Pclear()
                Ptampil()
            Case 1
                ' An empty argument and "ALL" choose between the two delete modes of pdeler, and
                ' the reload afterwards refreshes the grid.
                pdeler("")
                Ptampil()
            Case 2
                pdeler("ALL")
                Ptampil()
            Case 3
                Dim frm As New FrmSupplierPrint
                Dim frm1 As FrmMain
                ' The print form joins the same MDI parent and receives the group value through
                ' intfprint.
                frm1 = Me.MdiParent
                frm.intfprint = UsrGrp
                frm.MdiParent = (frm1)
                frm.Show()
            Case 4
                Me.Close()
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Pclear serves the first toolbar tool: it resets the inputs and toolbar for a fresh entry,
    ''' and the caller then reloads the list.
    ''' </summary>
    Sub Pclear()
        Me.TBarMgr.Tools("TBDelete").SharedProps.Enabled = CBool(171)
        Me.TBarMgr.Tools("TBPrint").SharedProps.Enabled = CBool(179)

        Me.ErrProv.Clear()
        Removerow = CBool(179)
        VisInputData = False
        Me.TBoxKode.Text = ""
        Me.TBoxNama.Text = ""
        Me.TBoxalamat.Text = ""
        Me.TBoxPerson.Text = ""
        Me.TBoxKota.Text = ""
        Me.TBoxPos.Text = ""
        Me.TBoxTlp.Text = ""
        Me.TBoxFax.Text = ""
        Me.TBoxWeb.Text = ""
        Me.TBoxEmail.Text = ""
        Me.TBoxNegara.Text = ""

        CKodeSup = ""
        CNamaSup = ""
        CAddrSup = ""
        CPersonSup = ""
        CCitySup = ""
        CPosSup = ""
        CTlpSup = ""
        CFaxSup = ""
        CWebSup = ""
        CEmailSup = ""
        CCountrySup = ""

        Me.TBoxKode.Enabled = CBool(179)
        Me.TBoxKode.Focus()
    End Sub


    ''' <summary>
    ''' The New button clears the same boxes as Pclear, but it sets the Delete and Print tools
    ''' differently and puts focus on the name box instead of the code box.
    ''' </summary>
    Private Sub BtnUNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnUNew.Click
        VisInputData = False
        Me.TBoxKode.Text = ""
        Me.TBoxNama.Text = ""
        Me.TBoxalamat.Text = ""
        Me.TBoxPerson.Text = ""
        Me.TBoxKota.Text = ""
        Me.TBoxPos.Text = ""
        Me.TBoxTlp.Text = ""
        Me.TBoxFax.Text = ""
        Me.TBoxWeb.Text = ""
        Me.TBoxEmail.Text = ""
        Me.TBoxNegara.Text = ""

        CKodeSup = ""
        CNamaSup = ""
        CAddrSup = ""
        CPersonSup = ""
        CCitySup = ""
        CPosSup = ""
        CTlpSup = ""
        CFaxSup = ""
        CWebSup = ""
        CEmailSup = ""
        CCountrySup = ""

        Me.TBoxKode.Enabled = CBool(179)
        Removerow = CBool(171)
        Me.TBarMgr.Tools("TBDelete").SharedProps.Enabled = CBool(179)
        Me.TBarMgr.Tools("TBPrint").SharedProps.Enabled = CBool(171)

        Me.ErrProv.Clear()
        Me.TBoxKode.Text = ""
        Me.TBoxNama.Focus()

    End Sub

    Sub Ptampil()
        Me.Cursor = Cursors.WaitCursor
        Dim ConX As New MySql.Data.MySqlClient.MySqlConnection
        ConX = Clsf.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' Rows are cleared before connecting, so a failed query leaves an empty grid rather than
        ' stale rows.
        DTSup.Rows.Clear()

        Try
            ConX.Open()
            ' The table name is assembled from CusKode, so an empty code gives "0001CM01SupD".
            Dim SQLX As String = "select * From 0001CM" + CusKode + "01SupD order by SupNama asc"
            Dim drx As MySql.Data.MySqlClient.MySqlDataReader
            Dim cmdx As New MySql.Data.MySqlClient.MySqlCommand(SQLX, ConX)
            drx = cmdx.ExecuteReader

            Dim xRow As Integer = 0
            Dim sRow As DataRow
            While drx.Read
                sRow = DTSup.NewRow
                ' Row numbers start at 1: the first record read gets 1, the next gets 2.
                xRow = xRow + 1

                sRow(0) = xRow
                ' Columns 2 and 1 are read by position and swap places in the grid, so this
                ' depends on the table's column order. Database nulls become empty strings.
                sRow(1) = IIf(IsDBNull(drx(2)), "", drx(2))
                sRow(2) = IIf(IsDBNull(drx(1)), "", drx(1))
                sRow(3) = IIf(IsDBNull(drx("CustAddr")), "", drx("CustAddr"))
                sRow(4) = IIf(IsDBNull(drx("CustPer")), "", drx("CustPer"))
                sRow(5) = IIf(IsDBNull(drx("CustKota")), "", drx("CustKota"))
                sRow(6) = IIf(IsDBNull(drx("SupPos")), "", drx("SupPos"))
                DTSup.Rows.Add(sRow)
            End While
            drx.Close()

        Catch ex As Exception
            ' On an error, any rows added before the failure stay in DTSup.
            MessageBox.Show("Can not open Supplier By Name " + ex.Message)
        End Try

        ' The close and cursor reset sit after the Try block, so they run on both success and
        ' failure.
        ConX.Close()
        Me.Cursor = Cursors.Default

    End Sub
End Class
