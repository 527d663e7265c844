' Loads the work-order rows for the work order held in Ps_ID, limited to the date range set in
' DtpFrom and DtpTo, and shows them in DtGrid. The rows come from tb_ptwp joined to its detail,
' unit, PM-frequency and asset tables. The result columns are then renamed to display headings and
' the table is bound to the grid. Styling is applied by column position after binding, so it
' depends on the order of the select list. Any failure is reported in a message box.
Imports MySql.Data.MySqlClient
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Private cb As New WELTEVIK
    Sub PviewSPK()
        Try
            Dim cnS As New DataSet
            Dim cncb As New MySqlConnection
            cncb = cb.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim strFrom As String
            Dim strTo As String
            Dim MySqlClnt As String
            ' Only the date part of each picker is used, written as yyyy/MM/dd, and both bounds
            ' are inclusive text pasted into the where clause.
            strFrom = DtpFrom.Value.ToString("yyyy/MM/dd")
            strTo = DtpTo.Value.ToString("yyyy/MM/dd")

            MySqlClnt = "Select tb_ptwp_detail.PTWPD_WO_NO no_wo,"
            MySqlClnt = MySqlClnt + " tb_ptwp.PTWP_DATE tgl,"
            MySqlClnt = MySqlClnt + " tb_ptwp.PTWP_NO no_spk,"
            MySqlClnt = MySqlClnt + " time(PTWPD_TIME1) as jam_mulai,"
            MySqlClnt = MySqlClnt + " time(PTWP_DONE) as jam_selesai,"
            MySqlClnt = MySqlClnt + " tb_mtM_unit_kerja.UK_DESC unit,"
            MySqlClnt = MySqlClnt + " tb_dtl_aset.DTLAST_NAMA aset,"
            MySqlClnt = MySqlClnt + " tb_mtM_jns_frek_pm.JNSFREK_DESC jenis_frek,"
            MySqlClnt = MySqlClnt + " SUPERVISOR"
            MySqlClnt = MySqlClnt + " From tb_ptwp"
            MySqlClnt = MySqlClnt + " inner join tb_ptwp_detail on tb_ptwp_detail.PTWND_NO = tb_ptwp.PTWND_NO"
            MySqlClnt = MySqlClnt + " inner join tb_mtM_unit_kerja on tb_mtM_unit_kerja.UK_ID = tb_ptwp.UK_ID"
            MySqlClnt = MySqlClnt + " inner join tb_mtM_jns_frek_pm on tb_mtM_jns_frek_pm.JNSFREK_ID = tb_ptwp.JNSFREK_ID"
            MySqlClnt = MySqlClnt + " inner join tb_dtl_aset On tb_dtl_aset.DTLAST_ID = tb_ptwp_detail.DTLAST_ID"
            MySqlClnt = MySqlClnt + " where tb_ptwp_detail.PTWPD_WO_NO=@Ps_ID"
            MySqlClnt = MySqlClnt + " and tb_ptwp.PTWP_DATE >= '" + strFrom + "'and tb_ptwp.PTWP_DATE <= '" + strTo + "'"
            ' MySql keeps a runnable copy of the query with the escaped Ps_ID inlined, while the
            ' adapter below still runs MySqlClnt with @Ps_ID bound as a parameter.
            MySql = MySqlClnt.Replace("@Ps_ID", "'" + MySqlHelper.EscapeString(Ps_ID) + "'")
            Dim da1 As New MySqlDataAdapter(MySqlClnt, cncb)
            da1.SelectCommand.Parameters.AddWithValue("@Ps_ID", Ps_ID)
            Dim MyDatac As New DataColumn
            ' Fill opens and closes the connection itself when it is closed, and puts the rows
            ' into a table named data inside cnS.
            Dim i As Integer = da1.Fill(cnS, "data")
            Dim Dc As DataColumn

            Dim indx As Int16
            Dim GrdColumName As String
            Dim GrdKolomHead As String

            ' indx starts at 0, the Int16 default, and moves in step with Dc, so Columns(indx) is
            ' always the same column as Dc.
            For Each Dc In cnS.Tables("data").Columns

                GrdColumName = Dc.ColumnName
                Select Case (Dc.ColumnName)
                    Case "no_wo"

                        GrdKolomHead = "NO WO"
                    Case "tgl"

                        GrdKolomHead = "TANGGAL"

                    Case "no_spk"

                        GrdKolomHead = "NO SPK"

                    Case "jam_mulai"

                        GrdKolomHead = "JAM MULAI"
                    Case "jam_selesai"

                        GrdKolomHead = "JAM SELESAI"
                    Case "unit"

                        GrdKolomHead = "KATEGORI"
                    Case "aset"

                        GrdKolomHead = "ASET"
                    Case "jenis_frek"
                        GrdKolomHead = "JENIS FREK PM"

                    ' Only SUPERVISOR is left in the select list by this point, but any column
                    ' added to the query later would also get the SUPERVISOR heading.
                    Case Else
                        GrdKolomHead = "SUPERVISOR"
                End Select
                cnS.Tables("data").Columns(indx).ColumnName = GrdKolomHead
                indx = indx + 1
            Next
            DtGrid.Text = "DAFTAR WO PEMELIHARAAN SELESAI"
            ' DataMember picks the renamed data table, so the grid shows the display headings
            ' rather than the SQL aliases.
            DtGrid.DataSource = cnS
            DtGrid.DataMember = "data"
            Me.Name = "Browse"

            ' The indexes follow the select list: 0 NO WO, 1 TANGGAL, 2 NO SPK, 3 JAM MULAI, 4 JAM
            ' SELESAI, 5 KATEGORI. Reordering the query shifts every style below.
            Me.DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.DtGrid.DisplayLayout.Bands(0).Columns(5).CellAppearance.ForeColor = Color.DarkGreen
            Me.DtGrid.DisplayLayout.Bands(0).Columns(1).Format = "dd MMM yy"
            Me.DtGrid.DisplayLayout.Bands(0).Columns(4).Format = ""
            Me.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 90
            Me.DtGrid.DisplayLayout.Bands(0).Columns(3).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            Me.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 80
            Me.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskInput = "DD/MM/YY"
            Me.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 100

        Catch ex As Exception

            ' Errors from the connection, the query, the fill or the grid setup all end up here.
            ' If the failure happens before DataSource is set, the grid keeps its earlier
            ' contents.
            Dim pesan As DialogResult

            pesan = MessageBox.Show("Terjadi kesalahan" + ex.Message)

        End Try

    End Sub
End Class
