' Reads the records whose Tgl falls between the two date pickers, gives their columns readable
' captions and shows the result in the grid. The status codes in the grid are then rewritten as
' full descriptions, and several columns are styled by their position. Any exception in these
' steps is caught and shown in a message box instead of being rethrown.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    Private MNU As New WELTEVIK
    Public Sub PviewSK()
        Try
            Dim Ds As New DataSet
            Dim X As New MySqlConnection
            Dim Str As String
            X = MNU.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim DT1, DT2, Nm, Cln As String
            Dim A As Short

            DT1 = DtpFrom.Value.ToString("yyyy/MM/dd")
            DT2 = DtpTo.Value.ToString("yyyy/MM/dd")
            ' BETWEEN includes both end dates, so choosing the same day in both pickers returns
            ' that day's rows. The table name is joined into the text, while the dates are passed
            ' as parameters.
            Str = "SELECT * FROM " & DBTB2 & " where Tgl BETWEEN @DT1 AND @DT2"
            Dim Da As New MySqlDataAdapter(Str, X)
            Da.SelectCommand.Parameters.AddWithValue("@DT1", DT1)
            Da.SelectCommand.Parameters.AddWithValue("@DT2", DT2)
            Dim Dc As New DataColumn

            Da.Fill(Ds, "SK")
            ' A starts at zero and rises by one per column, so Columns(A) is the column being
            ' visited. Names not listed in the Select Case keep their database name.
            For Each row As DataColumn In Ds.Tables("SK").Columns
                Nm = row.ColumnName
                Cln = row.ColumnName
                Select Case Cln
                    Case "ID"
                        Nm = "No SK"
                    Case "Jenis"
                        Nm = "Kode Izin"
                    Case "NoPtg"
                        Nm = "NIP"
                    Case "Nm"
                        Nm = "Nama"
                    Case "Status"
                        Nm = "Jenis Izin"
                    Case "Pukul"
                        Nm = "Waktu"
                    Case "Bagian"
                        Nm = "Bagian"
                    Case "Tgl"
                        Nm = "Tanggal Izin"
                    Case "Alasan"
                        Nm = "Keperluan"
                End Select
                Ds.Tables("SK").Columns(A).ColumnName = Nm
                A = A + 1
            Next
            'show grid
            DtGrid.Text = "Surat Keterangan Pegawai"
            DtGrid.DataSource = Ds
            DtGrid.DataMember = "SK"

            Me.Name = "FrmBrowse1"
            ' Rows exist only after the data source is bound. The "Jenis Izin" lookup relies on
            ' Status having been renamed above, and any code not listed stays unchanged.
            For Each row As UltraGridRow In DtGrid.Rows
                Dim FgNm As String = row.Cells("Jenis Izin").Text.Trim
                Select Case FgNm
                    Case ""
                        row.Cells("Jenis Izin").Value = ""
                    Case "I"
                        row.Cells("Jenis Izin").Value = "Izin Keluar Tidak Absen"
                    Case "IK"
                        row.Cells("Jenis Izin").Value = "Izin Keluar"
                    Case "IT"
                        row.Cells("Jenis Izin").Value = "Izin Terlambat"
                End Select
            Next

            ' Columns are chosen by index, so these settings follow the column order that SELECT *
            ' returns.
            Me.DtGrid.DisplayLayout.Bands(0).Columns(7).CellAppearance.FontData.Bold = DefaultableBoolean.True
            Me.DtGrid.DisplayLayout.Bands(0).Columns(7).CellAppearance.ForeColor = Color.DarkGreen
            Me.DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 70
            Me.DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptAndLiterals
            Me.DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 200
            Me.DtGrid.DisplayLayout.Bands(0).Columns(5).MaskInput = "{LOC}aaaaaaaaaaaaaaaaaaaa"
        Catch ex As Exception
            MessageBox.Show("Error on db connection : " & ex.Message)
        End Try
    End Sub
End Class
