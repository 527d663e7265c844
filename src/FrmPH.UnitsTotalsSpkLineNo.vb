' Reads product units and a production record from a MySQL database into the form, and works out
' grid totals and the next sequence number. PUnit and FTampilSPK each get a connection from
' Koneksi, open it, run one parameterized query and close it, sharing the form's cn, cmd and
' strsql fields. P_total and FNoUrut use only the grid and its data table.
Imports MySql.Data.MySqlClient
Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by PUnit with one row per unit of the product last loaded.
    ''' </summary>
    Private Tabel As New DataTable
    Private thtrlalu As String
    Private Koneksi As New WELTEVIK

    Sub PUnit(ByVal strprod As String)
        ' SvrDB_ is joined into the SQL text as a schema prefix, while the product code goes in as
        ' a parameter.
        Me.cn = Koneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            cn.Open()
            Me.strsql = "SELECT kdpro2, kdsat FROM " & SvrDB_ & ".produk2 WHERE kdpro1 = @kdpro1 ORDER BY kdpro2;"
            Me.cmd = New MySqlCommand(strsql, cn)
            Me.cmd.Parameters.AddWithValue("@kdpro1", strprod)
            Dim Dr As MySqlDataReader = cmd.ExecuteReader
            ' The columns are created only on the first call. Clearing the rows makes each call
            ' replace the earlier units rather than add to them.
            If Tabel.Columns.Count = 0 Then Tabel.Columns.Add("kdpro2") : Tabel.Columns.Add("kdsat")
            Me.Tabel.Rows.Clear()
            While Dr.Read = True
                Dim row As DataRow
                row = Tabel.NewRow
                row(0) = IIf(IsDBNull(Dr.Item("kdpro2")), "", Dr.Item("kdpro2"))
                ' A null unit becomes 0 and a null kdpro2 becomes an empty string.
                row(1) = IIf(IsDBNull(Dr.Item("kdsat")), 0, Dr.Item("kdsat"))
                Me.Tabel.Rows.Add(row)
            End While
            Dr.Close()
        Catch ex As Exception
            Dim dn As DialogResult = MessageBox.Show("Terdapat keslahan dalam pembahcaan Unit." _
            & vbCrLf & ex.Message)

        End Try
        ' This runs after both success and a caught error, so the connection is closed either way.
        cn.Close()
    End Sub


    ''' <summary>
    ''' On the active row, strjns "LB" copies qtkg into vtotalkg, and any other value leaves
    ''' vtotalkg unchanged. Any exception, such as the one raised when there is no active row, is
    ''' dropped silently.
    ''' </summary>
    Sub P_total(ByVal strjns As String)
        Try
            GridPH.UpdateData()
            If GridPH.ActiveRow.Cells("kdpro").Text = GridPH.ActiveRow.Cells("kdpro").Text Then

                If strjns = "LB" Then
                    GridPH.ActiveRow.Cells("vtotalkg").Value = GridPH.ActiveRow.Cells("qtkg").Value
                Else
                    GridPH.ActiveRow.Cells("vtotalkg").Value = GridPH.ActiveRow.Cells("vtotalkg").Value
                End If
            Else

                If strjns = "LB" Then
                    GridPH.ActiveRow.Cells("qtkg").Value = GridPH.ActiveRow.Cells("vtotalkg").Value * GridPH.ActiveRow.Cells("vhargakg").Value
                Else
                    GridPH.ActiveRow.Cells("qtkg").Value = GridPH.ActiveRow.Cells("vtotalkg").Value / GridPH.ActiveRow.Cells("vhargakg").Value
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns True when at least one row matches the transaction number and the process chosen in
    ''' CboProses. If several rows match, the text boxes keep the values of the last one.
    ''' </summary>
    Function FTampilSPK(ByVal strtrno As String)
        Me.Cursor = Cursors.WaitCursor
        Me.cn = Koneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Me.thtrlalu = ""
        Dim Dr As MySqlDataReader
        Dim ketemu As Boolean = False
        Try
            cn.Open()
            Me.strsql = "SELECT stdsa, kdpro3, hrgsa, qtkg, ketdt2 FROM " & SvrDB_ & ".table1 WHERE trno = @trno AND rdno = @rdno ORDER BY trno;"
            Me.cmd = New MySqlCommand(strsql, cn)
            Me.cmd.Parameters.AddWithValue("@trno", strtrno)
            Me.cmd.Parameters.AddWithValue("@rdno", CboProses.Text)
            Dr = cmd.ExecuteReader
            While Dr.Read = True
                ketemu = True
                TBoxProduct.Text = IIf(IsDBNull(Dr.Item("stdsa")), "", Dr.Item("stdsa"))
                TBoxNama.Text = IIf(IsDBNull(Dr.Item("kdpro3")), "", Dr.Item("kdpro3"))
                TBoxColli.Text = IIf(IsDBNull(Dr.Item("hrgsa")), 0, Dr.Item("hrgsa"))
                TBoxTotal.Value = IIf(IsDBNull(Dr.GetDecimal("qtkg")), 0, Dr.GetDecimal("qtkg"))
                TBoxStdu.Text = IIf(IsDBNull(Dr.Item("ketdt2")), "", Dr.Item("ketdt2"))


                ' A negative total is reported and reset to 0.
                If TBoxTotal.Value < 0 Then
                    Dim dn As DialogResult = MessageBox.Show("Hasil Produksi masih < 1kg")
                    TBoxTotal.Value = 0
                End If
            End While

            Dr.Close()

        Catch ex As Exception
            Dim dn As DialogResult = MessageBox.Show("Kesalahan saat pengambulan data Nota Penjualan" + ex.Message.ToString)

        End Try
        cn.Close()
        Me.Cursor = Cursors.Default
        FTampilSPK = ketemu
    End Function

    ''' <summary>
    ''' Takes column 0 of the DTPH row that sorts first by kdpro2 descending and adds 1, so a value
    ''' of 7 gives 8. With no grid rows it returns 2, from the starting 1 plus 1.
    ''' </summary>
    Function FNoUrut() As Integer
        FNoUrut = 1
        If GridPH.Rows.Count > 0 Then
            Dim dr As DataRow() = DTPH.Select("", "kdpro2 Desc")
            For i As Integer = 0 To dr.Length - 1
                FNoUrut = dr(i).Item(0)
                Exit For
            Next
        End If
        FNoUrut = FNoUrut + 1
    End Function


End Class
