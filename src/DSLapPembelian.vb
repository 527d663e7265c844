''' <summary>
''' Rest of the purchase report DataSet: the tables the purchase reports fill, beside the typed
''' DtHutang and DtPembelian.
''' </summary>
Partial Public Class DSLapPembelian

    ''' <summary>
    ''' The two typed tables are added before any plain one, so DtHutang is Tables(0), DtPembelian
    ''' is Tables(1), and the TambahTabel tables follow from index 2 in the order listed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        DataSetName = "DSLapPembelian"
        Tables.Add(New DtHutangDataTable)
        Tables.Add(New DtPembelianDataTable)
        ' No column count is passed, so nothing is padded. DSPembelian gets exactly its six named
        ' Object columns, at indexes 0 to 5.
        TambahTabel(Me, "DSPembelian", "PCode,PCodeTmp,PDate,CRef,PTotal,PDtTotal")
        TambahTabel(Me, "T1", "NoNota,NoBukti,TGL,BRGKD,BRGNM,BRGB,UNIT,QTY,HPP,TOTAL,VOID,BAYAR,Restur,SupCode,NAMA")
        TambahTabel(Me, "DTLapPembelian", "Kd,Tgl,Kdbrg,Nmbrg,Stn,KdSup,NoDok,Qty,Ket,Disc,FQty,Hrg,Ppn,TypTrs,Nota,JmlDisc,Jml,NPpn,Dpp")
        TambahTabel(Me, "TPembelian", "NPBHD,TBPU1,TBPU2,NRumah,NTipe,NSup,HJPPN,NKNRP,TNLot,HBeli,HDPBYR,KdCat,KetCat,TDCat")
    End Sub

    ''' <summary>
    ''' This is the handler shape shared by all four DtHutang row events. Handlers get the changed
    ''' row and the DataRowAction packed into one DtHutangRowChangeEvent.
    ''' </summary>
    Public Delegate Sub DtHutangRowChangeEventHandler(ByVal sender As Object, ByVal e As DtHutangRowChangeEvent)

    Partial Public Class DtHutangDataTable
        Public Event DtHutangRowChanging As DtHutangRowChangeEventHandler
        Public Event DtHutangRowChanged As DtHutangRowChangeEventHandler
        Public Event DtHutangRowDeleting As DtHutangRowChangeEventHandler
        Public Event DtHutangRowDeleted As DtHutangRowChangeEventHandler

        Public Sub New()
            MyBase.New()
            ' The parameterless base constructor leaves TableName empty, so the name is set here.
            ' DtPembelian passes its name to the base constructor instead.
            TableName = "DtHutang"
            InitClass()
        End Sub
    End Class

    ''' <summary>
    ''' The row only passes the builder to DataRow. It adds no typed accessors, so values are read
    ''' through the base indexer.
    ''' </summary>
    Public Class DtHutangRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class DtHutangRowChangeEvent
        Inherits Global.System.EventArgs
        ''' <summary>
        ''' Both fields are ReadOnly and are set only by the constructor below, so a handler can't
        ''' change the row or action it was given.
        ''' </summary>
        Public ReadOnly Row As DtHutangRow, Action As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As DtHutangRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub
    End Class

    ''' <summary>The purchase lines, typed as DtPembelianRow reads them.</summary>
    Public Class DtPembelianDataTable
        Inherits Global.System.Data.DataTable
        ''' <summary>
        ''' Each column is kept in its own field when it is added, so code in the assembly can reach
        ''' it directly instead of looking it up by name.
        ''' </summary>
        Friend poColumn, tglColumn, dischColumn, discthColumn, totalhColumn, produkColumn, produknmColumn, jlhColumn, unitColumn, hargaColumn, discdColumn, disctdColumn, totaldColumn, ppnColumn, nopo1Column, po1Column, supColumn As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New("DtPembelian")
            ' Columns are added in this order, so po is at index 0 and sup at index 16. Note that
            ' discth, totalh, disctd and totald are Long, while ppn is Short.
            poColumn = Columns.Add("po", GetType(Integer)) : tglColumn = Columns.Add("tgl", GetType(Date))
            dischColumn = Columns.Add("disch", GetType(Decimal)) : discthColumn = Columns.Add("discth", GetType(Long))
            totalhColumn = Columns.Add("totalh", GetType(Long)) : produkColumn = Columns.Add("produk", GetType(String))
            produknmColumn = Columns.Add("produknm", GetType(String)) : jlhColumn = Columns.Add("jlh", GetType(Decimal))
            unitColumn = Columns.Add("unit", GetType(String)) : hargaColumn = Columns.Add("harga", GetType(Decimal))
            discdColumn = Columns.Add("discd", GetType(Decimal)) : disctdColumn = Columns.Add("disctd", GetType(Long))
            totaldColumn = Columns.Add("totald", GetType(Long)) : ppnColumn = Columns.Add("ppn", GetType(Short))
            nopo1Column = Columns.Add("nopo1", GetType(String)) : po1Column = Columns.Add("po1", GetType(String))
            supColumn = Columns.Add("sup", GetType(String))
        End Sub

        ''' <summary>
        ''' NewRow and DataAdapter fills build rows through this override, so every row in this
        ''' table is a DtPembelianRow and can be cast to one.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DtPembelianRow(builder)
        End Function
    End Class
End Class
