' Customer maintenance logic: toolbar handling, form reset and loading of the customer grid from
' MySQL. A toolbar click is routed by tool index, and saving and reloading are picked by the
' active tab's key. Pclear and the Cancel button reset the same fields, and Ptampil refills DTCus.
' Every key, column name and constant comes from msgstr/msgnum, so tools, tabs and grid columns
' follow the resource text rather than literals.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the MySQL connection through F_con in Ptampil.
    ''' </summary>
    Dim ClsF As New WELTEVIK
    ''' <summary>
    ''' Set back to False by both Pclear and the Cancel handler.
    ''' </summary>
    Dim mdfcust As Boolean

    ''' <summary>
    ''' These c_ and p_ fields are blanked together by both reset routines, and p_podate is set to
    ''' the current time.
    ''' </summary>
    Dim c_Addr As String
    Dim c_City As String
    Dim c_Pos As String
    Dim c_TlpNo As String
    Dim p_SRNo As String
    Dim p_SRLine As String
    Dim p_Status As String
    Dim p_sjno As String
    Dim p_sjlist As String
    Dim p_inv As String
    Dim p_sonum As String
    Dim p_socusname As String
    Dim p_podate As Date
    Dim p_poduration As Integer
    Dim p_qty As Integer


    '============================================= Toolbar Click start ==============================================
    Private Sub TBarM_ToolClick(ByVal sender As Object, _
                                ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) _
                                Handles TBarM.ToolClick
        Dim tkey As String
        ' The order of tools in TBarM decides the action: 0 clears and reloads, 1 and 2 save on
        ' the active tab, 3 opens printing, 4 closes.
        Select Case e.Tool.Index
            Case 0
                Pclear()
                Ptampil()
            Case 1
                tkey = TabCtrl.ActiveTab.Key
                ' Keys compare as text, so the resource number is turned into a string first.
                If tkey = CStr(msgnum(81590)) Then
                    Psave("")
                    ' Reloading after the save keeps the grid in step with what was just written.
                    Ptampil()
                ElseIf tkey = CStr(msgnum(81598)) Then
                    PsaveAddr("")
                    ' Reloading the addresses reads a cell of GridAddr's active row, so it only
                    ' happens when a row is active.
                    If GridAddr.ActiveRow IsNot Nothing Then PtampilAddr(GridAddr.ActiveRow.Cells(msgnum(81606)).Text)
                End If
            Case 2
                tkey = TabCtrl.ActiveTab.Key
                If tkey = CStr(msgnum(81610)) Then
                    ' This differs from tool 1 only in the argument passed to Psave.
                    Psave(msgstr(27482))
                    Ptampil()
                ElseIf tkey = CStr(msgnum(81618)) Then
                    PsaveAddr(msgstr(27482))
                    If GridAddr.ActiveRow IsNot Nothing Then PtampilAddr(GridAddr.ActiveRow.Cells(msgnum(81626)).Text)
                End If
            Case 3
                ' The print form gets Ps_ap11 and the same MDI parent, so it opens as a sibling
                ' child window.
                Dim frm As New FrmCustPrint
                Dim Mdi As FrmMain = Me.MdiParent
                frm.intfprint = Ps_ap11
                frm.MdiParent = Mdi
                frm.Show()
            Case 4
                Me.Close()
        End Select
    End Sub

#Region "Refresh Form"
    ''' <summary>
    ''' Unlike the Cancel handler, this puts focus on the code box. Ptampil is called next by tool
    ''' 0.
    ''' </summary>
    Public Sub Pclear()
        TBarM.Tools(msgnum(81630)).SharedProps.Enabled = True
        TBarM.Tools(msgnum(81638)).SharedProps.Enabled = False

        ErrProv.Clear()
        mdfcust = False
        Aktif = False
        TBoxKode.Text = ""
        DTPGabung.Value = Now
        TBoxNama.Text = ""
        CBoxSales.Text = ""
        TBoxNPWP.Text = ""
        TBoxAlamat.Text = ""
        TBoxKota.Text = ""
        TBoxPos.Text = ""
        TBoxTlp.Text = ""
        TBoxFax.Text = ""
        TBoxPerson.Text = ""
        TBoxHP.Text = ""
        TBoxWeb.Text = ""
        TBoxEmail.Text = ""
        ChkBoxBerikat.Checked = False
        NUDTOP.Value = 0

        p_SRNo = ""
        p_podate = Now
        p_sonum = ""
        p_socusname = ""
        p_sjno = ""
        p_sjlist = ""
        p_SRLine = ""
        p_inv = ""
        p_Status = ""
        c_Addr = ""
        c_City = ""
        c_Pos = ""
        c_TlpNo = ""
        ' Duration and quantity start from resource numbers rather than zero.
        p_poduration = msgnum(81654)
        p_qty = msgnum(81658)
        TBoxKode.Enabled = True
        TBoxKode.Focus()

    End Sub
