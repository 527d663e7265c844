' Both methods load confirmed lead-free price rows (Flag = 1) for the category in BrowseLF and a
' date range from the two pickers, and show them in DtGrid. Each one joins lf_price to m_item and
' Supplier, fills table "tBrowse1", swaps any standard column names for their display texts, then
' binds the grid and styles columns by position. The two methods run the same query and differ
' only in the grid caption and form name they set.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by both methods as the source of the MySQL connection.
    ''' </summary>
    Private Con As New WELTEVIK
    ''' <summary>
    ''' Shows the rows captioned "Lead Free"; errors are reported in a message box and not passed to
    ''' the caller.
    ''' </summary>
    Sub PviewSrn()
        Try
            Dim i As DataColumn
            Dim ds As New DataSet
            Dim cn As New MySqlConnection
            Dim da As MySqlDataAdapter
            Dim StrCon As String
            Dim strDtFrom As String
            Dim strDtTo As String
            Dim JudulBar As String
            ' The connection comes from Con.F_con using the module-level server, user, password
            ' and database values.
            cn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            ' Both bounds are cut to the day, and the query compares them with
            ' Date(lf_price.DATE), so both ends are inclusive. Setting the same day in both
            ' pickers returns only that day's rows.
            strDtFrom = DtpFrom.Value.ToString("yyyy-MM-dd")
            strDtTo = DtpTo.Value.ToString("yyyy-MM-dd")

            ' The two computed columns multiply a price by KurValPrice. For example, a price of 2
            ' with KurValPrice 15000 gives 30000.
            StrCon = "SELECT
            YEAR(lf_price.DATE) as Tahun,
            MONTHNAME(lf_price.DATE) as Bulan,
	        lf_price.ID_POReff,
            lf_price.ID_KK,
            lf_price.DATE,
            lf_price.ID_Supplier,
            Supplier.NamaSupp,
            lf_price.ID_Item,
            m_item.Item_Name,

            lf_price.PriceConfirmByAgreement,
lf_price.PriceConfirmByAgreementidr,
lf_price.PriceConfirmByAgreement*lf_price.KurValPrice As PriceConfirmByAgreementcur,
lf_price.PriceConfirmByLI,
lf_price.PriceConfirmByLIIdr,
lf_price.PriceConfirmByLI*lf_price.KurValPrice As PriceConfirmByLICur

FROM
            lf_price
            Inner Join m_item ON lf_price.ID_Item = m_item.ID
            Inner Join Supplier ON lf_price.ID_Supplier = Supplier.IDSUPP WHERE lf_price.Flag = 1 AND m_item.Category = @Category AND Date(lf_price.DATE)>= @DtFrom AND Date(lf_price.DATE)<= @DtTo ORDER BY lf_price.DATE ASC"
            da = New MySqlDataAdapter(StrCon, cn)
            ' Category and dates are passed as parameters, so the values are never spliced into
            ' the SQL text.
            da.SelectCommand.Parameters.AddWithValue("@Category", BrowseLF)
            da.SelectCommand.Parameters.AddWithValue("@DtFrom", strDtFrom)
            da.SelectCommand.Parameters.AddWithValue("@DtTo", strDtTo)
            Dim table As New DataColumn

            ' Fill opens and closes the connection itself.
            da.Fill(ds, "tBrowse1")

            ' Each column name is compared with the StrStandar_* names and replaced by the
            ' matching StrStandarTxt_* text; any other name is kept as it is.
            For Each i In ds.Tables("tBrowse1").Columns
                ' f has no initializer, so VB keeps its value from one pass of the loop to the
                ' next. It counts 0, 1, 2… in step with i, and that lets Columns(f) point at the
                ' current column.
                Dim f As Short
                Select Case i.ColumnName
                    Case StrStandar_Nm
                        JudulBar = StrStandarTxt_Nm
                    Case StrStandar_Sm
                        JudulBar = StrStandarTxt_Sm
                    Case StrStandar_Qty
                        JudulBar = StrStandarTxt_Qty
                    Case StrStandar_Dtm
                        JudulBar = StrStandarTxt_Dtm
                    Case StrStandar_Dtr
                        JudulBar = StrStandarTxt_Dtr
                    Case Else
                        JudulBar = i.ColumnName
                End Select
                ds.Tables("tBrowse1").Columns(f).ColumnName = JudulBar
                f = f + 1
            Next

            DtGrid.Text = "Data Price Confirm Lead Free"


            ' Layout settings must follow the binding, because the band's columns are built from
            ' the bound table.
            DtGrid.DataSource = ds
            DtGrid.DataMember = "tBrowse1"

            Me.Name = "Browse Data Price Confirm Lead Free"

            ' Styling goes by column position in the SELECT list (7 is ID_Item, 0 is Tahun, 5 is
            ' ID_Supplier). Reordering or adding fields in the query shifts which columns receive
            ' these settings.
            DtGrid.DisplayLayout.Bands(0).Columns(7).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            DtGrid.DisplayLayout.Bands(0).Columns(7).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(0).Format = "dd/MM/yyyy"

            DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 110
            DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns(7).Width = 250


        Catch ex As Exception

            Dim ds1 As DialogResult = MessageBox.Show("Peringatan ! Terjadi Kesalahan Di Database : " + ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the same query as PviewSin's counterpart above, with the same BrowseLF filter, but
    ''' captioned "Lead Social".
    ''' </summary>
    Sub PviewSin()
        Try
            Dim i As DataColumn
            Dim ds As New DataSet
            Dim cn As New MySqlConnection
            Dim da As MySqlDataAdapter
            Dim StrCon As String
            Dim strDtFrom As String
            Dim strDtTo As String
            Dim JudulBar As String
            cn = Con.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            strDtFrom = DtpFrom.Value.ToString("yyyy-MM-dd")
            strDtTo = DtpTo.Value.ToString("yyyy-MM-dd")

            StrCon = "SELECT
            YEAR(lf_price.DATE) as Tahun,
            MONTHNAME(lf_price.DATE) as Bulan,
	        lf_price.ID_POReff,
            lf_price.ID_KK,
            lf_price.DATE,
            lf_price.ID_Supplier,
            Supplier.NamaSupp,
            lf_price.ID_Item,
            m_item.Item_Name,

lf_price.PriceConfirmByAgreement,
lf_price.PriceConfirmByAgreementidr,
lf_price.PriceConfirmByAgreement*lf_price.KurValPrice As PriceConfirmByAgreementcur,
lf_price.PriceConfirmByLI,
lf_price.PriceConfirmByLIIdr,
lf_price.PriceConfirmByLI*lf_price.KurValPrice As PriceConfirmByLICur

FROM
            lf_price
            Inner Join m_item ON lf_price.ID_Item = m_item.ID
            Inner Join Supplier ON lf_price.ID_Supplier = Supplier.IDSUPP WHERE lf_price.Flag = 1 AND m_item.Category = @Category AND Date(lf_price.DATE)>= @DtFrom AND Date(lf_price.DATE)<= @DtTo ORDER BY lf_price.DATE ASC"


            da = New MySqlDataAdapter(StrCon, cn)
            da.SelectCommand.Parameters.AddWithValue("@Category", BrowseLF)
            da.SelectCommand.Parameters.AddWithValue("@DtFrom", strDtFrom)
            da.SelectCommand.Parameters.AddWithValue("@DtTo", strDtTo)
            Dim table As New DataColumn

            da.Fill(ds, "tBrowse1")

            ' Renaming works the same way as in PviewSrn, with f again carrying its count across
            ' passes.
            For Each i In ds.Tables("tBrowse1").Columns
                Dim f As Short
                Select Case i.ColumnName
                    Case StrStandar_Nm
                        JudulBar = StrStandarTxt_Nm
                    Case StrStandar_Sm
                        JudulBar = StrStandarTxt_Sm
                    Case StrStandar_Qty
                        JudulBar = StrStandarTxt_Qty
                    Case StrStandar_Dtm
                        JudulBar = StrStandarTxt_Dtm
                    Case StrStandar_Dtr
                        JudulBar = StrStandarTxt_Dtr
                    Case Else
                        JudulBar = i.ColumnName
                End Select
                ds.Tables("tBrowse1").Columns(f).ColumnName = JudulBar
                f = f + 1
            Next

            ' This caption and the form name below are the only settings that differ from
            ' PviewSrn.
            DtGrid.Text = "Data Price Confirm Lead Social"

            DtGrid.DataSource = ds
            DtGrid.DataMember = "tBrowse1"

            Me.Name = "Browse Data Price Confirm Lead Social"

            ' The same positional column styling as PviewSrn, so both methods have to change
            ' together if the query changes.
            DtGrid.DisplayLayout.Bands(0).Columns(7).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            DtGrid.DisplayLayout.Bands(0).Columns(7).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(0).Format = "dd/MM/yyyy"

            DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 110
            DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns(7).Width = 250


        Catch ex As Exception

            ' Any failure while connecting, querying or laying out the grid ends here; the grid
            ' may already be bound when the error appears.
            MessageBox.Show("Peringatan ! Terjadi Kesalahan Di Database : " + ex.Message)
        End Try
    End Sub
End Class
