' Loads one user's report rows within the form's date range from a MySQL work table into a
' DataSet, renames columns to display headings, binds the result to DtGrid and formats it.
' PviewPOR reads TmpRpt and PviewPOB reads TmpSOrd. Both follow the same order: fill the table,
' rename its columns, bind to the grid, then style grid columns by position. The renaming must
' come before binding so the grid's column keys carry the display names. Any exception is caught
' and shown in a message box.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient.MySqlDataAdapter
Imports MySql.Data.MySqlClient
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both methods use this object's F_con to build their connection from the shared server, user,
    ''' password and database values.
    ''' </summary>
    Dim ClsFun As New WELTEVIK
#Region "Pview POR"
    ''' <summary>
    ''' Builds the register view, then derives a PrtType label for each grid row from its Type code.
    ''' </summary>
    Public Sub PviewPOR()
        Try

            Dim DtsView As New DataSet
            Dim _MySqlConnection As MySqlConnection = New MySqlConnection
            _MySqlConnection = ClsFun.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim Sql As String
            Dim StrFrom, strTo As String
            ' Formatting as yyyy-MM-dd keeps only the day part, so a picker value holding a time
            ' of day still compares as that whole day.
            StrFrom = DtpFrom.Value.ToString("yyyy-MM-dd")
            strTo = DtpTo.Value.ToString("yyyy-MM-dd")

            ' BETWEEN includes both ends, so a range with the same From and To date returns that
            ' single day's rows for the current user.
            Sql = "select * from TmpRpt where UserName=@UserName and Date_ between @DateFrom and @DateTo order by Date_,SMNo"
            Dim _MySqlDataAdapter As New MySqlDataAdapter(Sql, _MySqlConnection)
            _MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@UserName", Ps_User)
            _MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@DateFrom", StrFrom)
            _MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@DateTo", strTo)
            Dim DtColumn As New DataColumn
            Dim Icnt As Integer
            Dim R As Short
            Dim columnName As String
            Dim _ColName As String
            ' Fill opens and closes the connection itself when it is closed, so no explicit Open
            ' is needed; Icnt holds the row count.
            Icnt = _MySqlDataAdapter.Fill(DtsView, "MasterTable")

            ' Columns not listed in the Select keep their own names, since columnName starts as
            ' the existing name.
            For Each DtColumn In DtsView.Tables("MasterTable").Columns
                columnName = DtColumn.ColumnName
                _ColName = DtColumn.ColumnName
                Select Case _ColName
                    Case "DebitAmt"
                        columnName = "Debit"
                    Case "CreditAmt"
                        columnName = "Credit"
                    Case "MemoAdj"
                        columnName = "Memo"
                    Case "LedgerName"
                        columnName = "Particulars"
                    Case "Path_"
                        columnName = "Folio"
                    Case "TransName"
                        columnName = "Type"
                    Case "Date_"
                        columnName = "Date"
                End Select
                ' R advances in step with the For Each, so Columns(R) is the column currently
                ' being visited.
                DtsView.Tables("MasterTable").Columns(R).ColumnName = columnName
                R = R + 1
            Next
            Me.DtGrid.Text = "Purchase Order Register"
            With Me.DtGrid
                ' Binding after the renames makes grid column keys such as "Type" and
                ' "Particulars" available to the code below.
                .DataSource = DtsView
                .DataMember = "MasterTable"
            End With

            Me.Name = "Print Preview"
            Dim _row As Infragistics.Win.UltraWinGrid.UltraGridRow
            ' "Type" here is the renamed TransName column. Codes 0, 17, 18 and 19 map to empty,
            ' PO, Rcpt and Inv; any other value leaves PrtType as loaded.
            For Each _row In DtGrid.Rows
                Select Case _row.Cells("Type").Value
                    Case 0
                        _row.Cells("PrtType").Value = ""
                    Case 17
                        _row.Cells("PrtType").Value = "PO"
                    Case 18
                        _row.Cells("PrtType").Value = "Rcpt"
                    Case 19
                        _row.Cells("PrtType").Value = "Inv"
                End Select

            Next


            ' Styling uses column positions, so it depends on the column order that select *
            ' returns from TmpRpt; the first column is bold dark green, and the seventh and ninth
            ' are 90 wide.
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(7).Format = "dd/MM/yyyy"
            DtGrid.DisplayLayout.Bands(0).Columns(7).Width = 90
            DtGrid.DisplayLayout.Bands(0).Columns(9).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(9).Width = 90
            DtGrid.DisplayLayout.Bands(0).Columns(7).MaskInput = "dd/mm/yyyy"
        Catch ex As Exception
            ' A failure at any step stops the remaining setup, so the grid may be left unbound or
            ' only partly formatted.
            MessageBox.Show("Error :" & ex.Message)
        End Try
    End Sub
#End Region
#Region "Pview POB"
    ''' <summary>
    ''' Same flow as PviewPOR against TmpSOrd, with its own heading map and no PrtType pass.
    ''' </summary>
    Public Sub PviewPOB()
        Try

            Dim DtsView As New DataSet
            Dim _MySqlConnection As MySqlConnection = New MySqlConnection
            _MySqlConnection = ClsFun.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim Sql As String
            Dim StrFrom, strTo As String
            StrFrom = DtpFrom.Value.ToString("yyyy-MM-dd")
            strTo = DtpTo.Value.ToString("yyyy-MM-dd")

            ' Same user and inclusive date filter as the register query, ordered by date then
            ' SMNo.
            Sql = "select * from TmpSOrd where UserName=@UserName and Date_ between @DateFrom and @DateTo order by Date_,SMNo"
            Dim _MySqlDataAdapter As New MySqlDataAdapter(Sql, _MySqlConnection)
            _MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@UserName", Ps_User)
            _MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@DateFrom", StrFrom)
            _MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@DateTo", strTo)
            Dim DtColumn As New DataColumn
            Dim Icnt As Integer
            Dim R As Short
            Dim columnName As String
            Dim _ColName As String
            Icnt = _MySqlDataAdapter.Fill(DtsView, "MasterTable")
            ' RateP and RateV get percentage and amount headings; MemoAdj, Path_, TransName and
            ' Date_ keep their stored names here.
            For Each DtColumn In DtsView.Tables("MasterTable").Columns
                columnName = DtColumn.ColumnName
                _ColName = DtColumn.ColumnName
                Select Case _ColName
                    Case "DebitAmt"
                        columnName = "Debit"
                    Case "CreditAmt"
                        columnName = "Credit"
                    Case "LedgerName"
                        columnName = "Particulars"
                    Case "RateP"
                        columnName = "Rate(%)"
                    Case "RateV"
                        columnName = "Rate(Tk)"
                End Select
                DtsView.Tables("MasterTable").Columns(R).ColumnName = columnName
                R = R + 1
            Next

            Me.DtGrid.Text = "Purchase Order Statement"
            With Me.DtGrid
                .DataSource = DtsView
                .DataMember = "MasterTable"
            End With
            Me.Name = "Print Preview"
            ' Positions 6, 8 and 13 assume TmpSOrd's column order, which differs from TmpRpt's, so
            ' the indexes differ from PviewPOR.
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(6).Format = "dd/MM/yyyy"
            DtGrid.DisplayLayout.Bands(0).Columns(6).Width = 90
            DtGrid.DisplayLayout.Bands(0).Columns(8).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(8).Width = 90
            DtGrid.DisplayLayout.Bands(0).Columns(6).MaskInput = "dd/mm/yyyy"
            DtGrid.DisplayLayout.Bands(0).Columns(13).Width = 90

        Catch ex As Exception
            Dim I As DialogResult
            I = MessageBox.Show("Error :" & ex.Message)
        End Try
    End Sub


#End Region
End Class
