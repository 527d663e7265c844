' Keeps the grid's active row consistent with available stock and unit conversions, and loads a
' product's units from MySQL. PValStok checks outgoing ("keluar") rows against stock from
' WELTEVIKTra.F_stok and either rolls back product, lot or expiry edits or trims the quantity.
' P_total keeps ttl and total in step through the konversi factor. PUnit refills Tb1. PValStok
' relies on Tb2 already holding rows with lctn_nm and st_cd columns, and both grid routines
' swallow every error silently.
Imports MySql.Data.MySqlClient
Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    Dim Con As MySqlConnection
    ''' <summary>
    ''' Tb1 is rebuilt by PUnit with unit rows under the column names st_cd and lctn_nm; Tb2 is only
    ''' read here, to map a location name to its st_cd.
    ''' </summary>
    Dim Tb1 As New DataTable, Tb2 As New DataTable
    Dim WELTEVIK As New WELTEVIK
    Sub PValStok()
        Try
            ' Commits pending cell edits so the values read below are current.
            GridMasuk.UpdateData()
            Dim WELTEVIKTra As New WELTEVIKTra
            Dim mStok As Decimal = 0.0
            Dim mstok2 = ""
            For Each brs As DataRow In Tb2.Rows
                ' The match uses trimmed text. If no location matches, mstok2 stays empty and that
                ' empty code is still passed to F_stok.
                If brs("lctn_nm").ToString.Trim = CboLokasi.Text.Trim Then mstok2 = brs("st_cd") : Exit For
            Next
            If GridMasuk.ActiveRow.Cells("jns").Value = "keluar" Then
                If GridMasuk.ActiveRow.Cells("jns").Value = "keluar" Then
                    ' The underscore-suffixed cells are the values restored when stock is short,
                    ' so they act as the row's prior state.
                    If GridMasuk.ActiveRow.Cells("prd_cd").Value <> GridMasuk.ActiveRow.Cells("kd_prd").Text Or GridMasuk.ActiveRow.Cells("lot_no").Text <> GridMasuk.ActiveRow.Cells("lot_no_").Text Or GridMasuk.ActiveRow.Cells("expire").Value <> GridMasuk.ActiveRow.Cells("expire_").Value Then
                        mStok = WELTEVIKTra.F_stok(GridMasuk.ActiveRow.Cells("prd_cd").Text, GridMasuk.ActiveRow.Cells("lot_no").Text, GridMasuk.ActiveRow.Cells("expire").Text, mstok2, GridMasuk.ActiveRow.Cells("ttl").Value)
                        If GridMasuk.ActiveRow.Cells("ttl").Value > mStok Then
                            If GridMasuk.ActiveRow.Cells("lot_no").Text <> GridMasuk.ActiveRow.Cells("lot_no_").Text Then
                                ' Each changed field is reverted and reported on its own, so two
                                ' changed fields give two messages.
                                GridMasuk.ActiveRow.Cells("lot_no").Value = GridMasuk.ActiveRow.Cells("lot_no_").Text
                                Dim res As DialogResult = MessageBox.Show("stok hanya tersisa " + Format(mStok, "###,###,###"))
                            End If
                            If GridMasuk.ActiveRow.Cells("kd_prd").Text <> GridMasuk.ActiveRow.Cells("kd_prd_").Text Then
                                GridMasuk.ActiveRow.Cells("kd_prd").Value = GridMasuk.ActiveRow.Cells("kd_prd_").Text
                                MessageBox.Show("stok hanya tersisa " + Format(mStok, "###,###,###"))
                            End If
                            If GridMasuk.ActiveRow.Cells("expire_").Value <> GridMasuk.ActiveRow.Cells("expire").Value Then
                                GridMasuk.ActiveRow.Cells("expire").Value = GridMasuk.ActiveRow.Cells("expire_").Value
                                MessageBox.Show("stok hanya tersisa " + Format(mStok, "###,###,###"))
                            End If
                        End If
                    End If
                    If GridMasuk.ActiveRow.Cells("ttl").Value > GridMasuk.ActiveRow.Cells("ttl_").Value Then
                        mStok = WELTEVIKTra.F_stok(GridMasuk.ActiveRow.Cells("prd_cd").Text, GridMasuk.ActiveRow.Cells("lot_no").Text, GridMasuk.ActiveRow.Cells("expire").Text, mstok2, GridMasuk.ActiveRow.Cells("ttl").Value)
                        ' Only the increase over ttl_ is checked. For example, ttl_=10, ttl=25 and
                        ' mStok=5 give an increase of 15, which exceeds 5, so ttl becomes 25-5=20.
                        If GridMasuk.ActiveRow.Cells("ttl").Value - GridMasuk.ActiveRow.Cells("ttl_").Value > mStok Then
                            GridMasuk.ActiveRow.Cells("ttl").Value = GridMasuk.ActiveRow.Cells("ttl").Value - mStok
                            ' A konversi of zero or an empty value throws here, and the empty
                            ' Catch hides the error.
                            GridMasuk.ActiveRow.Cells("total").Value = GridMasuk.ActiveRow.Cells("ttl").Value / GridMasuk.ActiveRow.Cells("konversi").Value
                            MessageBox.Show("total masuk tidak mencukupi" + Format(GridMasuk.ActiveRow.Cells("ttl").Value, "###,###,###"))
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
        ' This runs after the Try, so the grid redraws even when an exception was swallowed.
        GridMasuk.Refresh()
    End Sub
    Sub PUnit(ByVal strprod As String)
        Con = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Con.Open()
            strsql = "select s.unt_cd,u.unit_nm from " & SvrDB_ & ".product s inner join unit u on s.unt_cd = u.unt where s.prd_cd = @prd_cd order by unt_cd"
            cmd = New MySqlCommand(strsql, Con)
            cmd.Parameters.AddWithValue("@prd_cd", strprod)
            Dim reader As MySqlDataReader
            reader = cmd.ExecuteReader
            ' The columns are created only on the first call. Later calls just clear the rows.
            If Tb1.Columns.Count = 0 Then Tb1.Columns.Add("st_cd") : Tb1.Columns.Add("lctn_nm")
            Tb1.Rows.Clear()
            While reader.Read
                Dim tRow As DataRow = Tb1.NewRow
                ' A null unit code becomes an empty string, and a null name shows as "-Pilihan-".
                tRow("st_cd") = IIf(IsDBNull(reader("unt_cd")), "", reader("unt_cd"))
                tRow("lctn_nm") = IIf(IsDBNull(reader("unit_nm")), "-Pilihan-", reader("unit_nm"))
                Tb1.Rows.Add(tRow)
            End While
            reader.Close()
        Catch ex As Exception
            Dim Dr = MessageBox.Show("Kesalahan Pada Saat Menampilkan Contact:" & ex.Message)
        End Try
        ' The connection is closed after the Catch too, including when Open itself failed.
        Con.Close()
    End Sub
    Sub P_total(ByVal strjns As String)
        Try
            GridMasuk.UpdateData()
            ' If the product is unchanged, the original quantity is restored instead of
            ' recalculated.
            If GridMasuk.ActiveRow.Cells("kd_prd").Text = GridMasuk.ActiveRow.Cells("kd_prd_").Text Then
                If strjns = "Konversi" Then
                    GridMasuk.ActiveRow.Cells("ttl").Value = GridMasuk.ActiveRow.Cells("ttl_").Value
                Else
                    GridMasuk.ActiveRow.Cells("total").Value = GridMasuk.ActiveRow.Cells("total_").Value
                End If
            Else
                If strjns = "Konversi" Then
                    ' For example, total=3 with konversi=12 gives ttl=36. The other branch does
                    ' the reverse: ttl=36 gives total=3.
                    GridMasuk.ActiveRow.Cells("ttl").Value = GridMasuk.ActiveRow.Cells("total").Value * GridMasuk.ActiveRow.Cells("konversi").Value
                Else
                    GridMasuk.ActiveRow.Cells("total").Value = GridMasuk.ActiveRow.Cells("ttl").Value / GridMasuk.ActiveRow.Cells("konversi").Value
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
