Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win
Partial Public Class FrmProduk
    Inherits System.Windows.Forms.Form

    ' Values only this form uses: the tree flag and the left/right panel state the load resets,
    ' and the search filter the product list is read with.
    Dim tree As Integer
    Dim detailafter As Boolean
    Dim namaleft, namaleft2, namaleft3, stringright, childtext, produk_id As String
    Dim detailid1, detailid2, detailid3, Detailidtop As String
    ''' <summary>
    ''' Starts empty, so the first load reads the product list with no search text between the two
    ''' query pieces.
    ''' </summary>
    Dim StrSearchProduk As String = ""
    ''' <summary>
    ''' Each time the form becomes active, the cursor returns to the product code box.
    ''' </summary>
    Private Sub FrmProduk_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TBoxPProduct.Focus()
    End Sub

    ''' <summary>
    ''' Repeats the toolbar setup from the load handler, so the tool states are set again whenever
    ''' the form takes focus.
    ''' </summary>
    Private Sub FrmProduk_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        WELTEVIKUser.F_frmrights(Ps_Group, something(170186))
        ' A tool is enabled only when its looked-up number is nonzero.
        TBarMgr.Tools(new_id(116630)).SharedProps.Enabled = new_id(116634) <> 0
        ' The value of Ps_ap11 decides which of two tools gets set.
        If Ps_ap11 = new_id(116638) Then
            TBarMgr.Tools(new_id(116642)).SharedProps.Enabled = new_id(116646) <> 0
        Else
            TBarMgr.Tools(new_id(116650)).SharedProps.Enabled = new_id(116654) <> 0
        End If

    End Sub

    Private Sub FrmProduk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WELTEVIKUser.F_frmrights(Ps_Group, something(170186))
        TBarMgr.Tools(new_id(116658)).SharedProps.Enabled = new_id(116662) <> 0
        If Ps_ap11 = new_id(116666) Then
            TBarMgr.Tools(new_id(116670)).SharedProps.Enabled = new_id(116674) <> 0
        Else
            TBarMgr.Tools(new_id(116678)).SharedProps.Enabled = new_id(116682) <> 0
        End If
        detailafter = new_id(116686) <> 0
        ' The three New buttons are touched only when tree equals the looked-up value; otherwise
        ' they keep their designer state.
        If tree = new_id(116690) Then
            BtnPNew.Enabled = new_id(116694) <> 0
            BtnTNew.Enabled = new_id(116698) <> 0
            BtnKNew.Enabled = new_id(116702) <> 0
        End If
        '/*****refresh left top = null
        namaleft = "" : namaleft2 = "" : namaleft3 = "" : stringright = "" : childtext = "" : produk_id = new_id(116706)
        ' The detail ids are cleared together with the names above, so no earlier selection
        ' carries into a fresh load.
        detailid1 = "" : detailid2 = "" : detailid3 = "" : Detailidtop = ""
        ErrProv.Clear()
        ' Baru marks new-product mode; activating a grid row sets it back to False.
        Baru = True
        ' Products load before categories, and each refresh opens and closes its own connection.
        PRefresh()
        RefreshKat()
    End Sub
    ''' <summary>
    ''' Fills DTProduk from the product query, filtered by StrSearchProduk, giving each row a
    ''' running number and replacing database nulls with "" or a numeric default.
    ''' </summary>
    Sub PRefresh()
        Dim cn As New MySqlConnection
        cn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cn.Open()
            Dim no As Integer, sql As String, cmd As MySqlCommand, rs As MySqlDataReader
            Dim rw As DataRow
            no = new_id(116710)
            sql = something(170203) + StrSearchProduk + something(170439)
            cmd = New MySqlCommand(sql, cn)
            rs = cmd.ExecuteReader
            ' The rows are cleared only after the reader opens, so a failed query leaves the
            ' previous rows on screen.
            DTProduk.Rows.Clear()
            While rs.Read
                ' Numbering starts from the looked-up base and grows by the looked-up step, so
                ' with base 0 and step 1 the rows read 1, 2, 3.
                no = no + new_id(116714)
                rw = DTProduk.NewRow
                rw(new_id(116718)) = no
                ' IIf evaluates both branches, which is harmless here because reading the column
                ' again only returns the same value.
                rw(new_id(116722)) = IIf(IsDBNull(rs(something(1680))), "", rs(something(1680)))
                rw(new_id(116726)) = IIf(IsDBNull(rs(something(692))), "", rs(something(692)))
                rw(new_id(116730)) = IIf(IsDBNull(rs(something(81833))), "", rs(something(81833)))
                rw(new_id(116734)) = IIf(IsDBNull(rs(something(135642))), new_id(116738), rs(something(135642)))
                rw(new_id(116742)) = IIf(IsDBNull(rs(something(2762))), "", rs(something(2762)))
                rw(new_id(116746)) = IIf(IsDBNull(rs(something(81850))), "", rs(something(81850)))
                rw(new_id(116750)) = IIf(IsDBNull(rs(something(1664))), new_id(116754), rs(something(1664)))
                rw(new_id(116758)) = IIf(IsDBNull(rs(something(169222))), new_id(116762), rs(something(169222)))
                rw(new_id(116766)) = IIf(IsDBNull(rs(something(81826))), new_id(116770), rs(something(81826)))
                ' Each row gets one of two texts, depending on whether the tested cell equals the
                ' looked-up text.
                If rw(new_id(116774)) = something(6217) Then
                    rw(new_id(116782)) = something(170136)
                Else
                    rw(new_id(116786)) = something(170141)
                End If
                DTProduk.Rows.Add(rw)
            End While
            rs.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Close runs after the Try block, so the connection is closed even when the error message
        ' was shown.
        cn.Close()
    End Sub
    ''' <summary>
    ''' Loads every category name into three lists at once, so the category choices on the product,
    ''' type and category tabs match.
    ''' </summary>
    Sub RefreshKat()
        Dim cn As New MySqlConnection
        cn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cn.Open()
            Dim sql As String, cmd As MySqlCommand, rs As MySqlDataReader, str As String
            sql = something(170478)
            cmd = New MySqlCommand(sql, cn)
            rs = cmd.ExecuteReader
            ' All three lists are cleared before the read, so a failure partway leaves them
            ' holding only the names read so far.
            CBoxPKat.Items.Clear()
            LBoxCategory.Items.Clear()
            CBoxTKategori.Items.Clear()
            While rs.Read
                str = IIf(IsDBNull(rs(something(692))), "", rs(something(692)))
                Dim lb1 = LBoxCategory.Items.Add(str)
                Dim lb2 = CBoxPKat.Items.Add(str)
                Dim lb3 = CBoxTKategori.Items.Add(str)
            End While
            rs.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cn.Close()
    End Sub
    Sub RefreshTipe()
        Dim cn As New MySqlConnection
        cn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cn.Open()
            Dim sql As String, cmd As MySqlCommand, rs As MySqlDataReader
            sql = something(170616)
            cmd = New MySqlCommand(sql, cn)
            rs = cmd.ExecuteReader
            LBoxTipe.Items.Clear()
            While rs.Read
                ' Each entry joins two columns with a separator text, and a null column becomes
                ' "".
                LBoxTipe.Items.Add(IIf(IsDBNull(rs(something(81833))), "", rs(something(81833))) & something(170778) & IIf(IsDBNull(rs(something(692))), "", rs(something(692))))
            End While
            rs.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cn.Close()
    End Sub
    ''' <summary>
    ''' Called when a grid row is activated, after an Enter lookup and when the type box gains
    ''' focus, to list only the types of the given category.
    ''' </summary>
    Sub RefreshTipe1(ByVal strcat As String)
        Dim cn As New MySqlConnection
        cn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' This list is cleared before the connection opens, so a connection failure leaves it
        ' empty.
        CBoxPTipe.Items.Clear()
        Try
            cn.Open()
            Dim sql As String, cmd As MySqlCommand, rs As MySqlDataReader, str As String
            ' EscapeSql turns a Nothing category into "" and escapes its quotes before it is
            ' joined into the query.
            sql = something(170785) + EscapeSql(strcat) + something(151158)
            cmd = New MySqlCommand(sql, cn)
            rs = cmd.ExecuteReader
            While rs.Read
                str = IIf(IsDBNull(rs(something(692))), "", rs(something(692)))
                CBoxPTipe.Items.Add(str)
            End While
            rs.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cn.Close()
    End Sub

    ' Hidden lookups: these texts and numbers are named only by number; they are read by name from
    ' the program's resources, none of which is shipped here, so each reads as Nothing (or 0).
    Private Function something(ByVal n As Integer) As String
        Return My.Resources.ResourceManager.GetString("something" & n)
    End Function
    Private Function new_id(ByVal n As Integer) As Integer
        ' Val reads the leading number of the text, so "12" gives 12, and CInt then rounds it to
        ' an Integer.
        Return CInt(Val(My.Resources.ResourceManager.GetString("new_id" & n)))
    End Function
End Class
