''' <summary>
''' Builds the tables of the report DataSets (DSJual, DSBeli, DSMaster, ...) the way their callers
''' fill and read them: by column name, or by position in the listed order.
''' </summary>
Friend Module DSTabel
    ''' <summary>
    ''' Adds table nama to ds with the columns listed in kolom, comma-separated and in order. A column
    ''' holds any value (Object). An empty entry is a column the callers fill by position only
    ''' ("Kolom" and its index); "n:nama" puts the column at index n; "nama=0" gives it the default 0.
    ''' The table is padded to jumlah columns.
    ''' </summary>
    Friend Sub TambahTabel(ByVal ds As DataSet, ByVal nama As String, ByVal kolom As String, Optional ByVal jumlah As Integer = 0)
        Dim dt As DataTable = ds.Tables.Add(nama)
        If kolom <> "" Then
            For Each k As String In kolom.Split(","c)
                Dim p() As String = k.Trim.Split("="c)
                Dim n() As String = p(0).Split(":"c)
                If n.Length > 1 Then
                    Do While dt.Columns.Count < CInt(n(0))
                        dt.Columns.Add("Kolom" & dt.Columns.Count, GetType(Object))
                    Loop
                End If
                Dim nm As String = n(n.Length - 1)
                If nm = "" Then nm = "Kolom" & dt.Columns.Count
                Dim dc As DataColumn = dt.Columns.Add(nm, GetType(Object))
                If p.Length > 1 Then dc.DefaultValue = CDec(p(1))
            Next
        End If
        Do While dt.Columns.Count < jumlah
            dt.Columns.Add("Kolom" & dt.Columns.Count, GetType(Object))
        Loop
    End Sub
End Module
