Option Strict Off
Option Explicit On

Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DtBomDataTable
        Inherits Global.System.Data.TypedTableBase(Of DtBomRow)
        
        Private columnno As Global.System.Data.DataColumn
        
        Private columncust As Global.System.Data.DataColumn
        
        Private columnproduk As Global.System.Data.DataColumn
        
        Private columntipe As Global.System.Data.DataColumn
        
        Private columnsales As Global.System.Data.DataColumn
        
        Private columnalm_kirim As Global.System.Data.DataColumn
        
        Private columnjpotong As Global.System.Data.DataColumn
        
        Private columncetak As Global.System.Data.DataColumn
        
        Private columnjpoly As Global.System.Data.DataColumn
        
        Private columnvanish As Global.System.Data.DataColumn
        
        Private columnjembos As Global.System.Data.DataColumn
        
        Private columnlaminating As Global.System.Data.DataColumn
        
        Private columnpond As Global.System.Data.DataColumn
        
        Private columnlem As Global.System.Data.DataColumn
        
        Private columnpaku As Global.System.Data.DataColumn
        
        Private columnfinishing As Global.System.Data.DataColumn
        
        Private columnjfinishgoods As Global.System.Data.DataColumn
        
        Private columnproses As Global.System.Data.DataColumn
        
        Private columndimensi As Global.System.Data.DataColumn
        
        Private columnpaskris As Global.System.Data.DataColumn
        
        Private columnjumlahup As Global.System.Data.DataColumn
        
        Private columnbahan As Global.System.Data.DataColumn
        
        Private columngramatur As Global.System.Data.DataColumn
        
        Private columnukuranbahan As Global.System.Data.DataColumn
        
        Private columnukuranpotong As Global.System.Data.DataColumn
        
        Private columnseratkertas As Global.System.Data.DataColumn
        
        Private columnplano As Global.System.Data.DataColumn
        
        Private columnpotong As Global.System.Data.DataColumn
        
        Private columnseparasi As Global.System.Data.DataColumn
        
        Private columnwarnakhusus As Global.System.Data.DataColumn
        
        Private columnnofilm As Global.System.Data.DataColumn
        
        Private columnmesin As Global.System.Data.DataColumn
        
        Private columnwarna11 As Global.System.Data.DataColumn
        
        Private columnwarna21 As Global.System.Data.DataColumn
        
        Private columnwarna31 As Global.System.Data.DataColumn
        
        Private columnwarna41 As Global.System.Data.DataColumn
        
        Private columnwarna51 As Global.System.Data.DataColumn
        
        Private columnwarna61 As Global.System.Data.DataColumn
        
        Private columnvarnish1 As Global.System.Data.DataColumn
        
        Private columnvarnish2 As Global.System.Data.DataColumn
        
        Private columnvarnish3 As Global.System.Data.DataColumn
        
        Private columnvarnish4 As Global.System.Data.DataColumn
        
        Private columnvarnish5 As Global.System.Data.DataColumn
        
        Private columnvarnish6 As Global.System.Data.DataColumn
        
        Private columnvarnish7 As Global.System.Data.DataColumn
        
        Private columnvarnish8 As Global.System.Data.DataColumn
        
        Private columnpoly1 As Global.System.Data.DataColumn
        
        Private columnpoly2 As Global.System.Data.DataColumn
        
        Private columnpoly3 As Global.System.Data.DataColumn
        
        Private columnembos As Global.System.Data.DataColumn
        
        Private columnlams1 As Global.System.Data.DataColumn
        
        Private columnlams2 As Global.System.Data.DataColumn
        
        Private columnlams3 As Global.System.Data.DataColumn
        
        Private columnlams4 As Global.System.Data.DataColumn
        
        Private columnlams5 As Global.System.Data.DataColumn
        
        Private columnlamh1 As Global.System.Data.DataColumn
        
        Private columnlamh2 As Global.System.Data.DataColumn
        
        Private columnlamh3 As Global.System.Data.DataColumn
        
        Private columnlamh4 As Global.System.Data.DataColumn
        
        Private columnlamh5 As Global.System.Data.DataColumn
        
        Private columnlamd1 As Global.System.Data.DataColumn
        
        Private columngrasf As Global.System.Data.DataColumn
        
        Private columngrash As Global.System.Data.DataColumn
        
        Private columngradp As Global.System.Data.DataColumn
        
        Private columnjpond As Global.System.Data.DataColumn
        
        Private columnnopisau As Global.System.Data.DataColumn
        
        Private columnflem As Global.System.Data.DataColumn
        
        Private columnflmesin As Global.System.Data.DataColumn
        
        Private columnfpaku As Global.System.Data.DataColumn
        
        Private columnflain As Global.System.Data.DataColumn
        
        Private columnbungkus1 As Global.System.Data.DataColumn
        
        Private columnbungkus2 As Global.System.Data.DataColumn
        
        Private columnbungkus3 As Global.System.Data.DataColumn
        
        Private columnbungkus4 As Global.System.Data.DataColumn
        
        Private columnbungkus5 As Global.System.Data.DataColumn
        
        Private columnjumlah As Global.System.Data.DataColumn
        
        Private columnlayer As Global.System.Data.DataColumn
        
        Private columntgl As Global.System.Data.DataColumn
        
        Private columnvarnish9 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddDtBomRow( _
                    ByVal no As String,  _
                    ByVal cust As String,  _
                    ByVal produk As String,  _
                    ByVal tipe As String,  _
                    ByVal sales As String,  _
                    ByVal alm_kirim As String,  _
                    ByVal jpotong As String,  _
                    ByVal cetak As String,  _
                    ByVal jpoly As String,  _
                    ByVal vanish As String,  _
                    ByVal jembos As String,  _
                    ByVal laminating As String,  _
                    ByVal pond As String,  _
                    ByVal lem As String,  _
                    ByVal paku As String,  _
                    ByVal finishing As String,  _
                    ByVal jfinishgoods As String,  _
                    ByVal proses As String,  _
                    ByVal dimensi As String,  _
                    ByVal paskris As String,  _
                    ByVal jumlahup As String,  _
                    ByVal bahan As String,  _
                    ByVal gramatur As String,  _
                    ByVal ukuranbahan As String,  _
                    ByVal ukuranpotong As String,  _
                    ByVal seratkertas As String,  _
                    ByVal plano As String,  _
                    ByVal potong As String,  _
                    ByVal separasi As String,  _
                    ByVal warnakhusus As String,  _
                    ByVal nofilm As String,  _
                    ByVal mesin As String,  _
                    ByVal warna11 As String,  _
                    ByVal warna21 As String,  _
                    ByVal warna31 As String,  _
                    ByVal warna41 As String,  _
                    ByVal warna51 As String,  _
                    ByVal warna61 As String,  _
                    ByVal varnish1 As String,  _
                    ByVal varnish2 As String,  _
                    ByVal varnish3 As String,  _
                    ByVal varnish4 As String,  _
                    ByVal varnish5 As String,  _
                    ByVal varnish6 As String,  _
                    ByVal varnish7 As String,  _
                    ByVal varnish8 As String,  _
                    ByVal poly1 As String,  _
                    ByVal poly2 As String,  _
                    ByVal poly3 As String,  _
                    ByVal embos As String,  _
                    ByVal lams1 As String,  _
                    ByVal lams2 As String,  _
                    ByVal lams3 As String,  _
                    ByVal lams4 As String,  _
                    ByVal lams5 As String,  _
                    ByVal lamh1 As String,  _
                    ByVal lamh2 As String,  _
                    ByVal lamh3 As String,  _
                    ByVal lamh4 As String,  _
                    ByVal lamh5 As String,  _
                    ByVal lamd1 As String,  _
                    ByVal grasf As String,  _
                    ByVal grash As String,  _
                    ByVal gradp As String,  _
                    ByVal jpond As String,  _
                    ByVal nopisau As String,  _
                    ByVal flem As String,  _
                    ByVal flmesin As String,  _
                    ByVal fpaku As String,  _
                    ByVal flain As String,  _
                    ByVal bungkus1 As String,  _
                    ByVal bungkus2 As String,  _
                    ByVal bungkus3 As String,  _
                    ByVal bungkus4 As String,  _
                    ByVal bungkus5 As String,  _
                    ByVal jumlah As String,  _
                    ByVal layer As String,  _
                    ByVal tgl As Date,  _
                    ByVal varnish9 As String) As DtBomRow
            Dim rowDtBomRow As DtBomRow = CType(Me.NewRow,DtBomRow)
            Dim columnValuesArray() As Object = New Object() {no, cust, produk, tipe, sales, alm_kirim, jpotong, cetak, jpoly, vanish, jembos, laminating, pond, lem, paku, finishing, jfinishgoods, proses, dimensi, paskris, jumlahup, bahan, gramatur, ukuranbahan, ukuranpotong, seratkertas, plano, potong, separasi, warnakhusus, nofilm, mesin, warna11, warna21, warna31, warna41, warna51, warna61, varnish1, varnish2, varnish3, varnish4, varnish5, varnish6, varnish7, varnish8, poly1, poly2, poly3, embos, lams1, lams2, lams3, lams4, lams5, lamh1, lamh2, lamh3, lamh4, lamh5, lamd1, grasf, grash, gradp, jpond, nopisau, flem, flmesin, fpaku, flain, bungkus1, bungkus2, bungkus3, bungkus4, bungkus5, jumlah, layer, tgl, varnish9}
            rowDtBomRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDtBomRow)
            Return rowDtBomRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DtBomDataTable = CType(MyBase.Clone,DtBomDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DtBomDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnno = MyBase.Columns("no")
            Me.columncust = MyBase.Columns("cust")
            Me.columnproduk = MyBase.Columns("produk")
            Me.columntipe = MyBase.Columns("tipe")
            Me.columnsales = MyBase.Columns("sales")
            Me.columnalm_kirim = MyBase.Columns("alm_kirim")
            Me.columnjpotong = MyBase.Columns("jpotong")
            Me.columncetak = MyBase.Columns("cetak")
            Me.columnjpoly = MyBase.Columns("jpoly")
            Me.columnvanish = MyBase.Columns("vanish")
            Me.columnjembos = MyBase.Columns("jembos")
            Me.columnlaminating = MyBase.Columns("laminating")
            Me.columnpond = MyBase.Columns("pond")
            Me.columnlem = MyBase.Columns("lem")
            Me.columnpaku = MyBase.Columns("paku")
            Me.columnfinishing = MyBase.Columns("finishing")
            Me.columnjfinishgoods = MyBase.Columns("jfinishgoods")
            Me.columnproses = MyBase.Columns("proses")
            Me.columndimensi = MyBase.Columns("dimensi")
            Me.columnpaskris = MyBase.Columns("paskris")
            Me.columnjumlahup = MyBase.Columns("jumlahup")
            Me.columnbahan = MyBase.Columns("bahan")
            Me.columngramatur = MyBase.Columns("gramatur")
            Me.columnukuranbahan = MyBase.Columns("ukuranbahan")
            Me.columnukuranpotong = MyBase.Columns("ukuranpotong")
            Me.columnseratkertas = MyBase.Columns("seratkertas")
            Me.columnplano = MyBase.Columns("plano")
            Me.columnpotong = MyBase.Columns("potong")
            Me.columnseparasi = MyBase.Columns("separasi")
            Me.columnwarnakhusus = MyBase.Columns("warnakhusus")
            Me.columnnofilm = MyBase.Columns("nofilm")
            Me.columnmesin = MyBase.Columns("mesin")
            Me.columnwarna11 = MyBase.Columns("warna11")
            Me.columnwarna21 = MyBase.Columns("warna21")
            Me.columnwarna31 = MyBase.Columns("warna31")
            Me.columnwarna41 = MyBase.Columns("warna41")
            Me.columnwarna51 = MyBase.Columns("warna51")
            Me.columnwarna61 = MyBase.Columns("warna61")
            Me.columnvarnish1 = MyBase.Columns("varnish1")
            Me.columnvarnish2 = MyBase.Columns("varnish2")
            Me.columnvarnish3 = MyBase.Columns("varnish3")
            Me.columnvarnish4 = MyBase.Columns("varnish4")
            Me.columnvarnish5 = MyBase.Columns("varnish5")
            Me.columnvarnish6 = MyBase.Columns("varnish6")
            Me.columnvarnish7 = MyBase.Columns("varnish7")
            Me.columnvarnish8 = MyBase.Columns("varnish8")
            Me.columnpoly1 = MyBase.Columns("poly1")
            Me.columnpoly2 = MyBase.Columns("poly2")
            Me.columnpoly3 = MyBase.Columns("poly3")
            Me.columnembos = MyBase.Columns("embos")
            Me.columnlams1 = MyBase.Columns("lams1")
            Me.columnlams2 = MyBase.Columns("lams2")
            Me.columnlams3 = MyBase.Columns("lams3")
            Me.columnlams4 = MyBase.Columns("lams4")
            Me.columnlams5 = MyBase.Columns("lams5")
            Me.columnlamh1 = MyBase.Columns("lamh1")
            Me.columnlamh2 = MyBase.Columns("lamh2")
            Me.columnlamh3 = MyBase.Columns("lamh3")
            Me.columnlamh4 = MyBase.Columns("lamh4")
            Me.columnlamh5 = MyBase.Columns("lamh5")
            Me.columnlamd1 = MyBase.Columns("lamd1")
            Me.columngrasf = MyBase.Columns("grasf")
            Me.columngrash = MyBase.Columns("grash")
            Me.columngradp = MyBase.Columns("gradp")
            Me.columnjpond = MyBase.Columns("jpond")
            Me.columnnopisau = MyBase.Columns("nopisau")
            Me.columnflem = MyBase.Columns("flem")
            Me.columnflmesin = MyBase.Columns("flmesin")
            Me.columnfpaku = MyBase.Columns("fpaku")
            Me.columnflain = MyBase.Columns("flain")
            Me.columnbungkus1 = MyBase.Columns("bungkus1")
            Me.columnbungkus2 = MyBase.Columns("bungkus2")
            Me.columnbungkus3 = MyBase.Columns("bungkus3")
            Me.columnbungkus4 = MyBase.Columns("bungkus4")
            Me.columnbungkus5 = MyBase.Columns("bungkus5")
            Me.columnjumlah = MyBase.Columns("jumlah")
            Me.columnlayer = MyBase.Columns("layer")
            Me.columntgl = MyBase.Columns("tgl")
            Me.columnvarnish9 = MyBase.Columns("varnish9")
        End Sub
        
    End Class
    
End Class
