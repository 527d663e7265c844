' Builds a sales report grid for a chosen date range, optionally narrowed to one salesperson
' picked in a combo box. PviewCO gets a MySQL connection from LS and calls a stored procedure with
' the dates, the database prefix and the optional name as parameters. It fills the DataSet table
' "SPCO", sets readable captions on that table's columns and binds it to DtGrid. It then copies
' the captions onto the grid headers, replaces Gross3Value numbers with text labels and styles
' individual columns by name. Any exception ends the work and shows a message box.
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Private LS As New WELTEVIK
    Public Sub PviewCO()
        Try
            Dim DS As New DataSet
            Dim Con As New MySqlConnection
            Con = LS.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim Sql, FrDate, ToDate, SpCO, ColName, colHead As String
            Dim CIndex As Int16
            Dim Column As DataColumn
            Dim DR As UltraGridRow
            Dim CMD As MySqlDataAdapter

            ' ES formats both date strings and is also written into the SQL as the procedure's
            ' first argument, so changing it changes both at once.
            FrDate = DtpFrom.Value.ToString(ES)
            ToDate = DtpTo.Value.ToString(ES)
            SpCO = ""
            ' An empty combo text leaves SpCO empty, and the call is then built without a fourth
            ' argument.
            If CboSales.Text <> "" Then
                SpCO = CboSales.ActiveRow.Cells("SLName").Value
            End If

            Sql = "CALL sproc_RptSalesCompanyandSLsTotal('" & ES & "', @DbPfix, @FrDate, " &
                    "@ToDate"

            ' The placeholder is appended under the same test that adds its parameter below, so
            ' the SQL text and the parameter list stay matched.
            If SpCO <> "" Then Sql &= ", @SpCO"

            Sql &= ");"

            CMD = New MySqlDataAdapter(Sql, Con)
            CMD.SelectCommand.Parameters.AddWithValue("@DbPfix", SvrDB_)
            CMD.SelectCommand.Parameters.AddWithValue("@FrDate", FrDate)
            CMD.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate)
            If SpCO <> "" Then CMD.SelectCommand.Parameters.AddWithValue("@SpCO", SpCO.Trim)
            Column = New DataColumn

            ' Fill opens and closes the connection itself when it is closed, so no explicit Open
            ' is needed here.
            CMD.Fill(DS, "SPCO")
            ' Headers are set as column captions; CIndex tracks the position of the current column so
            ' each caption lands on that column.
            For Each Column In DS.Tables("SPCO").Columns
                ' A column name not listed below keeps its own name as its header; ValueInt and
                ' ValueInt2 both become "Value Int.", and qty1 and qty2 both become "Qty", so
                ' these headers repeat.
                colHead = Column.ColumnName
                ColName = Column.ColumnName
                Select Case ColName
                    Case "NAME" : colHead = "Name"
                    Case "CO" : colHead = "Sales Comp."
                    Case "Remarks" : colHead = "Remarks"
                    Case "Period1" : colHead = FrDate
                    Case "Period2" : colHead = ToDate
                    Case "ValueInt2" : colHead = "Value Int."
                    Case "ValueInt" : colHead = "Value Int."
                    Case "qty2" : colHead = "Qty"
                    Case "qty1" : colHead = "Qty"
                    Case "AddCharge" : colHead = "Add Charge"
                    Case "Commission" : colHead = "Commission"
                    Case "Gross3Value" : colHead = "Gross"
                    Case "Gross3" : colHead = "Gross %"

                End Select

                ' CIndex starts at the Int16 default of 0 and rises once per column in order.
                DS.Tables("SPCO").Columns(CIndex).Caption = colHead
                CIndex += 1
            Next

            DtGrid.Text = "Sales Branches & Personals"
            DtGrid.DataSource = DS
            DtGrid.DataMember = "SPCO"
            ' Grid headers do not take the DataTable captions on their own after binding, so each
            ' caption is copied onto the band 0 column of the same name.
            For Each Column In DS.Tables("SPCO").Columns
                DtGrid.DisplayLayout.Bands(0).Columns(Column.ColumnName).Header.Caption = Column.Caption
            Next
            Me.Name = "Sales Analysis"

            For Each DR In DtGrid.Rows
                ' The numeric result becomes a label: 0 gives an empty cell, -12.5 gives "LOSS"
                ' and 12.5 gives "PROFIT".
                Select Case GET_DOUBLE(DR.Cells("Gross3Value").Value)
                    Case 0 : DR.Cells("Gross3Value").Value = ""
                    Case Is < 0
                        DR.Cells("Gross3Value").Value = "LOSS"
                    Case Is > 0
                        DR.Cells("Gross3Value").Value = "PROFIT"
                End Select
            Next


            ' Each column here is looked up by name, so a column that the procedure does not
            ' return raises an exception, skips the remaining styling and is reported by the
            ' handler below.
            DtGrid.DisplayLayout.Bands(0).Columns("CO").CellAppearance.FontData.Bold = DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns("CO").CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns("Remarks").Format = "LEFT"
            DtGrid.DisplayLayout.Bands(0).Columns("Period1").Width = 120
            DtGrid.DisplayLayout.Bands(0).Columns("Period1").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptsAndLiterals
            DtGrid.DisplayLayout.Bands(0).Columns("ValueInt1").Width = 100
            ' The mask shows thousands separators and two decimal places, for example
            ' 1,234,567.89.
            DtGrid.DisplayLayout.Bands(0).Columns("ValueInt1").MaskInput = "d,ddd,ddd,ddd,ddd.dd"
            DtGrid.DisplayLayout.Bands(0).Columns("ValueInt1").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptsAndLiterals
            DtGrid.DisplayLayout.Bands(0).Columns("Period2").Width = 120
            DtGrid.DisplayLayout.Bands(0).Columns("Period2").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptsAndLiterals
            DtGrid.DisplayLayout.Bands(0).Columns("ValueInt2").Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns("ValueInt2").MaskInput = "d,ddd,ddd,ddd,ddd.dd"
            DtGrid.DisplayLayout.Bands(0).Columns("ValueInt2").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptsAndLiterals
            DtGrid.DisplayLayout.Bands(0).Columns("Gross3").Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns("Gross3").MaskInput = "d,ddd,ddd,ddd,ddd.dd"
            DtGrid.DisplayLayout.Bands(0).Columns("Gross3").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptsAndLiterals
            DtGrid.DisplayLayout.Bands(0).Columns("Commission").Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns("Commission").MaskInput = "d,ddd,ddd,ddd,ddd.dd"
            DtGrid.DisplayLayout.Bands(0).Columns("Commission").MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptsAndLiterals

        Catch ex As Exception
            ' The exception text is appended so the user sees the underlying database or grid
            ' error.
            MessageBox.Show("Failed to populate the branch and salesmen report data. " & ex.Message)
        End Try
    End Sub

End Class
