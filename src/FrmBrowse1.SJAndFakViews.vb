' Both routines load the rows dated within the DtpFrom–DtpTo range into table "TbJ" of a new
' DataSet, rename some columns, bind the result to DtGrid and then style grid columns by position.
' Table names are the base name followed by Trim(Bulan_Angka), so the table for that suffix must
' exist. The Myfk field supplies the connection, built from Ps_Server, Ps_User_A, Ps_Pass_S and
' SvrDB_. Any exception ends the routine with a message box.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both routines share this instance; F_con returns the connection that each adapter fills
    ''' from.
    ''' </summary>
    Dim Myfk As New WELTEVIK
#Region "PviewSJ"
    Public Sub PviewSJ()
        Try
            Dim DsVw As New DataSet
            Dim n As Integer, c As Short
            Dim CnVw As New MySqlConnection
            CnVw = Myfk.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim Cmd As String
            Dim Ram3, Ram1, Ram As String
            ' Both dates are written as yyyy-MM-dd for the BETWEEN on tgl, which keeps rows on
            ' both end dates.
            Ram1 = DtpFrom.Value.ToString("yyyy-MM-dd")
            Ram = DtpTo.Value.ToString("yyyy-MM-dd")
            ' With Bulan_Angka " 03" the table is brg_surat_jalan03; a row with '*' in soft_del1
            ' or in soft_del11 is left out.
            Cmd = "select * from " + "brg_surat_jalan" + "" + Trim(Bulan_Angka) + " where soft_del1<>'*' and soft_del11<>'*' and (tgl BETWEEN '" + Ram1 + "' and '" + Ram + "')"
            Dim DaVw As New MySqlDataAdapter(Cmd, CnVw)
            Dim myColmn As New DataColumn
            ' Fill opens a closed connection and closes it again when done; n receives the number
            ' of rows loaded.
            n = DaVw.Fill(DsVw, "TbJ")
            For Each Colom As DataColumn In DsVw.Tables("TbJ").Columns
                Ram3 = Colom.ColumnName
                ' Names not listed below keep the name the query returned.
                Select Case Colom.ColumnName
                    Case "id" : Ram3 = "ID"
                    Case "suplier" : Ram3 = "NamaSuplier"
                    Case "t4" : Ram3 = "Telpon"
                    Case "alamat" : Ram3 = "Alamat"
                    Case "Email" : Ram3 = "Email"
                End Select
                ' c starts at 0 and rises once per pass, so it always points at the same column as
                ' Colom.
                DsVw.Tables("TbJ").Columns(c).ColumnName = Ram3
                c = c + 1
            Next
            DtGrid.Text = "Data Brg Surat Jalan"
            DtGrid.DataSource = DsVw
            DtGrid.DataMember = "TbJ"
            Me.Name = "Browsing Barang Surat Jalan"
            ' Styling is by position, so the query must return at least 13 columns; fewer throws
            ' here after the grid is already bound.
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = True
            DtGrid.DisplayLayout.Bands(0).Columns(1).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(6).Format = "#,##0.000"
            DtGrid.DisplayLayout.Bands(0).Columns(12).Width = 1000
        Catch ex As Exception
            ' A failure before binding leaves the grid showing whatever it showed before.
            Dim d As DialogResult = MessageBox.Show("Error : " & ex.Message)
        End Try
    End Sub
#End Region
#Region "PviewFak"
    Public Sub PviewFak()
        Try
            Dim DsVw As New DataSet
            Dim n As Integer, c As Short
            Dim CnVw As New MySqlConnection
            CnVw = Myfk.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim Cmd As String
            Dim Ram3, Ram1, Ram As String
            Ram1 = DtpFrom.Value.ToString("yyyy-MM-dd")
            Ram = DtpTo.Value.ToString("yyyy-MM-dd")
            ' The left join keeps every matching surat jalan row but selects only pbm_faktur
            ' columns, so a row whose NoFaktur matches no faktur ID becomes all nulls.
            Cmd = "select pbm_faktur" + Trim(Bulan_Angka) + ".* from " + "brg_surat_jalan" + "" + Trim(Bulan_Angka) + " left join pbm_faktur" + Trim(Bulan_Angka) + " ON pbm_faktur" + Trim(Bulan_Angka) + ".ID=brg_surat_jalan" + Trim(Bulan_Angka) + ".NoFaktur where brg_surat_jalan" + Trim(Bulan_Angka) + ".soft_del1<>'*' and brg_surat_jalan" + Trim(Bulan_Angka) + ".soft_del11<>'*' and (brg_surat_jalan" + Trim(Bulan_Angka) + ".tgl BETWEEN '" + Ram1 + "' and '" + Ram + "')"
            Dim DaVw As New MySqlDataAdapter(Cmd, CnVw)
            Dim myColmn As New DataColumn
            n = DaVw.Fill(DsVw, "TbJ")
            For Each Colom As DataColumn In DsVw.Tables("TbJ").Columns
                Ram3 = Colom.ColumnName
                Select Case Colom.ColumnName
                    ' The faktur key is renamed NoFaktur, matching the surat jalan column it joins
                    ' on.
                    Case "id" : Ram3 = "NoFaktur"
                    Case "Tgl" : Ram3 = "Tgl"
                    Case "Suplier" : Ram3 = "Suplier"
                    Case "PPn" : Ram3 = "PPn"
                    Case "HPP" : Ram3 = "HPP"
                    Case "Grand_Total" : Ram3 = "GrandTotal"
                    Case "Kd_Brg" : Ram3 = "KodBarang"
                End Select
                DsVw.Tables("TbJ").Columns(c).ColumnName = Ram3
                c = c + 1
            Next
            DtGrid.Text = "Data Pembelian Barang"
            DtGrid.DataSource = DsVw
            DtGrid.DataMember = "TbJ"
            Me.Name = "Browsing Pembelian Barang"
            DtGrid.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.Bold = True
            DtGrid.DisplayLayout.Bands(0).Columns(1).CellAppearance.ForeColor = Color.DarkGreen
            DtGrid.DisplayLayout.Bands(0).Columns(6).Format = "#,##0.000"
            DtGrid.DisplayLayout.Bands(0).Columns(12).Width = 1000
            ' From here the faktur table must supply at least 25 columns, because index 24 is
            ' styled below.
            DtGrid.DisplayLayout.Bands(0).Columns(13).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(17).Width = 2000
            DtGrid.DisplayLayout.Bands(0).Columns(24).MaskInput = "(-nnnnnnnnn,nnnnn.nn)"
        Catch ex As Exception
            Dim d As DialogResult = MessageBox.Show("Error : " & ex.Message)
        End Try
    End Sub
#End Region
End Class
