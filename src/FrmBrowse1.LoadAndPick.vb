' Serves as a pick-list dialog: on load it fills a sales table and a customer table from MySQL,
' shows extra filter controls and runs one view routine chosen by the transaction code in
' strtransaksi, then waits for the user to pick a grid row. Callers set strtransaksi, strKdUser
' and the strFieldN column indices before showing the form, and read strno and strLookUpN after it
' closes. Enter copies values from the active row and closes, while Escape or a right click closes
' without touching them, so callers then see whatever those fields already held.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CN supplies the MySQL connection through F_con, with one instance per form.
    ''' </summary>
    Dim CN As New WELTEVIK
    Public strtransaksi, MySql As String
    Dim Dt1, Dt2, Dt3, Dt4, DtSales As DataTable
    ' The return values and the names this form's queries use, as fields of the form.
    Public strKdUser, strno, strField0, strField1, strField2, strLookUp0, strLookUp1, strLookUp2 As String
    Public NamaConn, NamaDatabase, NamaServer, Dts As String
    Public Conn, Host, Portal As String
    Dim KdUnit, nDP, BrowseLF, Bulan_Angka, Dept As String
    Dim DBTB2 As String = "sk"
    Dim ES As String = "yyyy-MM-dd"
    Dim StrStandar_Nm As String = "Nm", StrStandar_Sm As String = "Sm", StrStandar_Qty As String = "Qty", StrStandar_Dtm As String = "Dtm", StrStandar_Dtr As String = "Dtr"
    Dim StrStandarTxt_Nm As String = "Nm", StrStandarTxt_Sm As String = "Sm", StrStandarTxt_Qty As String = "Qty", StrStandarTxt_Dtm As String = "Dtm", StrStandarTxt_Dtr As String = "Dtr"

    Public Sub New()
        InitializeComponent()
        ' These must exist before Load runs, because Load adds columns to them.
        Dt1 = New DataTable : Dt2 = New DataTable : Dt3 = New DataTable : Dt4 = New DataTable : DtSales = New DataTable
    End Sub

    ''' <summary>
    ''' Val reads only leading numeric text, so "12abc" gives 12 and text with no leading number
    ''' gives 0.
    ''' </summary>
    Private Function GET_DOUBLE(ByVal value As Object) As Double
        Return Val(value)
    End Function

    Private Sub BrowseH_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Col3 is the only column given a ColumnName, and the others receive default names when
        ' added.
        Dim Col1, Col2, Col3, Col4, Col5, Col6, Col7, Col8, Col9, Col10 As New DataColumn
        Col1.Caption = "Tgl Tran"
        Col2.Caption = "Nomor"
        Col3.Caption = "Tgl Tran"
        Col3.ColumnName = "Tgl_Trans"
        Col4.Caption = "Nomor"
        Col5.Caption = "Tgl Tran"
        Col6.Caption = "Nomor"
        Col7.Caption = "Tgl Tran"
        Col8.Caption = "Nomor"
        Col9.Caption = "Tgl Tran"
        Col10.Caption = "Nomor"

        Dt1.Columns.Add(Col1)
        Dt1.Columns.Add(Col2)
        Dt2.Columns.Add(Col3)
        Dt2.Columns.Add(Col4)
        Dt3.Columns.Add(Col5)
        Dt3.Columns.Add(Col6)
        ' Col8 goes in first, so index 0 of Dt4 is the "Nomor" column, which holds Sales_ID, and
        ' index 1 holds Sales_Name.
        Dt4.Columns.Add(Col8)
        Dt4.Columns.Add(Col7)
        DtSales.Columns.Add(Col9)
        DtSales.Columns.Add(Col10)

        Dim con As New MySqlConnection
        con = CN.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            con.Open()
            ' strKdUser is pasted in as raw SQL, here between the WHERE condition and ORDER BY and
            ' below right after the table name. It must be empty or a fragment that fits in both
            ' places.
            MySql = "Select * from sales where Sales_KodeStatus='1' " & strKdUser & " order by Sales_id;"

            Dim dtr As MySqlDataReader
            dtr = New MySqlCommand(MySql, con).ExecuteReader
            Do While dtr.Read = True
                Dim Row As DataRow
                Row = Dt4.NewRow
                ' NULLs become empty strings, so every cell of the row holds text.
                Row(0) = IIf(IsDBNull(dtr!Sales_ID), "", dtr!Sales_ID)
                Row(1) = IIf(IsDBNull(dtr!Sales_Name), "", dtr!Sales_Name)
                Dt4.Rows.Add(Row)
            Loop
            dtr.Close()
            MySql = "Select Cust_Kode,Cust_Nama from custumer " & strKdUser & " order by Sales_id;"
            dtr = New MySqlCommand(MySql, con).ExecuteReader
            Do While dtr.Read = True
                Dim RowSales As DataRow
                RowSales = Dt3.NewRow
                ' Dt3 stores the name in column 0 and the code in column 1, the reverse of the
                ' SELECT order.
                RowSales(0) = IIf(IsDBNull(dtr!Cust_Nama), "", dtr!Cust_Nama)
                RowSales(1) = IIf(IsDBNull(dtr!Cust_Kode), "", dtr!Cust_Kode)
                Dt3.Rows.Add(RowSales)
            Loop
            dtr.Close()
        Catch ex As Exception
            MessageBox.Show("Terjadi Kesalahan : " & ex.Message)
        End Try
        con.Close()

        ' Only "co" and "so" show the sales picker and only "pen3" shows the date range, and "so"
        ' matches no case in the next Select.
        Select Case strtransaksi
            Case "co", "so"
                LblSales.Visible = True
                CboSales.Visible = True
            Case "pen3"
                LblTgl1.Visible = True
                LblTgl2.Visible = True
                DtpTo.Visible = True
                DtpFrom.Visible = True
        End Select

        ' Each listed code calls exactly one Pview routine, and an unlisted code calls none.
        Select Case strtransaksi
            Case "kb"
                PviewPO()
            Case "fgr"
                PviewPOR()
            Case "dh1"
                PviewPOB()
            Case "gd"
                PviewSK()
            Case "gj"
                PviewSrn()
            Case "dh2"
                PviewSin()
            Case "co"
                PviewCO()
            Case "sj"
                PviewSJ()
            Case "dh3"
                PviewFak()
            Case "dh4"
                PviewFAB()
            Case "tdh1"
                PviewTtf()
            Case "tdh2"
                PviewTtp()
            Case "dh5"
                PviewSP()
            Case "pen0"
                PviewSPK()
            Case "pen1"
                PviewPBB()
            Case "pen2"
                PviewPH()
            Case "pen3"
                PviewMin()
        End Select

        ' The combo is bound after the query, so it shows the loaded sales rows.
        CboSales.DataSource = Dt4
        ' Activating row 0 sets ActiveRow, which the Enter handler reads.
        If DtGrid.Rows.Count > 0 Then
            DtGrid.Rows(0).Activated = True
            DtGrid.Focus()
        End If
        DtGrid.DisplayLayout.Bands(0).ColHeaderLines = 2
    End Sub

    Private Sub DtGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DtGrid.KeyDown
        Dim c As Keys = e.KeyData
        Select Case c
            Case Keys.Enter
                If DtGrid.Rows.Count > 0 Then
                    ' Cell 0 always goes to strno. Each non-empty strFieldN is taken as a
                    ' column index, and that cell of the active row goes to strLookUpN. strLookUp0
                    ' gets the shown text, while 1 and 2 get the raw Value.
                    strno = DtGrid.ActiveRow.Cells(0).Text
                    If strField0 <> "" Then
                        ' VB turns strField0 into a number for this comparison, so non-numeric
                        ' text throws. For example, "2" with 5 columns passes and reads cell 2.
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= strField0 Then
                            ' Int truncates, so "2.7" becomes column 2.
                            Dim Col0 As Int16 = Int(strField0)
                            strLookUp0 = DtGrid.ActiveRow.Cells(Col0).Text
                        End If
                    End If
                    If strField1 <> "" Then
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= strField1 Then
                            Dim Col1 As Int16 = Int(strField1)
                            strLookUp1 = DtGrid.ActiveRow.Cells(Col1).Value
                        End If
                    End If
                    If strField2 <> "" Then
                        If DtGrid.DisplayLayout.Bands(0).Columns.Count >= strField2 Then
                            Dim Col2 As Int16 = Int(strField2)
                            strLookUp2 = DtGrid.ActiveRow.Cells(Col2).Value
                        End If
                    End If
                End If
                ' Enter closes even when the grid is empty, and in that case strno and the lookups
                ' keep their earlier values.
                Me.Close()
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' A right click closes without setting any return field, the same as Escape.
    ''' </summary>
    Private Sub DtGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles DtGrid.MouseDown
        Dim b As System.Windows.Forms.MouseButtons = e.Button
        Select Case b
            Case System.Windows.Forms.MouseButtons.Right
                Me.Close()
        End Select
    End Sub
End Class
