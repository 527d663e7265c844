' Fills lookup tables for a form's supplier and address combos and its grid's unit drop-down from
' MySQL, and sends toolbar clicks to new, save, delete, print or close actions. On load it sets
' toolbar and tooltip state, builds the in-memory tables and fills two of them from queries
' filtered by Ps_comID. It then binds the tables to controls and resets the form's state fields.
' PUnit later refills the unit table for one product. The grid's unit column reads that table
' through DDUnit, so each refill changes the choices offered. Both methods reuse the connection
' and command fields below.
Imports MySql.Data.MySqlClient

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both Load and PUnit give these three fields a new connection and new commands, replacing
    ''' earlier ones, and close the connection when done.
    ''' </summary>
    Dim MyConC As MySqlConnection
    Dim MyCom As String
    Dim MCom As MySqlCommand
    ''' <summary>
    ''' Load runs its third query only when this is blank after trimming; it starts empty.
    ''' </summary>
    Dim StrPCS As String = ""
    ' Form state that Load sets.
    Dim FTsave As Boolean
    ''' <summary>
    ''' Load gives each of these a starting value at its end.
    ''' </summary>
    Dim FStrCons, FSupCode, FAddrCode, FNmAddr, FAddress, FAddrNo1, FAddrNo2, FAddrNo3, FConsRef As String
    Dim FTSO, FTRcv As Date
    Dim FSbayar, FSbonus, FScons2 As Decimal
    Dim FStDetail As Integer

