' Sets up the form when it opens: toolbar permissions, three DataTables bound to three combo
' boxes, and a reset of the form's many state fields. Frm_Load builds the table columns, then
' reads two result sets for the value in Periode_ over one MySQL connection and fills the first
' two tables, while the third gets columns but no rows. Column names, SQL text, widths and flag
' values all come from KlsKoneksi.FTT by index, so each index used to write a row or look up a
' combo column must resolve to a column name created earlier in the same method. Frm_Shown repeats
' the focus call once the form is visible.
Imports MySql.Data.MySqlClient

Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each form instance gets its own helper, which supplies the connection through F_con and
    ''' every string or setting through FTT.
    ''' </summary>
    Private KlsKoneksi As New WELTEVIK
    ''' <summary>
    ''' Used only for the rights check at the start of Load.
    ''' </summary>
    Private KlsUser As New WELTEVIKUser
    ''' <summary>
    ''' Set in Load from FTT(8), converted implicitly to Boolean.
    ''' </summary>
    Private Baru As Boolean
    ''' <summary>
    ''' Every field from here to the DataTables below is reset at the end of Load: strings to an
    ''' empty string, Integers to the value of FTT(38).
    ''' </summary>
    Private c7d8304bc2b046880d7e181374a0bdc9d As String
    Private cfcaf73d5513d181a4877bc9b487298b4 As String
    Private cb589f758bc783d87a375c9a83534cffa As String
    Private ca7d3996de7fdf4b497594e34d46bcc6f As String
    ''' <summary>
    ''' Assigned Now near the end of Load, so it holds the time loading finished, not the time the
    ''' form was constructed.
    ''' </summary>
    Private WaktuBuka As DateTime
    Private c18bc2d75cf26848fb22a538d5894d2f1 As Integer
    Private cf318ad8bec026a2894e4a2f860d5c235 As Integer
    Private c50117ad788bd9a8173fac8b39f6fda03 As Integer
    Private cf96916758506325dd40fbc3a77f7eb26 As Integer
    Private c7b27da56b7adbee60862544c247deaf1 As Integer
    Private c8d8cd927b160752890fc8f0e93561717 As Integer
    Private cace122ef5a222bded007f4b9e22e77c1 As Integer
    Private c0935f891c60844b0e6f86ec51f3de270 As Integer
    Private c832e96bb4331ddba4e5ed5fb6381a2fc As Integer
    Private c1e945a041821cb53c0f966050a241c14 As Integer
    Private c08d97c61983061212317653b10bdcdb1 As Integer
    Private c970bb187d5355aeb5df4a3db12c60dc6 As Integer
    Private c2c86fa007298223ae5b3537a22fb5a17 As String
    Private cadbd57d214e96a149fca6f0a882ae568 As String
    Private c5c6252000190a2b13044482a97356eba As String
    Private c752806a2f06b533a883a000a97544113 As String
    Private cf1a312eb45951a90e91cc7ac2b2c8f11 As String
    Private ca85dbb2e348d309a08fbd6aa2b953390 As String
    Private c9621db8f2b18d7a54197eec085ddff4e As String
    Private c4a0efcba5c20379fecf0bd33a18082b1 As String
    Private c17ea20a38440cfcd91d457a21a6e7ec3 As String
    Private c94b82d17d00a56fcb8e45c9a6e19277a As Integer
    Private c7402e2d1a370903c05143c74fbb45cb9 As Integer
    Private c4cd512a4d292159e812a4408bc7afc28 As Integer
    Private cc53f4a138da1d499cf1c421a5746d873 As Integer
    Private c3141ee71f39559dac30be4e645e88518 As Integer
    Private c5ad4fbcd80fc2146728e717cf08dfa6c As Integer
    Private c51e34e8dbb895f43568add4a8eb7c065 As Integer
    Private c76159b72f7f6477a8b71e47f5ffa359b As Integer
    Private cf55c15d6d6c4fb391a629341bdb25351 As Integer
    Private cdc1ea6c9a86615496428f8fa5ebde309 As Integer
    Private cd2cadc9c8f0f81fb390a221ff9c24732 As Integer
    Private cd87a3198ef05349f92fc02e361d745e8 As String
    Private cdf63cb03a7951175618a5302ccbd3bee As String
    Private c1e9b9eafb097adf00f500acc9e77973b As String
    Private c88d33b83b4eed2ac2fa98e31e158a521 As Integer
    Private cf820c138322c73a91198256d0f2b0bdb As Integer
    Private c1dc84a8599de2657e80fdedb51032653 As Integer
    Private c459f8439b5a619d126f5c6eb9380f92b As Integer
    Private cad4108423299bb00f0199890558b9b63 As String
    Private c7dd864974a9983637f1ba0e18491de9f As String
    Private c74c96f2197386b6d35db0d81eaba26b4 As Integer
    Private cc396edc8ba50f6cd7419e72515bd99d1 As Integer
    Private c10bc40ebd6681cc6c4d8e9c75b619d0f As Integer
    Private cc3369e6c023f62deb71f8909786b97c9 As Integer
    Private ce5c909c8055d9e6eb05fd54ec81b049c As Integer
    Private c1a38573266b52758f1e3e9376c7c6995 As Integer
    Private c11abb79f2dbc72714e820f23b82403d0 As Integer
    Private c340757df1758a6e3239afe809dc5ffcd As Integer
    Private c1c33512565c1dfd5223bcf86bc6e7bcb As Integer
    Private c42789f28c55abd7a36dddd444f300b1d As Integer
    Private c9fadfe76fb76501515966d57bd13f283 As String
    Private ca39059547a299e9f7a6df16bdc958eba As String
    Private c99426b5d2d73072ef510d3448ce6160c As String
    Private cd6c676e1d4ef9418e100dbd9cbec775b As String
    Private c038ed0cb738708ce1c7309420dbc419a As String
    Private c746eb5d757ae8843a892312ef3a3e456 As String
    Private cd4dfbee1720e479f8c59b1be4826ee05 As String
    Private ce731779322fdc95c2330600a5beb29c1 As String
    Private cc6dc83e9ed87b9f56e766f6cebfc664f As Integer
    Private ca0a638fa24f6bb7b1cd3af167013a67d As Integer
    Private ccd8dda41c00650841f6756c7547ab456 As Integer
    Private cb5f54285cee5e4a94d9f055903261073 As Integer
    Private c8e91868fe322a5fb0e2b580dc05c9c32 As Integer
    Private c3f706240bd5cf045fdc2f574d979e39f As Integer
    Private c88dc8e5cd423e739a3b71c083bcef669 As Integer
    Private c82de58b3217adec7b45fc166cf5ee7b9 As Integer
    Private cd164a2af4b2788d448d034a2cf934ca9 As Integer
    Private c2b6c7934bfdabc7d7905e6d1676cb7d0 As String
    Private c142f4072603b6b1954f44b797d6f8c8d As String
    ''' <summary>
    ''' Nothing uses these three tables: Load fills DtSales, DtCus and DtAddr for the sales,
    ''' customer and address drop-downs.
    ''' </summary>
    Private c1fc107e79af1ea90a7c5ee5a42035d49 As DataTable
    Private c10917c0bd49f298b05d52b3c237c83aa As DataTable
    Private c457607a1c6786c55a1e3f5d679b78811 As DataTable

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Passes the user's group and this form's Name to the rights check before any toolbar
        ' state is set.
        KlsUser.F_frmrights(Ps_Group, Me.Name.ToString)
        TBarMgr.Tools(KlsKoneksi.FTT(1).ToString).SharedProps.Enabled = KlsKoneksi.FTT(2)
        ' Only one of the two toolbar tools is set, depending on whether the group matches FTT(3);
        ' the other keeps whatever state it already had.
        If Ps_Group = KlsKoneksi.FTT(3) Then
            TBarMgr.Tools(KlsKoneksi.FTT(4)).SharedProps.Enabled = KlsKoneksi.FTT(5)
        Else
            TBarMgr.Tools(KlsKoneksi.FTT(6)).SharedProps.Enabled = KlsKoneksi.FTT(7)
        End If
        Baru = KlsKoneksi.FTT(8)

        ' Each table gets its own DataColumn objects because a DataColumn can belong to only one
        ' DataTable, and adding it to a second table throws.
        Dim Col1 As New DataColumn
        Dim Col2 As New DataColumn
        Dim Col3 As New DataColumn
        Dim Col004 As New DataColumn
        Dim Col005 As New DataColumn
        Dim Col006 As New DataColumn
        Dim Col007 As New DataColumn
        Dim Col008 As New DataColumn
        Col1.ColumnName = KlsKoneksi.FTT(9)
        Col2.ColumnName = KlsKoneksi.FTT(10)
        DtSales.Columns.Add(Col1)
        DtSales.Columns.Add(Col2)

        ' Reusing the FTT(9) and FTT(10) names here is allowed because column names only need to
        ' be unique within one table.
        Col3.ColumnName = KlsKoneksi.FTT(9)
        Col004.ColumnName = KlsKoneksi.FTT(10)
        Col005.ColumnName = KlsKoneksi.FTT(11)
        DtCus.Columns.Add(Col3)
        DtCus.Columns.Add(Col004)
        DtCus.Columns.Add(Col005)

        Col006.ColumnName = KlsKoneksi.FTT(12)
        Col007.ColumnName = KlsKoneksi.FTT(13)
        Col008.ColumnName = KlsKoneksi.FTT(14)
        DtAddr.Columns.Add(Col006)
        DtAddr.Columns.Add(Col007)
        DtAddr.Columns.Add(Col008)

        ' Any rows already in the tables are cleared so the queries below start from empty lists.
        DtSales.Rows.Clear()
        DtCus.Rows.Clear()
        DtAddr.Rows.Clear()

        Dim SqlConnection As New MySqlConnection
        ' The connection created on the line above is discarded and replaced by the one F_con
        ' builds from the server, user, password and database settings.
        SqlConnection = KlsKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' If anything in this block throws, the catch ends it and shows the error message. The tables then keep only
        ' the rows added so far, and the form still opens with partly filled or empty lists.
        Try
            SqlConnection.Open()
            Dim SQLCmd As String
            ' The query text is FTT(15), then Periode_ as text, then FTT(16); the second query
            ' below uses the same suffix with a different prefix.
            SQLCmd = KlsKoneksi.FTT(15) & Periode_.ToString & KlsKoneksi.FTT(16)
            Dim command As New MySqlCommand(SQLCmd, SqlConnection)
            Dim adapter1 As MySqlDataReader = command.ExecuteReader()
            While adapter1.Read()
                Dim Row11 As DataRow = DtSales.NewRow()
                ' IIf evaluates both branches, so the reader field is read even when it is DBNull;
                ' a DBNull becomes an empty string. Indexing the row by FTT(17) throws unless that
                ' name matches a DtSales column.
                Row11(KlsKoneksi.FTT(17)) = IIf(IsDBNull(adapter1(KlsKoneksi.FTT(18))), "", adapter1(KlsKoneksi.FTT(18)))
                Row11(KlsKoneksi.FTT(19)) = IIf(IsDBNull(adapter1(KlsKoneksi.FTT(20))), "", adapter1(KlsKoneksi.FTT(20)))
                DtSales.Rows.Add(Row11)
            End While
            ' The reader must be closed before the next ExecuteReader, because a MySqlConnection
            ' allows only one open reader at a time.
            adapter1.Close()

            SQLCmd = KlsKoneksi.FTT(21) & Periode_.ToString & KlsKoneksi.FTT(16)
            Dim cm As New MySqlCommand(SQLCmd, SqlConnection)
            Dim ad01 As MySqlDataReader = cm.ExecuteReader()
            While ad01.Read()
                Dim Row001 As DataRow = DtCus.NewRow()

                ' The row is written through FTT(22), FTT(23) and FTT(24), while the reader is
                ' read through FTT(18), FTT(20) and FTT(25). The first two read indexes are the
                ' same ones the sales query uses.
                Row001(KlsKoneksi.FTT(22)) = IIf(IsDBNull(ad01(KlsKoneksi.FTT(18))), "", ad01(KlsKoneksi.FTT(18)))
                Row001(KlsKoneksi.FTT(23)) = IIf(IsDBNull(ad01(KlsKoneksi.FTT(20))), "", ad01(KlsKoneksi.FTT(20)))
                Row001(KlsKoneksi.FTT(24)) = IIf(IsDBNull(ad01(KlsKoneksi.FTT(25))), "", ad01(KlsKoneksi.FTT(25)))
                DtCus.Rows.Add(Row001)
            End While
            ad01.Close()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
        ' Runs after the Try whether or not it threw, because the Catch only shows the message and
        ' does not rethrow.
        SqlConnection.Close()

        ' Binding the table creates the combo's first band from the table's columns, so each key
        ' passed to Columns below must name a column of the bound table.
        CboCus.DataSource = DtCus
        CboCus.DisplayLayout.Bands(0).Columns(KlsKoneksi.FTT(19)).Width = KlsKoneksi.FTT(26)
        CboCus.DisplayLayout.Bands(0).Columns(KlsKoneksi.FTT(27)).Width = KlsKoneksi.FTT(28)

        CBoSales.DataSource = DtSales
        ' Uses the same column keys as the customer combo but the widths from FTT(29) and FTT(30).
        CBoSales.DisplayLayout.Bands(0).Columns(KlsKoneksi.FTT(19)).Width = KlsKoneksi.FTT(29)
        CBoSales.DisplayLayout.Bands(0).Columns(KlsKoneksi.FTT(27)).Width = KlsKoneksi.FTT(30)

        ' No rows are added to DtAddr in this method, so this combo opens with columns and no
        ' entries.
        CboAddr.DataSource = DtAddr
        CboAddr.DisplayLayout.Bands(0).Columns(KlsKoneksi.FTT(31)).Width = KlsKoneksi.FTT(32)
        CboAddr.DisplayLayout.Bands(0).Columns(KlsKoneksi.FTT(33)).Width = KlsKoneksi.FTT(34)
        ' Hidden takes FTT(36) through an implicit conversion to Boolean.
        CboAddr.DisplayLayout.Bands(0).Columns(KlsKoneksi.FTT(35)).Hidden = KlsKoneksi.FTT(36)

        c7d8304bc2b046880d7e181374a0bdc9d = ""
        WaktuBuka = Now
        cfcaf73d5513d181a4877bc9b487298b4 = ""
        cb589f758bc783d87a375c9a83534cffa = ""
        ca7d3996de7fdf4b497594e34d46bcc6f = ""
        ' Each Integer field takes FTT(38) through an implicit conversion, so if that value cannot
        ' be converted to Integer, Load fails at the first of these lines.
        c18bc2d75cf26848fb22a538d5894d2f1 = KlsKoneksi.FTT(38)
        cf318ad8bec026a2894e4a2f860d5c235 = KlsKoneksi.FTT(38)
        c50117ad788bd9a8173fac8b39f6fda03 = KlsKoneksi.FTT(38)
        cf96916758506325dd40fbc3a77f7eb26 = KlsKoneksi.FTT(38)
        c7b27da56b7adbee60862544c247deaf1 = KlsKoneksi.FTT(38)
        c8d8cd927b160752890fc8f0e93561717 = KlsKoneksi.FTT(38)
        cace122ef5a222bded007f4b9e22e77c1 = KlsKoneksi.FTT(38)
        c0935f891c60844b0e6f86ec51f3de270 = KlsKoneksi.FTT(38)
        c832e96bb4331ddba4e5ed5fb6381a2fc = KlsKoneksi.FTT(38)
        c1e945a041821cb53c0f966050a241c14 = KlsKoneksi.FTT(38)
        c08d97c61983061212317653b10bdcdb1 = KlsKoneksi.FTT(38)
        c970bb187d5355aeb5df4a3db12c60dc6 = KlsKoneksi.FTT(38)
        c2c86fa007298223ae5b3537a22fb5a17 = ""
        cadbd57d214e96a149fca6f0a882ae568 = ""
        c5c6252000190a2b13044482a97356eba = ""
        c752806a2f06b533a883a000a97544113 = ""
        cf1a312eb45951a90e91cc7ac2b2c8f11 = ""
        ca85dbb2e348d309a08fbd6aa2b953390 = ""
        c9621db8f2b18d7a54197eec085ddff4e = ""
        c4a0efcba5c20379fecf0bd33a18082b1 = ""
        c17ea20a38440cfcd91d457a21a6e7ec3 = ""
        c94b82d17d00a56fcb8e45c9a6e19277a = KlsKoneksi.FTT(38)
        c7402e2d1a370903c05143c74fbb45cb9 = KlsKoneksi.FTT(38)
        c4cd512a4d292159e812a4408bc7afc28 = KlsKoneksi.FTT(38)
        cc53f4a138da1d499cf1c421a5746d873 = KlsKoneksi.FTT(38)
        c3141ee71f39559dac30be4e645e88518 = KlsKoneksi.FTT(38)
        c5ad4fbcd80fc2146728e717cf08dfa6c = KlsKoneksi.FTT(38)
        c51e34e8dbb895f43568add4a8eb7c065 = KlsKoneksi.FTT(38)
        c76159b72f7f6477a8b71e47f5ffa359b = KlsKoneksi.FTT(38)
        cf55c15d6d6c4fb391a629341bdb25351 = KlsKoneksi.FTT(38)
        cdc1ea6c9a86615496428f8fa5ebde309 = KlsKoneksi.FTT(38)
        cd2cadc9c8f0f81fb390a221ff9c24732 = KlsKoneksi.FTT(38)
        cd87a3198ef05349f92fc02e361d745e8 = ""
        cdf63cb03a7951175618a5302ccbd3bee = ""
        c1e9b9eafb097adf00f500acc9e77973b = ""
        c88d33b83b4eed2ac2fa98e31e158a521 = KlsKoneksi.FTT(38)
        cf820c138322c73a91198256d0f2b0bdb = KlsKoneksi.FTT(38)
        c1dc84a8599de2657e80fdedb51032653 = KlsKoneksi.FTT(38)
        c459f8439b5a619d126f5c6eb9380f92b = KlsKoneksi.FTT(38)
        cad4108423299bb00f0199890558b9b63 = ""
        c7dd864974a9983637f1ba0e18491de9f = ""
        c74c96f2197386b6d35db0d81eaba26b4 = KlsKoneksi.FTT(38)
        cc396edc8ba50f6cd7419e72515bd99d1 = KlsKoneksi.FTT(38)
        c10bc40ebd6681cc6c4d8e9c75b619d0f = KlsKoneksi.FTT(38)
        cc3369e6c023f62deb71f8909786b97c9 = KlsKoneksi.FTT(38)
        ce5c909c8055d9e6eb05fd54ec81b049c = KlsKoneksi.FTT(38)
        c1a38573266b52758f1e3e9376c7c6995 = KlsKoneksi.FTT(38)
        c11abb79f2dbc72714e820f23b82403d0 = KlsKoneksi.FTT(38)
        c340757df1758a6e3239afe809dc5ffcd = KlsKoneksi.FTT(38)
        c1c33512565c1dfd5223bcf86bc6e7bcb = KlsKoneksi.FTT(38)
        c42789f28c55abd7a36dddd444f300b1d = KlsKoneksi.FTT(38)
        c9fadfe76fb76501515966d57bd13f283 = ""
        ca39059547a299e9f7a6df16bdc958eba = ""
        c99426b5d2d73072ef510d3448ce6160c = ""
        cd6c676e1d4ef9418e100dbd9cbec775b = ""
        c038ed0cb738708ce1c7309420dbc419a = ""
        c746eb5d757ae8843a892312ef3a3e456 = ""
        cd4dfbee1720e479f8c59b1be4826ee05 = ""
        ce731779322fdc95c2330600a5beb29c1 = ""
        cc6dc83e9ed87b9f56e766f6cebfc664f = KlsKoneksi.FTT(38)
        ca0a638fa24f6bb7b1cd3af167013a67d = KlsKoneksi.FTT(38)
        ccd8dda41c00650841f6756c7547ab456 = KlsKoneksi.FTT(38)
        cb5f54285cee5e4a94d9f055903261073 = KlsKoneksi.FTT(38)
        c8e91868fe322a5fb0e2b580dc05c9c32 = KlsKoneksi.FTT(38)
        c3f706240bd5cf045fdc2f574d979e39f = KlsKoneksi.FTT(38)
        c88dc8e5cd423e739a3b71c083bcef669 = KlsKoneksi.FTT(38)
        c82de58b3217adec7b45fc166cf5ee7b9 = KlsKoneksi.FTT(38)
        cd164a2af4b2788d448d034a2cf934ca9 = KlsKoneksi.FTT(38)
        c2b6c7934bfdabc7d7905e6d1676cb7d0 = ""
        c142f4072603b6b1954f44b797d6f8c8d = ""

        ' During Load the form is not visible yet, so this call can have no effect; Frm_Shown
        ' calls it again.
        TBoxProduk.Focus()

    End Sub

    ''' <summary>
    ''' Shown fires once the form is first displayed, when the product text box can actually take
    ''' focus.
    ''' </summary>
    Private Sub Frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim IsFocused As Boolean = TBoxProduk.Focus()
    End Sub
End Class
