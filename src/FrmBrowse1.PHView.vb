' Lists rows of the al table whose proses1_date falls within the DtpFrom to DtpTo range in the
' DtGrid grid. PviewPH gets a connection through ConnHelper and fills a DataSet table named x. It
' then renames known columns to display captions, binds the grid and sets fonts, formats, masks
' and widths. Any failure along the way ends in a message box.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.Odbc
Imports Infragistics.Win


Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Private ConnHelper As New WELTEVIK
#Region "View"

    Public Sub PviewPH()
        ' Column index kept in step with the For Each so each new name lands on the column being
        ' visited; it starts at 0.
        Dim x As Int16
        Try
            Dim ds As New DataSet
            Dim tdbcon As New MySqlConnection
            Dim dtmapconn As MySqlDataAdapter
            Dim strSQL As String

            tdbcon = ConnHelper.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Dim a As String
            ' Both ends are formatted as yyyy-MM-dd, and BETWEEN includes both of them.
            Dim tglf As String = DtpFrom.Value.ToString("yyyy-MM-dd")
            Dim tglt As String = DtpTo.Value.ToString("yyyy-MM-dd")

            strSQL = "SELECT * FROM " & SvrDB_ & ".al " & " where proses1_date between '" & tglf & "' AND '" & tglt & "';"
            dtmapconn = New MySqlDataAdapter(strSQL, tdbcon)
            Dim noMaster As New DataColumn
            dtmapconn.Fill(ds, "x")

            For Each col As DataColumn In ds.Tables("x").Columns
                a = col.ColumnName
                ' Columns not listed keep their own name, because a starts as the column name.
                Select Case col.ColumnName
                    Case "costcenter" : a = "Costcenter"
                    Case "al_no" : a = "No."
                    Case "No_mesin" : a = "No. Mesin"
                    Case "al_Date" : a = "Opname Date"
                    Case "Kelompok1" : a = "Kelompok 1"
                    Case "Kelompok2" : a = "Kelompok 2"
                    Case "Keterangan" : a = "Description"
                    Case "proses1_date" : a = "Proses"
                End Select
                ds.Tables("x").Columns(x).ColumnName = a
                x += 1
            Next
            DtGrid.Text = "Monitoring Opname"
            DtGrid.DataSource = ds
            DtGrid.DataMember = "x"
            Me.Name = "Monitoring Opname"
            ' Looking up No. and Opname Date works only after the renaming above; if either column
            ' is missing, the lookup throws and the remaining formatting is skipped.
            DtGrid.DisplayLayout.Bands(0).Columns("No."). _
                CellAppearance.FontData.Bold = DefaultableBoolean.True
            DtGrid.DisplayLayout.Bands(0).Columns("No."). _
                            CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns("Opname Date").Format = "yyyy-MM-dd"
            ' These positional indexes depend on the column order that SELECT * returns.
            DtGrid.DisplayLayout.Bands(0).Columns(8).Width = 140

            DtGrid.DisplayLayout.Bands(0).Columns(3).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 100
            ' The mask allows a sign, up to five integer digits and two decimals.
            DtGrid.DisplayLayout.Bands(0).Columns(3).MaskInput = "{double:-5.2}"

            DtGrid.DisplayLayout.Bands(0).Columns(5).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns(5).MaskInput = "{double:-5.2}"

            DtGrid.DisplayLayout.Bands(0).Columns(7).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(7).Width = 100
            DtGrid.DisplayLayout.Bands(0).Columns(7).MaskInput = "{double:-5.2}"

            DtGrid.DisplayLayout.Bands(0).Columns(10).Width = 100

            DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 140

        Catch ex As Exception
            Dim msg As DialogResult
            ' The grid keeps whatever settings were applied before the failure.
            msg = MessageBox.Show("Gagal Menampilkan Data..." & ex.Message)
        End Try
    End Sub

#End Region


End Class