#Region "Procedure"
    Private Sub FrmPO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KU.F_frmrights(Ps_Group, FrmMain.ST(21846))
        TBarMgr.Tools(FrmMain.NI(141554)).SharedProps.Enabled = False
        TBarMgr.Tools(FrmMain.NI(141562)).SharedProps.Enabled = False
        ' Which tool is changed depends on Ps_ap11: a match enables one tool, anything else
        ' disables a different one.
        If Ps_ap11 = FrmMain.NI(141570) Then
            TBarMgr.Tools(FrmMain.NI(141574)).SharedProps.Enabled = True
        Else
            TBarMgr.Tools(FrmMain.NI(141582)).SharedProps.Enabled = False
        End If

        TTips.SetToolTip(TBoxNo, FrmMain.ST(194099))
        TTips.SetToolTip(CBoSup, FrmMain.ST(194359))
        TTips.SetToolTip(CBoAddr, FrmMain.ST(194466))
        TTips.SetToolTip(CBoJenis, FrmMain.ST(194591))

        FTsave = True
        FStrCons = FrmMain.ST(23342)
        Dim mTra As New WELTEVIKTra
        TBoxCons.Text = mTra.F_formcode(FStrCons)

        ' Columns given only a Caption get default names such as Column1 when added to a table.
        ' Their positions then come from the order of the Add calls below.
        Dim mDset1topc1 As New DataColumn
        Dim mDset1topc2 As New DataColumn
        Dim mDset1topc5 As New DataColumn
        Dim mDset1topc6 As New DataColumn
        Dim mDset2topc1 As New DataColumn
        Dim mDset2topc2 As New DataColumn
        Dim mDset2topc4 As New DataColumn
        Dim mDset2topc5 As New DataColumn
        Dim mDset2topc6 As New DataColumn
        Dim mDset2topc7 As New DataColumn
        Dim mDset2topc8 As New DataColumn
        mDset1topc1.Caption = FrmMain.ST(2041)
        mDset1topc2.Caption = FrmMain.ST(907)
        mDset1topc5.Caption = FrmMain.ST(2041)
        mDset1topc6.Caption = FrmMain.ST(907)
        mDset2topc1.Caption = FrmMain.ST(25263)
        mDset2topc2.ColumnName = FrmMain.ST(138757)
        mDset2topc4.ColumnName = FrmMain.ST(138770)
        mDset2topc5.ColumnName = FrmMain.ST(138779)
        mDset2topc6.ColumnName = FrmMain.ST(138786)
        mDset2topc7.ColumnName = FrmMain.ST(139314)
        mDset2topc8.ColumnName = FrmMain.ST(194684)
        ' Add order fixes column positions, and the positional widths and the hidden column
        ' further down rely on them. Here mDset1topc2 becomes the first column.
        Dset1.Columns.Add(mDset1topc2)
        Dset1.Columns.Add(mDset1topc1)
        Dset2.Columns.Add(mDset2topc2)
        Dset2.Columns.Add(mDset2topc4)
        Dset2.Columns.Add(mDset2topc5)
        Dset2.Columns.Add(mDset2topc6)
        Dset2.Columns.Add(mDset2topc7)
        Dset2.Columns.Add(mDset2topc8)
        Dset3.Columns.Add(mDset2topc1)

        MyConC = KPGM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            MyConC.Open()
            MyCom = FrmMain.ST(69502) + Ps_comID + FrmMain.ST(2160)
            MCom = New MySqlCommand(MyCom, MyConC)
            Dim MyData As MySqlDataReader = MCom.ExecuteReader
            Do While MyData.Read = True
                Dim Drow As DataRow
                Drow = Dset1.NewRow
                ' IIf evaluates both branches, and a DBNull value is stored as an empty string.
                Drow(FrmMain.NI(141594)) = IIf(IsDBNull(MyData(FrmMain.ST(2191))) = True, "", MyData(FrmMain.ST(2191)))
                Drow(FrmMain.NI(141598)) = IIf(IsDBNull(MyData(FrmMain.ST(2200))) = True, "", MyData(FrmMain.ST(2200)))
                Dset1.Rows.Add(Drow)
            Loop
            ' Each reader is closed before the next command runs, because a MySqlConnection allows
            ' only one open reader at a time.
            MyData.Close()
            MyCom = FrmMain.ST(194693) + Ps_comID + FrmMain.ST(2759)
            MCom = New MySqlCommand(MyCom, MyConC)
            MyData = MCom.ExecuteReader
            Do While MyData.Read = True
                Dim Drow As DataRow
                Drow = Dset2.NewRow
                Drow(FrmMain.NI(141602)) = IIf(IsDBNull(MyData(FrmMain.ST(10764))) = True, "", MyData(FrmMain.ST(10764)))
                Drow(FrmMain.NI(141606)) = IIf(IsDBNull(MyData(FrmMain.ST(46767))) = True, "", MyData(FrmMain.ST(46767)))
                Drow(FrmMain.NI(141610)) = IIf(IsDBNull(MyData(FrmMain.ST(46783))) = True, "", MyData(FrmMain.ST(46783)))
                Drow(FrmMain.NI(141614)) = IIf(IsDBNull(MyData(FrmMain.ST(46794))) = True, "", MyData(FrmMain.ST(46794)))
                Drow(FrmMain.NI(141618)) = IIf(IsDBNull(MyData(FrmMain.ST(46754))) = True, "", MyData(FrmMain.ST(46754)))
                ' This last column gets a NI default instead of an empty string when the value is
                ' null.
                Drow(FrmMain.NI(141622)) = IIf(IsDBNull(MyData(FrmMain.ST(25372))) = True, FrmMain.NI(141626), MyData(FrmMain.ST(25372)))
                Dset2.Rows.Add(Drow)
            Loop
            MyData.Close()
            If StrPCS.Trim = "" Then
                MyCom = FrmMain.ST(27136)
                MCom = New MySqlCommand(MyCom, MyConC)
                MyData = MCom.ExecuteReader
                Do While MyData.Read = True
                    ' Only the first row is read (see Exit Do). A null counts as 0, so a value of
                    ' 3 or a null leaves the tool's visibility unchanged, while 4 or more shows
                    ' it.
                    If CInt(IIf(IsDBNull(MyData(FrmMain.ST(10117))) = True, 0, MyData(FrmMain.ST(10117)))) >= 4 Then
                        TBarMgr.Tools(FrmMain.NI(141642)).SharedProps.Visible = True
                    End If
                    Exit Do
                Loop
                MyData.Close()
                If TBarMgr.Tools(FrmMain.NI(141650)).SharedProps.Visible = False Then
                    ' The connection is closed before the modal message; closing it again further
                    ' down has no effect.
                    MyConC.Close()
                    Dim MR As DialogResult = MessageBox.Show(FrmMain.ST(27338))
                End If
            End If
        Catch ex As Exception
            ' Any failure is only reported. The bindings below still run with whatever rows were
            ' loaded before the error.
            MessageBox.Show(FrmMain.ST(2316) + ex.Message)
        End Try
        MyConC.Close()
        CBoSup.DataSource = Dset1
        ' Widths are set by column position, so they follow the Add order above.
        CBoSup.DisplayLayout.Bands(0).Columns(0).Width = 70
        CBoSup.DisplayLayout.Bands(0).Columns(1).Width = 150
        CBoAddr.DataSource = Dset2
        CBoAddr.DisplayLayout.Bands(0).Columns(0).Width = 95
        CBoAddr.DisplayLayout.Bands(0).Columns(1).Width = 180
        CBoAddr.DisplayLayout.Bands(0).Columns(2).Width = 40
        CBoAddr.DisplayLayout.Bands(0).Columns(3).Width = 180
        CBoAddr.DisplayLayout.Bands(0).Columns(4).Width = 60
        ' The sixth column, the numeric one, is hidden from the address drop-down.
        CBoAddr.DisplayLayout.Bands(0).Columns(5).Hidden = True
        DDUnit.DataSource = Dset3
        DDUnit.DisplayLayout.Bands(0).Columns(0).Width = 150
        GrdPO.DisplayLayout.Bands(0).Columns(1).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        ' Column 1 of the grid accepts only values listed in DDUnit, whose rows are the ones PUnit
        ' loads into Dset3.
        GrdPO.DisplayLayout.Bands(0).Columns(1).ValueList = DDUnit
        ErrProv.Clear()
        FSupCode = ""
        FAddrCode = ""
        FNmAddr = ""
        FAddress = FrmMain.ST(6220)
        FAddrNo1 = ""
        FAddrNo2 = ""
        FAddrNo3 = ""
        FTSO = Now
        FTRcv = Now
        FSbayar = 0.0
        FSbonus = 0.0
        FConsRef = ""
        FStDetail = FrmMain.NI(141782)
        FScons2 = 0.0
    End Sub

    Private Sub TBarMgr_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Branches use the tool's position, not its key, so reordering the toolbar changes which
        ' action runs. Save and delete share BtnSave_Click: an empty argument means save, and the
        ' ST string means delete.
        Select Case e.Tool.Index
            Case 0  'New
                PClear()
            Case 1   'Save
                BtnSave_Click("")
            Case 2   'delete
                BtnSave_Click(FrmMain.ST(27482))
            Case 3  'print
                ' The print form gets the current TBoxCons code and Ps_ap11 and opens as a child
                ' of the same MDI parent.
                Dim staging As New FrmPOPrint
                Dim mMdi As FrmMain = Me.MdiParent
                staging.strcons = TBoxCons.Text
                staging.intfprint = Ps_ap11
                staging.MdiParent = mMdi
                staging.Show()
            Case 4  'Exit
                Me.Close()
        End Select
    End Sub
