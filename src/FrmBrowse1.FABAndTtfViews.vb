' Each of the two methods calls a stored procedure with the form's Dept and the day range from
' DtpFrom and DtpTo, fills a new DataSet table named INVENTARIO, renames selected result columns
' to display captions, binds that table to DtGrid and then styles grid columns by position. Both
' share the form's connection settings, the cn helper, Dept and DtGrid, and each replaces what the
' grid was bound to. Neither returns a value, and an error at any step, including a column index
' past the end of the result, ends in a message box.
Imports MySql.Data.MySqlClient

Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads SP_RV_FAB rows for Dept between the two pickers' dates into the grid. Any failure
    ''' ends in a message box, not an exception.
    ''' </summary>
    Public Sub PviewFAB()
        Try
            Dim x As Short
            Dim ds As DataSet = New DataSet
            Dim con As New MySqlConnection
            con = cn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim i As Integer
            Dim DV, DI, DG As String
            Dim Asq As String
            ' Dates go as year-month-day text with the time of day dropped, so the procedure
            ' receives only the picked days.
            DV = DtpFrom.Value.ToString("yyyy-MM-dd")
            DI = DtpTo.Value.ToString("yyyy-MM-dd")
            Asq = "CALL SP_RV_FAB(@Dept, @From, @To)"
            Dim da As New MySqlDataAdapter(Asq, con)
            da.SelectCommand.Parameters.AddWithValue("@Dept", Dept)
            da.SelectCommand.Parameters.AddWithValue("@From", DV)
            da.SelectCommand.Parameters.AddWithValue("@To", DI)
            Dim dc As New DataColumn
            ' Fill returns the number of rows loaded, and the table name given here must match the
            ' one looked up in the loop and set as DataMember.
            i = da.Fill(ds, "INVENTARIO")
            ' x starts at zero and rises once per pass, so Columns(x) is the same column as dc;
            ' names not listed keep their own name, and "Entrada" maps to itself.
            For Each dc In ds.Tables("INVENTARIO").Columns
                DG = dc.ColumnName
                Select Case dc.ColumnName
                    Case "Entrada"
                        DG = "Entrada"
                    Case "Date"
                        DG = "Fecha_Entrada"
                    Case "Boleta"
                        DG = "No. Séxtuple"
                    Case "Rebobinadora"
                        DG = "Impreso"
                    Case "Empresa"
                        DG = "Entrada Parcial"
                End Select
                ' Renaming leaves the column order unchanged, so the index-based styling below
                ' still targets the procedure's column positions.
                ds.Tables("INVENTARIO").Columns(x).ColumnName = DG
                x += 1
            Next
            DtGrid.Text = "Entrada Fabrica"
            DtGrid.DataSource = ds
            DtGrid.DataMember = "INVENTARIO"
            Name = "BE"
            ' Styling uses fixed positions: column 1 shows as day-month-year, and indexes up to 9
            ' must exist in the result or this throws and the message box appears.
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns(8).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(1).Format = "dd-MMM-yy"
            DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns(8).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 70
            DtGrid.DisplayLayout.Bands(0).Columns(4).MaskInput = "{LOC}-{LOC}-{date}"
            DtGrid.DisplayLayout.Bands(0).Columns(9).Width = 50
        Catch ex As Exception
            ' The exception text is appended so the user sees the cause; if the failure comes
            ' before binding, the grid keeps what it showed before.
            Dim Men As DialogResult
            Men = MessageBox.Show("Error Al Cargar Datos ------------ " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same flow as PviewFAB but calls SP_RV_TTF, maps "Boleta" to "No_Séxtuple" with
    ''' an underscore, renames "Corte" to "No_Corte" and sizes columns 2 and 6 instead.
    ''' </summary>
    Public Sub PviewTtf()
        Try
            Dim x As Short
            Dim ds As DataSet = New DataSet
            Dim con As New MySqlConnection
            con = cn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim i As Integer
            Dim DV, DI, DG As String
            Dim Asq As String
            DV = DtpFrom.Value.ToString("yyyy-MM-dd")
            DI = DtpTo.Value.ToString("yyyy-MM-dd")
            Asq = "CALL SP_RV_TTF(@Dept, @From, @To)"
            Dim da As New MySqlDataAdapter(Asq, con)
            da.SelectCommand.Parameters.AddWithValue("@Dept", Dept)
            da.SelectCommand.Parameters.AddWithValue("@From", DV)
            da.SelectCommand.Parameters.AddWithValue("@To", DI)
            Dim dc As New DataColumn
            i = da.Fill(ds, "INVENTARIO")
            For Each dc In ds.Tables("INVENTARIO").Columns
                DG = dc.ColumnName
                Select Case dc.ColumnName
                    Case "Entrada"
                        DG = "Entrada"
                    Case "Date"
                        DG = "Fecha_Entrada"
                    Case "Boleta"
                        DG = "No_Séxtuple"
                    Case "Corte"
                        DG = "No_Corte"
                End Select
                ds.Tables("INVENTARIO").Columns(x).ColumnName = DG
                x += 1
            Next
            DtGrid.Text = "Entrada TTF"
            DtGrid.DataSource = ds
            DtGrid.DataMember = "INVENTARIO"
            Name = "BE"
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns(8).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(1).Format = "dd-MMM-yy"
            ' Styling here reaches index 8, so the TTF result needs at least nine columns.
            DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 110
            DtGrid.DisplayLayout.Bands(0).Columns(6).Width = 110
        Catch ex As Exception
            Dim Men As DialogResult
            Men = MessageBox.Show("Error Al Cargar Datos ------------ " & ex.Message)
        End Try

    End Sub

End Class
