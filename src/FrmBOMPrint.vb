' Lets the user pick a product and preview its bill-of-materials check sheet in a report viewer.
' Load fills the product combo from trBOMInJualH. The preview button then reads that product's
' detail rows from trBOMInJualD into the Aset table of a new DSMaster, turning flag fields into "X
' " marks, and writes up to six material names into the first row. It binds the dataset to
' RptFrmBOMPrint with a user and time stamp. Both queries rely on the shared settings Ps_Server,
' Ps_User_A, Ps_Pass_S and SvrDB_, and each opens its own connection.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

''' <summary>
''' This form previews the bill-of-materials check sheet for one product. Print and export are shown
''' only when SNServer is True.
''' </summary>
Public Class FrmBOMPrint
    ''' <summary>
    ''' Its F_con method builds every MySqlConnection in this form from the shared server, user,
    ''' password and schema settings, both in Load and in the preview.
    ''' </summary>
    Dim F_WELTEVIK As New WELTEVIK
    Dim M_WELTEVIKTra As New WELTEVIKTra
    Dim M_WELTEVIKUser As New WELTEVIKUser
    ''' <summary>
    ''' Load replaces this instance with the connection returned by F_con, so the object created
    ''' here is never the one opened.
    ''' </summary>
    Dim sqlConnection1 As New MySqlConnection
    Dim cmd As MySqlCommand
    Dim StrSql As String
    ''' <summary>
    ''' Form-level table that holds the product list and stays bound to CBoProduk after Load, so the
    ''' combo's rows live as long as the form.
    ''' </summary>
    Dim ds As New DataTable
    Public intfprint As Integer
    ' Print and export stay on in the viewer.
    Dim SNServer As Boolean = True
    ''' <summary>
    ''' The product combo is filled with the distinct codes and names from trBOMInJualH in the
    ''' SvrDB_ schema.
    ''' </summary>
    Private Sub FrmBOMPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both columns are added without a DataType, so ADO.NET makes them String columns; column
        ' 0 receives KdProduk and column 1 NamaProduk, in the order the width settings below rely
        ' on.
        Dim New_column1 As New DataColumn
        Dim New_column2 As New DataColumn

        New_column1.ColumnName = "Nama Produk"
        New_column2.ColumnName = "NamaProduk"

        ds.Columns.Add(New_column1)
        ds.Columns.Add(New_column2)

        ' SvrDB_ is passed here for the connection and is also joined into the SQL as the schema
        ' prefix of trBOMInJualH.
        sqlConnection1 = F_WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            sqlConnection1.Open()
            ' DISTINCT works on the code and name pair, so a code stored with two different names
            ' appears twice in the combo.
            StrSql = "Select distinct bh.KdProduk,bh.NamaProduk From " & SvrDB_ & ".trBOMInJualH bh "
            cmd = New MySqlCommand(StrSql, sqlConnection1)
            Dim reader As MySqlDataReader = cmd.ExecuteReader()
            Do While reader.Read()
                Dim rows As DataRow
                rows = ds.NewRow
                ' A NULL code or name becomes "", so the combo never holds DBNull; IIf evaluates
                ' both branches, so the column is read in either case.
                rows(0) = IIf(IsDBNull(reader("KdProduk")), "", reader("KdProduk"))
                rows(1) = IIf(IsDBNull(reader("NamaProduk")), "", reader("NamaProduk"))
                ds.Rows.Add(rows)
            Loop
            ' If a read fails partway, this Close is skipped, but the Catch swallows the error and
            ' execution still reaches the connection Close below.
            reader.Close()
        Catch ex As Exception
            MessageBox.Show("Error call datatable Materials : " & ex.Message)
        End Try
        ' Runs after success and failure alike, and the combo is then bound to whatever rows were
        ' read, which may be none.
        sqlConnection1.Close()
        CBoProduk.DataSource = ds
        ' Widths are set by index, so they assume the two-column layout built at the top of Load.
        CBoProduk.DisplayLayout.Bands(0).Columns(0).Width = 150
        CBoProduk.DisplayLayout.Bands(0).Columns(1).Width = 400
    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Only an exact height of 95 counts as expanded; any other height, including a designer
        ' height other than 49 or 95, takes the Else branch and is set to 95.
        If UltraGroupBox1.Height = 95 Then
            UltraGroupBox1.Height = 49
            LblMin.Text = "▲ Min"
            ' The top padding keeps the viewer below the group box: 60 against a height of 49
            ' leaves 11 pixels, and 100 against 95 leaves 5.
            CRptV.DockPadding.Top = 60
        Else
            LblMin.Text = "▼ Max"
            UltraGroupBox1.Height = 95
            CRptV.DockPadding.Top = 100
        End If
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' Only an empty text is rejected; typed text that matches no code passes and yields an
        ' empty report.
        If CBoProduk.Text = "" Then
            MessageBox.Show("Pilih dulu Nama Produk")
            CBoProduk.Focus()
        Else
            Dim MySqlConn As New MySqlConnection
            Dim StrSqlRpt As String

            ' The wait cursor is reset near the end of this branch, and that reset is reached
            ' after a query error too, because the Catch below does not rethrow.
            Me.Cursor = Cursors.WaitCursor
            StrSqlRpt = ""
            MySqlConn = F_WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            ' A fresh DSMaster is made on each preview, so its Aset table holds only this
            ' product's rows and is the data source the report receives.
            Dim StrDataset As New DSMaster
            Dim objRpt As RptFrmBOMPrint
            Dim stET As String
            Try
                MySqlConn.Open()
                'detail
                StrSqlRpt = "SELECT b.Noo,b.TglTrans,b.KdProduk,b.NamaProduk,lh.bahanbaku, " & _
                         "b.Qty,b.Totneed,b.Stock,b.JumOrder,b.JumOrderStck,b.Perlu," & _
                         "b.kQty,b.Salah,b.kSatuan,b.kSerialNo,b.kMerk,b.kType,b.kModel," & _
                         "b.kDimensi,b.kColor,b.kProduksi,b.kKuantitas,b.kKeterangan," & _
                         "b.Qty1,b.Satuan1,b.SerialNo1,b.Merk1,b.Type1,b.Model1,b.Dimensi1," & _
                         "b.Color1,b.Produksi1,b.Kuantitas1,b.Keterangan1,b.Price1, " & _
                         "b.Qty2,b.Satuan2,b.SerialNo2,b.Merk2,b.Type2,b.Model2,b.Dimensi2," & _
                         "b.Color2,b.Produksi2,b.Kuantitas2,b.Keterangan2,b.Price2, " & _
                         "b.Qty3,b.Satuan3,b.SerialNo3,b.Merk3,b.Type3,b.Model3,b.Dimensi3," & _
                         "b.Color3,b.Produksi3,b.Kuantitas3,b.Keterangan3,b.Price3, " & _
                         "b.Qty4,b.Satuan4,b.SerialNo4,b.Merk4,b.Type4,b.Model4,b.Dimensi4," & _
                         "b.Color4,b.Produksi4,b.Kuantitas4,b.Keterangan4,b.Price4, " & _
                         "b.Qty5,b.Satuan5,b.SerialNo5,b.Merk5,b.Type5,b.Model5,b.Dimensi5," & _
                         "b.Color5,b.Produksi5,b.Kuantitas5,b.Keterangan5,b.Price5, " & _
                         "b.ADDQty2,b.ADDSatuan2,b.ADDSerialNo2,b.ADDMerk2,b.ADDType2,b.ADDModel2,b.ADDDimensi2," & _
                         "b.ADDColor2,b.ADDProduksi2,b.ADDKuantitas2,b.ADDKeterangan2,b.ADDPrice2, " & _
                         "b.Exist,b.Status,b.KdBarang1,b.KdBarang2,b.KdBarang3,b.KdBarang4,b.KdBarang5 " & _
                         "from " & SvrDB_ & ".trBOMInJualD b left join mstbahan lh on b.kdbarang1=lh.kdbahan " & _
                         "where b.KdProduk = @KdProduk"
                ' The left join keeps detail rows with no matching mstbahan entry, whose bahanbaku
                ' then arrives as NULL and is stored as "". mstbahan has no SvrDB_ prefix, so it
                ' is looked up in the connection's current database.
                Dim CmdDAset As New MySqlCommand(StrSqlRpt, MySqlConn)
                ' The combo text is sent as the product code, so only rows whose KdProduk equals
                ' that text exactly are returned. It is passed as a parameter, while SvrDB_ is
                ' joined into the SQL as the schema name.
                CmdDAset.Parameters.AddWithValue("@KdProduk", CBoProduk.Text)
                Dim MySqlDAset As MySqlDataReader = CmdDAset.ExecuteReader()

                StrDataset.Tables("Aset").Clear()
                While MySqlDAset.Read
                    Dim rowV As DataRow
                    rowV = StrDataset.Tables("Aset").NewRow
                    ' Fields are copied by position, so the Aset column order must match these
                    ' indices; NamaProduk goes to 2 and KdProduk to 3, the reverse of their order
                    ' in the SELECT.
                    rowV(0) = IIf(IsDBNull(MySqlDAset("Noo")), "", MySqlDAset("Noo"))
                    rowV(1) = IIf(IsDBNull(MySqlDAset("TglTrans")), "", MySqlDAset("TglTrans"))
                    rowV(2) = IIf(IsDBNull(MySqlDAset("NamaProduk")), "", MySqlDAset("NamaProduk"))
                    rowV(3) = IIf(IsDBNull(MySqlDAset("KdProduk")), "", MySqlDAset("KdProduk"))
                    rowV(4) = IIf(IsDBNull(MySqlDAset("BahanBaku")), "", MySqlDAset("BahanBaku"))
                    rowV(5) = IIf(IsDBNull(MySqlDAset("Qty")), "", MySqlDAset("Qty"))
                    rowV(6) = IIf(IsDBNull(MySqlDAset("Totneed")), "", MySqlDAset("Totneed"))
                    rowV(7) = IIf(IsDBNull(MySqlDAset("Stock")), "", MySqlDAset("Stock"))
                    rowV(8) = IIf(IsDBNull(MySqlDAset("JumOrder")), "", MySqlDAset("JumOrder"))
                    rowV(9) = IIf(IsDBNull(MySqlDAset("JumOrderStck")), "", MySqlDAset("JumOrderStck"))
                    rowV(10) = IIf(IsDBNull(MySqlDAset("Perlu")), "", MySqlDAset("Perlu"))
                    rowV(11) = IIf(IsDBNull(MySqlDAset("kQty")), "", MySqlDAset("kQty"))
                    rowV(12) = IIf(IsDBNull(MySqlDAset("Salah")), "", MySqlDAset("Salah"))
                    rowV(13) = IIf(IsDBNull(MySqlDAset("kSatuan")), "", MySqlDAset("kSatuan"))
                    rowV(14) = IIf(IsDBNull(MySqlDAset("kSerialNo")), "", MySqlDAset("kSerialNo"))
                    rowV(15) = IIf(IsDBNull(MySqlDAset("kMerk")), "", MySqlDAset("kMerk"))
                    rowV(16) = IIf(IsDBNull(MySqlDAset("kType")), "", MySqlDAset("kType"))
                    ' Each cell listed here keeps only a mark: a value equal to "True" becomes "X
                    ' ", and anything else, including the "" stored for NULL, becomes "". For
                    ' example, "True" prints as "X ", while "False" or "7" prints blank.
                    If rowV(6) = "True" Then rowV(6) = "X " Else rowV(6) = ""
                    If rowV(7) = "True" Then rowV(7) = "X " Else rowV(7) = ""
                    If rowV(8) = "True" Then rowV(8) = "X " Else rowV(8) = ""
                    If rowV(9) = "True" Then rowV(9) = "X " Else rowV(9) = ""
                    If rowV(10) = "True" Then rowV(10) = "X " Else rowV(10) = ""
                    If rowV(11) = "True" Then rowV(11) = "X " Else rowV(11) = ""
                    If rowV(12) = "True" Then rowV(12) = "X " Else rowV(12) = ""
                    If rowV(13) = "True" Then rowV(13) = "X " Else rowV(13) = ""
                    If rowV(14) = "True" Then rowV(14) = "X " Else rowV(14) = ""
                    If rowV(15) = "True" Then rowV(15) = "X " Else rowV(15) = ""
                    If rowV(16) = "True" Then rowV(16) = "X " Else rowV(16) = ""
                    rowV(17) = IIf(IsDBNull(MySqlDAset("kModel")), "", MySqlDAset("kModel"))
                    rowV(18) = IIf(IsDBNull(MySqlDAset("kDimensi")), "", MySqlDAset("kDimensi"))
                    rowV(19) = IIf(IsDBNull(MySqlDAset("kColor")), "", MySqlDAset("kColor"))
                    rowV(20) = IIf(IsDBNull(MySqlDAset("kProduksi")), "", MySqlDAset("kProduksi"))
                    rowV(21) = IIf(IsDBNull(MySqlDAset("kKuantitas")), "", MySqlDAset("kKuantitas"))
                    rowV(22) = IIf(IsDBNull(MySqlDAset("kKeterangan")), "", MySqlDAset("kKeterangan"))
                    rowV(23) = IIf(IsDBNull(MySqlDAset("Qty1")), "", MySqlDAset("Qty1"))
                    rowV(24) = IIf(IsDBNull(MySqlDAset("Satuan1")), "", MySqlDAset("Satuan1"))
                    rowV(25) = IIf(IsDBNull(MySqlDAset("SerialNo1")), "", MySqlDAset("SerialNo1"))
                    rowV(26) = IIf(IsDBNull(MySqlDAset("Merk1")), "", MySqlDAset("Merk1"))
                    rowV(27) = IIf(IsDBNull(MySqlDAset("Type1")), "", MySqlDAset("Type1"))
                    ' Only 26 and 27 of the block just filled are turned into marks; 23 to 25 and
                    ' 28 to 29 keep the values as read.
                    If rowV(26) = "True" Then rowV(26) = "X " Else rowV(26) = ""
                    If rowV(27) = "True" Then rowV(27) = "X " Else rowV(27) = ""
                    rowV(28) = IIf(IsDBNull(MySqlDAset("Model1")), "", MySqlDAset("Model1"))
                    rowV(29) = IIf(IsDBNull(MySqlDAset("Dimensi1")), "", MySqlDAset("Dimensi1"))
                    rowV(30) = IIf(IsDBNull(MySqlDAset("Color1")), "", MySqlDAset("Color1"))
                    rowV(31) = IIf(IsDBNull(MySqlDAset("Produksi1")), "", MySqlDAset("Produksi1"))
                    rowV(32) = IIf(IsDBNull(MySqlDAset("Kuantitas1")), "", MySqlDAset("Kuantitas1"))
                    rowV(33) = IIf(IsDBNull(MySqlDAset("Keterangan1")), "", MySqlDAset("Keterangan1"))
                    rowV(34) = IIf(IsDBNull(MySqlDAset("Price1")), "", MySqlDAset("Price1"))
                    rowV(35) = IIf(IsDBNull(MySqlDAset("Qty2")), "", MySqlDAset("Qty2"))
                    rowV(36) = IIf(IsDBNull(MySqlDAset("Satuan2")), "", MySqlDAset("Satuan2"))
                    ' Indices 30 to 36 are converted only after their fields are assigned, because
                    ' a conversion placed earlier would test the still-empty cell and always give
                    ' "".
                    If rowV(30) = "True" Then rowV(30) = "X " Else rowV(30) = ""
                    If rowV(31) = "True" Then rowV(31) = "X " Else rowV(31) = ""
                    If rowV(32) = "True" Then rowV(32) = "X " Else rowV(32) = ""
                    If rowV(33) = "True" Then rowV(33) = "X " Else rowV(33) = ""
                    If rowV(34) = "True" Then rowV(34) = "X " Else rowV(34) = ""
                    If rowV(35) = "True" Then rowV(35) = "X " Else rowV(35) = ""
                    If rowV(36) = "True" Then rowV(36) = "X " Else rowV(36) = ""
                    rowV(37) = IIf(IsDBNull(MySqlDAset("SerialNo2")), "", MySqlDAset("SerialNo2"))
                    rowV(38) = IIf(IsDBNull(MySqlDAset("Merk2")), "", MySqlDAset("Merk2"))
                    rowV(39) = IIf(IsDBNull(MySqlDAset("Type2")), "", MySqlDAset("Type2"))
                    ' From the second group only 38 and 39 become marks here, and 42 to 45 follow
                    ' after they are filled; 37, 40, 41 and 46 keep their read values.
                    If rowV(38) = "True" Then rowV(38) = "X " Else rowV(38) = ""
                    If rowV(39) = "True" Then rowV(39) = "X " Else rowV(39) = ""
                    rowV(40) = IIf(IsDBNull(MySqlDAset("Model2")), "", MySqlDAset("Model2"))
                    rowV(41) = IIf(IsDBNull(MySqlDAset("Dimensi2")), "", MySqlDAset("Dimensi2"))
                    rowV(42) = IIf(IsDBNull(MySqlDAset("Color2")), "", MySqlDAset("Color2"))
                    rowV(43) = IIf(IsDBNull(MySqlDAset("Produksi2")), "", MySqlDAset("Produksi2"))
                    rowV(44) = IIf(IsDBNull(MySqlDAset("Kuantitas2")), "", MySqlDAset("Kuantitas2"))
                    rowV(45) = IIf(IsDBNull(MySqlDAset("Keterangan2")), "", MySqlDAset("Keterangan2"))
                    If rowV(42) = "True" Then rowV(42) = "X " Else rowV(42) = ""
                    If rowV(43) = "True" Then rowV(43) = "X " Else rowV(43) = ""
                    If rowV(44) = "True" Then rowV(44) = "X " Else rowV(44) = ""
                    If rowV(45) = "True" Then rowV(45) = "X " Else rowV(45) = ""
                    rowV(46) = IIf(IsDBNull(MySqlDAset("Price2")), "", MySqlDAset("Price2"))
                    rowV(47) = IIf(IsDBNull(MySqlDAset("Qty3")), "", MySqlDAset("Qty3"))
                    rowV(48) = IIf(IsDBNull(MySqlDAset("Satuan3")), "", MySqlDAset("Satuan3"))
                    rowV(49) = IIf(IsDBNull(MySqlDAset("SerialNo3")), "", MySqlDAset("SerialNo3"))
                    rowV(50) = IIf(IsDBNull(MySqlDAset("Merk3")), "", MySqlDAset("Merk3"))
                    ' In the third group 47 to 50 and 52 become marks, while 51 and 53 to 57 keep
                    ' their read values.
                    If rowV(47) = "True" Then rowV(47) = "X " Else rowV(47) = ""
                    If rowV(48) = "True" Then rowV(48) = "X " Else rowV(48) = ""
                    If rowV(49) = "True" Then rowV(49) = "X " Else rowV(49) = ""
                    If rowV(50) = "True" Then rowV(50) = "X " Else rowV(50) = ""
                    rowV(51) = IIf(IsDBNull(MySqlDAset("Type3")), "", MySqlDAset("Type3"))
                    rowV(52) = IIf(IsDBNull(MySqlDAset("Model3")), "", MySqlDAset("Model3"))
                    If rowV(52) = "True" Then rowV(52) = "X " Else rowV(52) = ""
                    rowV(53) = IIf(IsDBNull(MySqlDAset("Dimensi3")), "", MySqlDAset("Dimensi3"))
                    rowV(54) = IIf(IsDBNull(MySqlDAset("Color3")), "", MySqlDAset("Color3"))
                    rowV(55) = IIf(IsDBNull(MySqlDAset("Produksi3")), "", MySqlDAset("Produksi3"))
                    rowV(56) = IIf(IsDBNull(MySqlDAset("Kuantitas3")), "", MySqlDAset("Kuantitas3"))
                    rowV(57) = IIf(IsDBNull(MySqlDAset("Keterangan3")), "", MySqlDAset("Keterangan3"))
                    rowV(58) = IIf(IsDBNull(MySqlDAset("Price3")), "", MySqlDAset("Price3"))
                    rowV(59) = IIf(IsDBNull(MySqlDAset("Qty4")), "", MySqlDAset("Qty4"))
                    rowV(60) = IIf(IsDBNull(MySqlDAset("Satuan4")), "", MySqlDAset("Satuan4"))
                    ' 58 to 60 are converted right after they are filled; 61, 67 and 68 keep their
                    ' read values, and 62 to 66 are converted after their own block.
                    If rowV(58) = "True" Then rowV(58) = "X " Else rowV(58) = ""
                    If rowV(59) = "True" Then rowV(59) = "X " Else rowV(59) = ""
                    If rowV(60) = "True" Then rowV(60) = "X " Else rowV(60) = ""
                    rowV(61) = IIf(IsDBNull(MySqlDAset("SerialNo4")), "", MySqlDAset("SerialNo4"))
                    rowV(62) = IIf(IsDBNull(MySqlDAset("Merk4")), "", MySqlDAset("Merk4"))
                    rowV(63) = IIf(IsDBNull(MySqlDAset("Type4")), "", MySqlDAset("Type4"))
                    rowV(64) = IIf(IsDBNull(MySqlDAset("Model4")), "", MySqlDAset("Model4"))
                    rowV(65) = IIf(IsDBNull(MySqlDAset("Dimensi4")), "", MySqlDAset("Dimensi4"))
                    rowV(66) = IIf(IsDBNull(MySqlDAset("Color4")), "", MySqlDAset("Color4"))
                    If rowV(62) = "True" Then rowV(62) = "X " Else rowV(62) = ""
                    If rowV(63) = "True" Then rowV(63) = "X " Else rowV(63) = ""
                    If rowV(64) = "True" Then rowV(64) = "X " Else rowV(64) = ""
                    If rowV(65) = "True" Then rowV(65) = "X " Else rowV(65) = ""
                    If rowV(66) = "True" Then rowV(66) = "X " Else rowV(66) = ""
                    rowV(67) = IIf(IsDBNull(MySqlDAset("Produksi4")), "", MySqlDAset("Produksi4"))
                    rowV(68) = IIf(IsDBNull(MySqlDAset("Kuantitas4")), "", MySqlDAset("Kuantitas4"))
                    rowV(69) = MySqlDAset("Keterangan4")
                    rowV(70) = IIf(IsDBNull(MySqlDAset("Price4")), "", MySqlDAset("Price4"))
                    ' Price4 at index 70 is the last cell to become a mark, and the row is then
                    ' complete.
                    If rowV(70) = "True" Then rowV(70) = "X " Else rowV(70) = ""

                    ' The row joins the table only after every conversion, so the report never
                    ' sees raw flag values.
                    StrDataset.Tables("Aset").Rows.Add(rowV)
                End While
                ' The reader must be closed before the second ExecuteReader on this connection,
                ' since a MySql.Data connection allows one open reader at a time.
                MySqlDAset.Close()

                ' The material names are written into Rows(0), so the second query runs only when
                ' the detail query returned at least one row.
                If StrDataset.Tables("Aset").Rows.Count > 0 Then
                    ' Returns one MatNama1 per detail row of the same product, with NULL where
                    ' Materials1 has no match in MstMat1; there is no ORDER BY, so the order of
                    ' names is set by the server.
                    StrSqlRpt = "SELECT mm.MatNama1 " & _
                             "FROM " & SvrDB_ & ".trBOMInJualD b left join MstMat1 mm on b.Materials1=mm.KdMat1 " & _
                             "WHERE b.kdproduk = @KdProduk"
                    Dim CmdDAset2 As New MySqlCommand(StrSqlRpt, MySqlConn)
                    CmdDAset2.Parameters.AddWithValue("@KdProduk", CBoProduk.Text)
                    MySqlDAset = CmdDAset2.ExecuteReader()

                    Dim intdd As Int32
                    ' intdd counts the names read, and each name goes to column 83 + (intdd - 1).
                    ' Trace: the first name goes to 83 and the sixth to 88; then intdd = 6 > 5
                    ' ends the loop, so at most six names are stored, all on the first row.
                    intdd = 0
                    While MySqlDAset.Read
                        intdd = intdd + 1
                        StrDataset.Tables("Aset").Rows(0)(83 + (intdd - 1)) = IIf(IsDBNull(MySqlDAset("MatNama1")), "", MySqlDAset("MatNama1"))
                        If intdd > 5 Then Exit While
                    End While
                    MySqlDAset.Close()
                End If

            Catch ex As Exception
                ' After an error the method goes on: the connection is closed and the report is
                ' built from whatever rows Aset already holds.
                MessageBox.Show("Error call datatable : " & ex.Message)
            End Try
            MySqlConn.Close()
            ' The report is created even when no rows were loaded, so the viewer then shows an
            ' empty sheet.
            objRpt = New RptFrmBOMPrint
            ' The stamp is the user name in upper case, then the date as year plus two-digit month
            ' and day. The time follows as two-digit hours, minutes and seconds, so 09:05:07 is
            ' written as 090507.
            stET = "Print :" & Ps_Name.ToUpper().Trim & "-" & Now.Year & Microsoft.VisualBasic.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & "-" & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Seconds, 2)
            ' The data source is set before the "User" parameter is given the stamp, and both are
            ' set before the report reaches the viewer.
            objRpt.SetDataSource(StrDataset)
            objRpt.SetParameterValue("User", stET)
            CRptV.Visible = True
            SetReportSource(CRptV, objRpt)
            ' SNServer is set to True where it is declared, and this class never changes it, so
            ' this branch always shows the buttons.
            If SNServer = True Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = False
                CRptV.ShowExportButton = False
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        ' Closes only this form; the product table and report objects go with it.
        Me.Close()
    End Sub

End Class