#End Region

#Region "Function"
    ''' <summary>
    ''' Replaces Dset3's rows with the values the query returns for strprod, which is escaped before
    ''' it is put into the SQL text. If ExecuteReader throws, Clear is never reached, so the old
    ''' units stay. If the query returns no rows, the grid's unit column offers no choices.
    ''' </summary>
    Sub PUnit(ByVal strprod As String)
        MyConC = KPGM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            MyConC.Open()
            MyCom = FrmMain.ST(194881) + Ps_comID + FrmMain.ST(33116) + MySqlHelper.EscapeString(strprod) + FrmMain.ST(38097)
            MCom = New MySqlCommand(MyCom, MyConC)
            Dim MyData As MySqlDataReader = MCom.ExecuteReader
            Dset3.Rows.Clear()
            Do While MyData.Read = True
                Dim Drow As DataRow
                Drow = Dset3.NewRow
                Drow(FrmMain.NI(141810)) = IIf(IsDBNull(MyData(FrmMain.ST(28359))) = True, "", MyData(FrmMain.ST(28359)))
                Dset3.Rows.Add(Drow)
            Loop
            MyData.Close()
        Catch ex As Exception
            Dim MR As DialogResult = MessageBox.Show(FrmMain.ST(2316) + ex.Message)
        End Try
        MyConC.Close()
    End Sub
#End Region


End Class
