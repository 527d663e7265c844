' Loads one transaction's item rows into the grid table DTSJ and picks an address to show in
' CboAddr. FTampilCO gets a connection from CKPG and reads the item rows joined with their product
' and address data. It then reads the header rows of the same transaction to fill each grid row's
' PPN columns. Both queries bind the transaction number and the user's location from GV as
' parameters. The form fields keep the connection, the SQL text and the totals, so they hold
' whatever the latest call left there.
Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F_con supplies the connection, and each call to FTampilCO replaces Cn_ with a new one.
    ''' </summary>
    Private CKPG As New WELTEVIK
    ' The note tables' schema prefix and quote, the user's location and flags.
    Private Class GV
        Public Shared Dbase As String = ""
        Public Shared Quotes As String = "'"
        Public Shared User_Kdlok As String = ""
        Public Shared UserFlags As Integer = 1
    End Class
    Private Cn_ As MySql.Data.MySqlClient.MySqlConnection
    Private strSql_ As String
    Private Cmd_ As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' Address rows that are searched by MemberNo and AddrName when choosing the CboAddr text;
    ''' FTampilCO reads this table after calling pAddr.
    ''' </summary>
    Private DTAddr As New DataTable
    Private strtmp_ As String
    Private strAddr As String
    ''' <summary>
    ''' These are reset at the start of each load and overwritten for every row, so after the loop
    ''' decTot and decDisc hold the last row's HrgTotSJ and DiscP.
    ''' </summary>
    Private decTot, decDisc, decJML As Decimal

    ''' <summary>
    ''' Returns True when the item query produced at least one row, and False otherwise, including
    ''' when loading failed before any row was read.
    ''' </summary>
    Public Function FTampilCO(ByVal strtrno As String)
        Dim ctr As Integer
        Dim Rdr_ As MySql.Data.MySqlClient.MySqlDataReader
        Dim tampil As Boolean = False
        Dim decDisTot As Decimal
        Dim strNmAddr As String
        Dim strLok As String
        Dim drowaddr As DataRow

        Me.Cursor = Cursors.WaitCursor
        Cn_ = CKPG.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        strtmp_ = ""
        Try
            Cn_.Open()
            ' Each All_sjItm line is matched to its ICT_Main product when BarangID equals CCode
            ' followed by CNo. The left join adds an address stored under a fixed member number
            ' whose AddrCode equals CCode, so AddrName is null when there is none.
            strSql_ = "Select ifnull(A.JnSJ,'') as JnSJ, ifnull(A.CusTrNo,'') as CusTrNo, ifnull(A.SJNo,'') " +
                      "as SJNo, A.TglSJ, ifnull(B.KodeBrg,'') as KodeBrg, ifnull(C.NMECO,'') as NMECO, " +
                      "ifnull(C.NMSTL,'') as NMSTL, B.Qty, B.HrgTot, A.Addr, E.AddrName, A.DiscP, " +
                      "A.HrgTot as HrgTotSJ, A.PTmby, A.PPNP from " + GV.Dbase + "All_sj A, " + GV.Dbase + "All_sjItm B, " + GV.Dbase + "ICT_Main C " +
                      "left join " + GV.Dbase + "BuyAddress E on E.MemberNo=" + GV.Quotes + "00000" + GV.Quotes + " and E.AddrCode=C.CCode where A.NoTrans=B.NoTrans " +
                      "and B.BarangID = Concat(C.CCode,C.CNo) and A.NoTrans = @NoTrans and C.KdLok=@KdLok"

            Cmd_ = New MySql.Data.MySqlClient.MySqlCommand(strSql_, Cn_)
            Cmd_.Parameters.AddWithValue("@NoTrans", strtrno)
            Cmd_.Parameters.AddWithValue("@KdLok", GV.User_Kdlok)
            Rdr_ = Cmd_.ExecuteReader
            ' The grid is cleared only after the query has run, so if the connection or the query
            ' fails the grid keeps the previous transaction's rows.
            DTSJ.Rows.Clear()
            decTot = 0 : decDisc = 0 : decJML = 0
            strAddr = "" : strNmAddr = "" : strLok = ""

            While Rdr_.Read
                tampil = True
                ctr = ctr + 1
                Dim R As DataRow
                R = DTSJ.NewRow
                ' No and No Urut both get the running counter, which starts at 1 for the first row
                ' read.
                R("No") = ctr
                R("JnSJ") = IIf(IsDBNull(Rdr_("JnSJ")), "", Rdr_("JnSJ"))
                R("Jenis Harga") = IIf(IsDBNull(Rdr_("NMECO")), "", Rdr_("NMECO"))
                R("Qty") = IIf(IsDBNull(Rdr_("Qty")) = True, 0, Rdr_("Qty"))
                R("CusTrNo") = IIf(IsDBNull(Rdr_("CusTrNo")), "", Rdr_("CusTrNo"))
                R("Nama Kemasan") = IIf(IsDBNull(Rdr_("NMSTL")), "", Rdr_("NMSTL"))
                R("PPN") = 0
                decDisTot = IIf(IsDBNull(Rdr_("DiscP")) = True, 0, Rdr_("DiscP"))
                R("Harga") = IIf(IsDBNull(Rdr_("HrgTot")) = True, 0, Rdr_("HrgTot"))
                ' %Diskon is set only when both values are positive, which avoids dividing by
                ' zero. For example, Harga 100000 with DiscP 10 gives 10000. Otherwise the column
                ' is left unset.
                If decDisTot > 0 And R("Harga") > 0 Then
                    R("%Diskon") = R("Harga") / decDisTot
                End If
                R("Pdiskon") = IIf(IsDBNull(Rdr_("HrgTotSJ")) = True, 0, Rdr_("HrgTotSJ"))
                R("PPNP") = IIf(IsDBNull(Rdr_("PPNP")) = True, 0, Rdr_("PPNP"))
                R("Addr") = IIf(IsDBNull(Rdr_("Addr")) = True, 0, Rdr_("Addr"))
                R("No Urut") = ctr
                strAddr = IIf(IsDBNull(Rdr_("AddrName")) = True, "", Rdr_("AddrName"))
                decTot = IIf(IsDBNull(Rdr_("HrgTotSJ")) = True, 0, Rdr_("HrgTotSJ"))
                decDisc = IIf(IsDBNull(Rdr_("DiscP")) = True, 0, Rdr_("DiscP"))
                ' The name and location come from the first row whose AddrName is not blank; while
                ' it stays blank, each following row is tried.
                If strNmAddr.Trim = "" Then
                    strNmAddr = IIf(IsDBNull(Rdr_("AddrName")) = True, "", Rdr_("AddrName"))
                    strLok = IIf(IsDBNull(Rdr_("Addr")) = True, "", Rdr_("Addr"))
                End If
                R("PTmby") = IIf(IsDBNull(Rdr_("PTmby")) = True, 0, Rdr_("PTmby"))
                DTSJ.Rows.Add(R)
            End While
            Rdr_.Close()
            pAddr(strNmAddr)
            ' Picks the first address, ordered by AddrName, whose MemberNo equals the stored
            ' location, if one exists.
            For Each drow As DataRow In DTAddr.Select("MemberNo = '" + strLok.Trim + "'", "AddrName")
                CboAddr.Text = drow("AddrName")
                Exit For
            Next

            strSql_ = "Select ifnull(JnSJ,'') as JnSJ, ifnull(CusTrNo,'') as CusTrNo, ifnull(SJNo,'') " +
                      "as SJNo, TglSJ, ifnull(DiscP,0) as DiscP, ifnull(HrgBrt,0) as HrgBrt, " +
                      "ifnull(Addr,'') as Addr, ifnull(PTmby,0) as PTmby, ifnull(PPNP,0) as PPNP from " + GV.Dbase + "All_sj where NoTrans = @NoTrans and KdLok=@KdLok"
            Cmd_ = New MySql.Data.MySqlClient.MySqlCommand(strSql_, Cn_)
            Cmd_.Parameters.AddWithValue("@NoTrans", strtrno)
            Cmd_.Parameters.AddWithValue("@KdLok", GV.User_Kdlok)
            Rdr_ = Cmd_.ExecuteReader
            Dim strCusTrNo As String
            Dim strJnSJ As String
            Dim decDsc As Decimal
            Dim Dis As Integer

            While Rdr_.Read
                strJnSJ = IIf(IsDBNull(Rdr_("JnSJ")), "", Rdr_("JnSJ"))
                strCusTrNo = IIf(IsDBNull(Rdr_("CusTrNo")), "", Rdr_("CusTrNo"))
                decDsc = IIf(IsDBNull(Rdr_("DiscP")), 0, Rdr_("DiscP"))
                ' A null or empty Addr counts as 0, so the DTSJ filter below always gets a number.
                ' A non-numeric Addr fails the conversion and ends up in the Catch.
                Dis = IIf(IsDBNull(Rdr_("Addr")) OrElse Rdr_("Addr").ToString = "", 0, Rdr_("Addr"))
                ' Every grid row with the same JnSJ, CusTrNo and Addr as this header row takes its
                ' DiscP. For example, DiscP 10 with Pdiskon 50000 sets PPN to 10 and PPNP to
                ' 500000.
                For Each rdisc As DataRow In DTSJ.Select("JnSJ = '" + strJnSJ.Trim + "' and CusTrNo = '" + strCusTrNo.Trim + "' and Addr = " + CStr(Dis), "No Urut")
                    rdisc("PPN") = decDsc
                    rdisc("PPNP") = decDsc * rdisc("Pdiskon")
                Next
            End While

            Rdr_.Close()
            ' This runs after the earlier pick, so when a matching AddrName is found the combo
            ' shows that row's MemberNo instead.
            If strNmAddr.Trim <> "" Then
                For Each drowaddr In DTAddr.Rows
                    If drowaddr("AddrName").ToString.Trim = strNmAddr.Trim Then
                        CboAddr.Text = drowaddr("MemberNo")
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            ' Errors are reported and swallowed. The connection is still closed below, and tampil
            ' keeps whatever value it had reached.
            MessageBox.Show("Loading Data Error: " + ex.Message)
        End Try
        Cn_.Close()
        If tampil = True Then
            ' With UserFlags 1 the Save tool and the row selectors are switched on. Any other
            ' value hides the row selectors and leaves Save as it was.
            If GV.UserFlags = 1 Then
                TBarMgr.Tools.Item("SAVE").SharedProps.Enabled = True
                Me.GridSJ.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                Me.GridSJ.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            End If
        End If

        Me.Cursor = Cursors.Default
        Return tampil
    End Function

End Class
