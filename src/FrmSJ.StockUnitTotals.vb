' Provides the FrmSJ handlers that check and trim a grid row's quantity against available stock,
' load product unit pairs into a shared table, and recompute the form's sale total. PValStok and
' P_total both push pending edits with UpdateData before reading the active row of GridSJ. P_total
' then walks every grid row, applies the line discounts, then the form-wide discount in DiskonPot,
' and finally the tax rule chosen by StrPpn. PUnit refills myTB1 from tbl_produk each time it is
' called.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    Dim dbg As New WELTEVIK
    Dim con As MySqlConnection
    Dim myCmd As MySqlCommand
    ''' <summary>
    ''' Only PUnit writes this table, setting column 0 and then column 1 by index, so the column
    ''' order matters.
    ''' </summary>
    Dim myTB1 As DataTable = NewTable("Unit1", "Unit2")
    Dim StrPpn As String
    ''' <summary>
    ''' Percentage applied to the whole total in P_total; zero or less skips the discount.
    ''' </summary>
    Dim DiskonPot As Decimal
    Dim DiskonNominal As Decimal
    Dim TotalJual As Decimal

    Public Sub PValStok()
        Try
            GridSJ.UpdateData()

            ' This local shadows the class-level dbg field and has a different type, so F_stok
            ' resolves against it.
            Dim dbg As New WELTEVIKTra
            Dim StokApp As Decimal = 0
            If GridSJ.ActiveRow.Cells("Gudang").Value = "" And GridSJ.ActiveRow.Cells("Kd BKL").Value = "" Then
                ' When stock is short, Qty1 is cut to the stock figure and Qty2 is recomputed as
                ' Qty1 / Isi, so Qty1 24 with Isi 12 gives Qty2 2.
                StokApp = dbg.F_stok(GridSJ.ActiveRow.Cells("No_SO").Text, GridSJ.ActiveRow.Cells("Kode").Text, GridSJ.ActiveRow.Cells("Item").Text, GridSJ.ActiveRow.Cells("Gudang").Text, GridSJ.ActiveRow.Cells("Qty1").Value)
                If GridSJ.ActiveRow.Cells("Qty1").Value > StokApp Then
                    GridSJ.ActiveRow.Cells("Qty1").Value = StokApp
                    GridSJ.ActiveRow.Cells("Qty2").Value = GridSJ.ActiveRow.Cells("Qty1").Value / GridSJ.ActiveRow.Cells("Isi").Value
                    Dim hasil = MessageBox.Show("Stok yang tersedia " + Format(StokApp, "###,###.##"))
                End If
            ElseIf GridSJ.ActiveRow.Cells("Gudang").Value = "" Then
                If GridSJ.ActiveRow.Cells("Qty1").Value > GridSJ.ActiveRow.Cells("Qty2").Value And GridSJ.ActiveRow.Cells("Gudang").Value = "" Then
                    StokApp = dbg.F_stok(GridSJ.ActiveRow.Cells("No_SO").Value, GridSJ.ActiveRow.Cells("Kode").Text, GridSJ.ActiveRow.Cells("Item").Text, GridSJ.ActiveRow.Cells("Gudang").Text, GridSJ.ActiveRow.Cells("Qty1").Value)
                    ' Only the increase over Qty2 is checked, so Qty1 is capped at Qty2 plus the
                    ' available stock.
                    If GridSJ.ActiveRow.Cells("Qty1").Value - GridSJ.ActiveRow.Cells("Qty2").Value > StokApp Then
                        GridSJ.ActiveRow.Cells("Qty1").Value = GridSJ.ActiveRow.Cells("Qty2").Value + StokApp
                        GridSJ.ActiveRow.Cells("Qty2").Value = GridSJ.ActiveRow.Cells("Qty1").Value / GridSJ.ActiveRow.Cells("Isi").Value
                        Dim hasil = MessageBox.Show("Stok yang tersedia " + Format(GridSJ.ActiveRow.Cells("Qty1").Value, "###,###.##"))
                    End If
                End If
                If GridSJ.ActiveRow.Cells("Qty1").Value > GridSJ.ActiveRow.Cells("Qty1").Value + GridSJ.ActiveRow.Cells("Qty2").Value Then
                    GridSJ.ActiveRow.Cells("Qty1").Value += GridSJ.ActiveRow.Cells("Qty2").Value
                    GridSJ.ActiveRow.Cells("Qty2").Value = GridSJ.ActiveRow.Cells("Qty1").Value / GridSJ.ActiveRow.Cells("Isi").Value
                    Dim hasil = MessageBox.Show("Stok yang tersedia " + Format(GridSJ.ActiveRow.Cells("Qty1").Value, "###,###.##"))
                End If
            End If
        Catch ex As Exception

        End Try
        GridSJ.Refresh()
    End Sub

    Public Sub PUnit(strprod As String)
        con = dbg.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            con.Open()
            strsql = "select p.Unit1,p.Unit2 from " + SvrDB_ + ".tbl_produk p where Tipe like @tipe"
            myCmd = New MySqlCommand(strsql, con)
            ' The filter is a prefix match, so "AB" matches every Tipe that starts with AB, and a
            ' % or _ inside strprod also acts as a wildcard.
            myCmd.Parameters.AddWithValue("@tipe", strprod + "%")
            Dim reader As MySqlDataReader = myCmd.ExecuteReader
            ' The table is cleared only after the connection opens, so if Open fails the table
            ' keeps the rows from the previous call.
            myTB1.Rows.Clear()
            Do While reader.Read
                Dim row As DataRow = myTB1.NewRow
                ' A null Unit1 becomes an empty string and a null Unit2 becomes 0.
                row.Item(0) = IIf(IsDBNull(reader.Item("Unit1")), "", reader.Item("Unit1"))
                row.Item(1) = IIf(IsDBNull(reader.Item("Unit2")), 0, reader.Item("Unit2"))
                myTB1.Rows.Add(row)
            Loop
            reader.Close()
        Catch ex As Exception
            MessageBox.Show("error" + ex.Message)
        End Try
        ' Runs after the Try block even when the query failed.
        con.Close()
    End Sub

    Public Sub P_total(strjns As String)
        Try
            GridSJ.UpdateData()
            If GridSJ.ActiveRow.Cells("Kode").Text = GridSJ.ActiveRow.Cells("Kode").Text Then
                If strjns = "S" Then
                    GridSJ.ActiveRow.Cells("HargaPlus").Value = GridSJ.ActiveRow.Cells("Harga").Value
                Else
                    GridSJ.ActiveRow.Cells("HargaPlus").Value = GridSJ.ActiveRow.Cells("Harga").Value
                End If
            Else
                If strjns = "S" Then
                    GridSJ.ActiveRow.Cells("Sub2").Value = GridSJ.ActiveRow.Cells("Harga").Value * GridSJ.ActiveRow.Cells("Qty1").Value
                Else
                    GridSJ.ActiveRow.Cells("Sub2").Value = GridSJ.ActiveRow.Cells("Qty1").Value / GridSJ.ActiveRow.Cells("Qty2").Value
                End If
            End If
        Catch ex As Exception

        End Try
        Dim row As UltraGridRow
        TotalJual = 0
        For Each row In GridSJ.Rows
            ' Only rows with a non-empty Sub2 count toward the total.
            If row.Cells("Sub2").Value <> "" Then
                Dim tmp As Decimal = 0
                tmp = row.Cells("Harga").Value * row.Cells("Qty1").Value
                If row.Cells("DiskonPersen").Value > 0 Then
                    ' Harga 10,000 and Qty1 5 give 50,000, and with DiskonPersen 10 the row adds
                    ' 45,000.
                    TotalJual += tmp - (tmp * (row.Cells("DiskonPersen").Value / 100))
                Else
                    TotalJual += tmp
                End If
            End If
        Next
        If TotalJual > 0 Then
            If DiskonPot > 0 Then
                ' With DiskonPot 5 on a total of 45,000, DiskonNominal is 2,250 and the total
                ' becomes 42,750.
                DiskonNominal = TotalJual * (DiskonPot / 100)
                TotalJual -= DiskonNominal
            End If
            ' Only "I" adds tax; any other StrPpn value leaves the total as it is.
            Select Case StrPpn
                Case "I"
                    Dim dt = DtpTgl.Value
                    ' The fixed-width yyyy-MM-dd text sorts in date order, so the string
                    ' comparison orders dates correctly; a total of 1,000,000 becomes 1,120,000 on
                    ' or after the cutoff and 1,100,000 before it.
                    Select Case dt.ToString("yyyy-MM-dd")
                        Case Is >= "2022-02-16"
                            TotalJual *= 1.12
                        Case Else
                            TotalJual *= 1.1
                    End Select
            End Select
        End If
    End Sub

End Class
