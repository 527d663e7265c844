' Loads the units of measure for a product into DTProd and resets the order form to a blank entry
' state. PUnit opens a MySQL connection from Con and calls the SP_Get_Uom stored procedure with
' the product code as a parameter. It then copies each row's Unit_Nm and Def_Sat into DTProd.
' PClear clears the rows of DTCO and DtJadwal, resets the input controls and cached customer,
' address and total fields, re-enables the Save and Close tools, sets Cek_Add and focuses TBoxNo.
Imports MySql.Data.MySqlClient
Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    Dim Con As New WELTEVIK
    Dim Cek_Add As Boolean
    Dim MyConn As MySqlConnection
    Dim MyCommand As MySqlCommand
    Dim DTProd As New DataTable
    Dim StrDefWrh As String
    Dim StrKdPos As String
    Dim StrCustNm As String
    Dim StrUnit As String
    Dim StrAlmt As String
    Dim StrNoPOL As String
    Dim StrKota As String
    Dim StrJenisCO As String
    Dim StrProv As String
    Dim StrDefWrhDes As String
    Dim DTanggal1, DTanggal3 As Date
    Dim CTot, CDisc, CBayar As Decimal
    Dim Nomor As Integer

    Public Sub PUnit(ByVal strprod As String)
        MyConn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            MyConn.Open()
            ' Only the database name is concatenated into the SQL text; the product code travels
            ' as the @prod parameter.
            StrSql = "CALL `" & SvrDB_ & "`.`SP_Get_Uom`(@prod)"
            MyCommand = New MySqlCommand(StrSql, MyConn)
            MyCommand.Parameters.AddWithValue("@prod", strprod)
            Dim MyReader As MySqlDataReader
            MyReader = MyCommand.ExecuteReader
            ' Rows are cleared only after the call succeeds, so a failed open or call leaves the
            ' previous units in DTProd.
            DTProd.Rows.Clear()
            Do While MyReader.Read
                Dim DR As DataRow
                ' DR(0) and DR(1) require DTProd to already have at least two columns.
                DR = DTProd.NewRow
                ' A null Unit_Nm becomes "" and a null Def_Sat becomes 0, so rows never hold
                ' DBNull.
                DR(0) = IIf(IsDBNull(MyReader.Item("Unit_Nm")) = True, "", MyReader.Item("Unit_Nm"))
                DR(1) = IIf(IsDBNull(MyReader.Item("Def_Sat")) = True, 0, MyReader.Item("Def_Sat"))
                DTProd.Rows.Add(DR)
            Loop
            MyReader.Close()
        Catch myerror As Exception
            Dim TDialog As DialogResult
            TDialog = MessageBox.Show("GET Satuan Error = " + myerror.Message)
        End Try
        ' Runs after the Try whether or not an error was caught and shown.
        MyConn.Close()
    End Sub

    'PClear
    Public Sub PClear()
        ErrProv.Clear()
        DTCO.Rows.Clear()
        DtJadwal.Rows.Clear()
        RBtn3.Checked = True
        TBoxNo.Text = ""
        DtpTgl.Value = Now
        CboCus.Text = ""
        TBoxPO.Text = ""
        TBoxNo1.Text = ""
        CBoSales.Text = ""
        TBoxKet.Text = ""
        DtpDel.Value = Now
        NUDLama.Text = 0
        NUDLama.Enabled = True
        CBoJenis.Text = "INCLUDE"
        CEdtDP.Value = 0
        CEdtDisc.Value = 0
        CEdtDiscA.Value = 0
        CEdtTotal.Value = 0
        CEdtPPN.Value = 0
        CEdtBayar.Value = 0
        CboAddr.Text = ""
        StrUnit = ""
        StrCustNm = ""
        StrAlmt = ""
        StrKota = ""
        StrProv = ""
        ' The warehouse description gets a default while StrDefWrh itself is left empty.
        StrDefWrhDes = "KIR WAREHOUSE"
        StrJenisCO = "INCLUDE"
        StrNoPOL = ""
        StrKdPos = ""
        DTanggal1 = Now
        DTanggal3 = Now
        CTot = 0
        CDisc = 0
        CBayar = 0
        StrDefWrh = ""
        Nomor = 0
        BtnJadwal.Enabled = True
        TBarMgr.Tools("Close").SharedProps.Enabled = True
        TBarMgr.Tools("Save").SharedProps.Enabled = True
        GrdCO.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Cek_Add = True
        TBoxNo.Focus()
    End Sub
End Class
