' Loads a production review for the date range in the two date pickers from a MySQL stored
' procedure and shows it in the grid. PviewPBB opens a connection, calls the procedure and fills a
' DataSet table named PVIEW. It then renames the columns to display captions, binds the grid and
' styles columns by position. Any exception is shown in a message box.
Imports MySql.Data.MySqlClient
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Private koneksiDb As New WELTEVIK
    Sub PviewPBB()
        ' Counts the column position from 0, alongside the For Each order, so each caption goes on
        ' the column being visited.
        Dim urut As Short
        Try
            Dim ds3 As DataSet = New DataSet
            Dim conS As MySqlConnection = New MySqlConnection
            conS = koneksiDb.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Dim qsl As String
            Dim tgl1 As String = DtpFrom.Value.ToString("yyyy/MM/dd")
            Dim tgl2 As String = DtpTo.Value.ToString("yyyy/MM/dd")
            qsl = "call pview(@dp,'" & tgl1 & "','" & tgl2 & "'"
            qsl &= ")"

            Dim da2 As MySqlDataAdapter = _
                     New MySqlDataAdapter(qsl, conS)
            ' Only @dp is a command parameter; the dates are already text in the call string.
            da2.SelectCommand.Parameters.AddWithValue("@dp", nDP)
            Dim colName As DataColumn = New DataColumn
            da2.Fill(ds3, "PVIEW")
            For Each colName In ds3.Tables("PVIEW").Columns
                Dim hasil As String = colName.ColumnName
                Select Case colName.ColumnName
                    Case "CUSTOMER" : hasil = "Nama Customer"
                    Case "ALL CAMION" : hasil = "Produksi"
                    Case "VOLUME MT" : hasil = "Volume"
                    Case "TONASE MT" : hasil = "Tonase"
                    Case "AVG TONASE" : hasil = "Avg Tonase"
                    Case "AVGOESPROD" : hasil = "Avg OES"
                    Case "AVGOOSPROD" : hasil = "Avg OOS"
                End Select
                ' Columns not in the list keep their name, because hasil starts as the column
                ' name.
                ds3.Tables("PVIEW").Columns(urut).ColumnName = hasil
                urut += 1S
            Next
            'Memanggil Data yang telah di Generate di DtGrid
            DtGrid.Text = "BTS Produksi Review"
            DtGrid.DataSource = ds3
            DtGrid.DataMember = "PVIEW"
            Me.Name = "PBB"
            ' Styling by index requires at least 11 columns; with fewer, the exception is caught
            ' below.
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(3).Format = "n0"
            DtGrid.DisplayLayout.Bands(0).Columns(10).Width = 180

        Catch ex As Exception
            MessageBox.Show("Error Code ..." & ex.Message)
        End Try

    End Sub
End Class