#End Region

    ''' <summary>
    ''' This resets the same fields as Pclear but reads other resource numbers for the tool keys and
    ''' defaults. It focuses the name box and does not reload the grid.
    ''' </summary>
    Private Sub cancel_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles BtnUNew.Click
        TBoxKode.Text = ""
        DTPGabung.Value = Now
        TBoxNama.Text = ""
        CBoxSales.Text = ""
        TBoxNPWP.Text = ""
        TBoxAlamat.Text = ""
        TBoxKota.Text = ""
        TBoxPos.Text = ""
        TBoxTlp.Text = ""
        TBoxFax.Text = ""
        TBoxPerson.Text = ""
        TBoxHP.Text = ""
        TBoxWeb.Text = ""
        TBoxEmail.Text = ""
        ChkBoxBerikat.Checked = False
        NUDTOP.Value = 0

        p_SRNo = ""
        p_podate = Now
        p_sonum = ""
        p_socusname = ""
        p_sjno = ""
        p_sjlist = ""
        p_SRLine = ""
        p_inv = ""
        p_Status = ""
        c_Addr = ""
        c_City = ""
        c_Pos = ""
        c_TlpNo = ""
        p_poduration = msgnum(81670)
        p_qty = msgnum(81674)
        TBoxKode.Enabled = True
        mdfcust = False
        Aktif = False
        TBarM.Tools(msgnum(81686)).SharedProps.Enabled = True
        TBarM.Tools(msgnum(81694)).SharedProps.Enabled = False

        ErrProv.Clear()
        TBoxNama.Focus()

    End Sub
#Region "Tampilkan Data awal"
    Public Sub Ptampil()

        Me.Cursor = Cursors.WaitCursor
        Dim Mycon As New MySqlConnection
        Dim Mycom As MySqlCommand
        Dim Myread As MySqlDataReader
        Dim DR As DataRow
        Dim qstr As String = ""
        Dim no As Integer
        Mycon = ClsF.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        ' Clearing before the Try means a failed query leaves an empty grid, not stale rows.
        DTCus.Rows.Clear()

        Try

            Mycon.Open()

            ' The database name is joined into the SQL text between two resource strings.
            qstr = msgstr(140266) + SvrDB_ + msgstr(2759)
            Mycom = New MySqlCommand(qstr, Mycon)
            Myread = Mycom.ExecuteReader
            Dim CCusCode, CCusName, CPerson, CTop, CInfo, Cdtype As String
            ' Each row stores the counter after it is stepped, so the first row holds start plus
            ' step.
            no = msgnum(81702)
            Do While Myread.Read
                ' IIf evaluates both branches, so the column is read in either case. Only its
                ' result depends on the null test.
                CCusCode = IIf(IsDBNull(Myread(msgstr(2200))) = True, "", Myread(msgstr(2200)))
                CCusName = IIf(IsDBNull(Myread(msgstr(2191))) = True, "", Myread(msgstr(2191)))
                CPerson = IIf(IsDBNull(Myread(msgstr(46754))) = True, "", Myread(msgstr(46754)))
                CTop = IIf(IsDBNull(Myread(msgstr(46783))) = True, "", Myread(msgstr(46783)))
                CInfo = IIf(IsDBNull(Myread(msgstr(46794))) = True, "", Myread(msgstr(46794)))
                Cdtype = IIf(IsDBNull(Myread(msgstr(135642))) = True, msgstr(925), Myread(msgstr(135642)))
                DR = DTCus.NewRow
                no = no + msgnum(81706)
                DR(msgnum(81710)) = no
                DR(msgnum(81714)) = CCusCode
                DR(msgnum(81718)) = CCusName
                DR(msgnum(81722)) = CPerson
                DR(msgnum(81726)) = CTop
                DR(msgnum(81730)) = CInfo
                DR(msgnum(81734)) = msgnum(81738)
                DR(msgnum(81742)) = IIf(IsDBNull(Myread(msgstr(10106))) = True, "", Myread(msgstr(10106)))
                DR(msgnum(81746)) = IIf(IsDBNull(Myread(msgstr(138876))) = True, msgnum(81750), Myread(msgstr(138876)))
                DR(msgnum(81754)) = IIf(IsDBNull(Myread(msgstr(106325))) = True, msgnum(81758), Myread(msgstr(106325)))
                If Cdtype = msgstr(6217) Then
                    DR(msgnum(81766)) = msgnum(81770)
                End If
                DTCus.Rows.Add(DR)
            Loop
            ' The reader is closed only on success. The connection close below still runs because
            ' the Catch does not rethrow.
            Myread.Close()
        Catch ex As Exception
            ' The dialog's result is not used afterwards.
            Dim dlgres As System.Windows.Forms.DialogResult = MessageBox.Show(msgstr(2316) + ex.Message)
        End Try

        Mycon.Close()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

    ' Hidden lookups: these texts and numbers are named only by number; they are read by name from
    ' the program's resources, none of which is shipped here, so each reads as Nothing (or 0).
    Private Function msgstr(ByVal n As Integer) As String
        Return My.Resources.ResourceManager.GetString("msgstr" & n)
    End Function
    Private Function msgnum(ByVal n As Integer) As Integer
        ' Val reads the leading number of the text, and CInt rounds to even: "12" gives 12, "2.5"
        ' gives 2, "3.5" gives 4. Text with no leading digits gives 0.
        Return CInt(Val(My.Resources.ResourceManager.GetString("msgnum" & n)))
    End Function
End Class
