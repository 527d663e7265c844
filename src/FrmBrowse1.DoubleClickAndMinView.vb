Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmBrowse1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fc supplies the MySQL connection for PviewMin through F_con, the same call the other views
    ''' make on their own fields.
    ''' </summary>
    Private Fc As New WELTEVIK
    ''' <summary>
    ''' Double-clicking returns connection details instead of the Enter lookup fields: the ConnStr
    ''' text always goes to NamaConn, and Conn, Host and Portal, when set, are read as column
    ''' indexes into the active row.
    ''' </summary>
    Private Sub DtGrid_DoubleClickRow(sender As Object, e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles DtGrid.DoubleClickRow
        NamaConn = DtGrid.ActiveRow.Cells("ConnStr").Text
        If Conn <> "" Then
            ' Conn is converted to a number for the comparison, and the strict greater-than keeps
            ' the index inside the band, so Conn "3" needs at least four columns.
            If DtGrid.DisplayLayout.Bands(0).Columns.Count > Conn Then
                Dim idxDb As Short = Int(Conn)
                NamaDatabase = DtGrid.ActiveRow.Cells(idxDb).Text
            End If
        End If
        If Host <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count > Host Then
                Dim idxServer As Short = Int(Host)
                ' NamaServer and Dts take the cell's Value cast to String, while NamaDatabase
                ' above takes the shown Text.
                NamaServer = CType(DtGrid.ActiveRow.Cells(idxServer).Value, String)
            End If
        End If
        If Portal <> "" Then
            If DtGrid.DisplayLayout.Bands(0).Columns.Count > Portal Then
                Dim idxPort As Short = Int(Portal)
                Dts = CType(DtGrid.ActiveRow.Cells(idxPort).Value, String)
            End If
        End If
        ' The form closes whether or not any index was set, so a field whose index is empty or too
        ' large keeps its earlier value.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds an account table from two passes over the same join: the first adds one row per
    ''' record, and the second finds each row again by kd_rek_1 and kd_rek_3 and either rewrites its
    ''' amounts or deletes it.
    ''' </summary>
    Sub PviewMin()
        Try
            Dim dsa1 As New DataSet
            Dim sc1 As New MySqlConnection
            sc1 = Fc.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Dim SQLa As String

            Dim dta As New DataTable
            Dim col_1 As DataColumn = New DataColumn()
            Dim col_2 As DataColumn = New DataColumn()
            Dim col_3 As DataColumn = New DataColumn()
            Dim col_4 As DataColumn = New DataColumn()
            Dim col_5 As DataColumn = New DataColumn()
            Dim col_6 As DataColumn = New DataColumn()
            col_1.ColumnName = "Kd_Rek_1"
            col_2.ColumnName = "Kd_Rek_2"
            col_3.ColumnName = "Kd_Rek_3"
            col_4.ColumnName = "Sd_Bln_Ini"
            col_4.DataType = Type.GetType("System.Decimal")
            col_4.DefaultValue = 0
            col_5.ColumnName = "Bln_ini"
            col_5.DataType = Type.GetType("System.Decimal")
            col_5.DefaultValue = 0
            col_6.ColumnName = "s/d_bln_lalu"
            col_6.DataType = Type.GetType("System.Decimal")
            col_6.DefaultValue = 0
            dta.Columns.Add(col_1)
            dta.Columns.Add(col_2)
            dta.Columns.Add(col_3)
            dta.Columns.Add(col_4)
            dta.Columns.Add(col_5)
            dta.Columns.Add(col_6)
            Dim pk(5) As DataColumn
            ' Column lookup by name falls back to a case-insensitive match, so "kd_rek_1" finds
            ' the column named Kd_Rek_1.
            pk(0) = dta.Columns("kd_rek_1")
            pk(1) = dta.Columns("kd_rek_3")
            dta.PrimaryKey = pk

            Dim komk As MySqlCommand
            Dim dtrk As MySqlDataReader
            Try
                sc1.Open()
                ' KdUnit is appended right after the join condition and followed by a closing
                ' quote, so it has to supply the rest of the filter up to that quote.
                SQLa = "SELECT rj.kd_rek_1, rj.kd_rek_2, rj.kd_rek_3, rj.sd_bln_ini - rj.bln_ini AS s_d_bln_Lalu" _
                       & ", rj.sd_bln_ini  " _
                       & " FROM trhju rh INNER JOIN " _
                       & " trdju rj ON rh.kd_pemda = rj.kd_pemda AND rh.kd_unit = rj.kd_unit AND" _
                       & " rh.tahun = rj.tahun AND rh.bulan = rj.bulan " & KdUnit & "'"
                komk = New MySqlCommand(SQLa, sc1)
                dtrk = komk.ExecuteReader
                While dtrk.Read
                    Dim dtarow As DataRow = dta.NewRow
                    dtarow(0) = IIf(IsDBNull(dtrk("kd_rek_1")), "", dtrk("kd_rek_1"))
                    dtarow(1) = IIf(IsDBNull(dtrk("kd_rek_2")), "", dtrk("kd_rek_2"))
                    dtarow(2) = IIf(IsDBNull(dtrk("kd_rek_3")), "", dtrk("kd_rek_3"))
                    ' Column 3 first holds sd_bln_ini and column 4 stays 0; the second pass
                    ' rewrites both, while column 5 keeps the difference computed in the query.
                    dtarow(3) = IIf(IsDBNull(dtrk("sd_bln_ini")), 0, dtrk("sd_bln_ini"))
                    dtarow(4) = 0
                    dtarow(5) = IIf(IsDBNull(dtrk("s_d_bln_Lalu")), 0, dtrk("s_d_bln_Lalu"))
                    dta.Rows.Add(dtarow)
                End While

                dtrk.Close()

                SQLa = "SELECT rj.kd_rek_1, rj.kd_rek_2, rj.kd_rek_3, rj.bln_ini, rj.sd_bln_ini  "
                SQLa = SQLa & " FROM trhju rh INNER JOIN " _
                & " trdju rj ON rh.kd_pemda = rj.kd_pemda AND rh.kd_unit = rj.kd_unit AND" _
                & " rh.tahun = rj.tahun AND rh.bulan = rj.bulan " & KdUnit & "'"
                komk = New MySqlCommand(SQLa, sc1)
                dtrk = komk.ExecuteReader
                While dtrk.Read
                    Dim t1, t2 As String
                    Dim nilai1, nilai2 As Decimal
                    t1 = IIf(IsDBNull(dtrk("kd_rek_1")), "", dtrk("kd_rek_1"))
                    t2 = IIf(IsDBNull(dtrk("kd_rek_3")), "", dtrk("kd_rek_3"))
                    nilai1 = If(IsDBNull(dtrk("bln_ini")), 0D, dtrk.GetDecimal("bln_ini"))
                    nilai2 = If(IsDBNull(dtrk("sd_bln_ini")), 0D, dtrk.GetDecimal("sd_bln_ini"))

                    ' With bln_ini 40 and sd_bln_ini 100, the row gets 40 in column 3 and 60 in
                    ' column 4, and column 5 already holds 60; with 100 and 100 the row is
                    ' deleted.
                    If nilai1 < nilai2 Then
                        ' kd_rek_2 is not part of the filter, so rows that differ only in kd_rek_2
                        ' match the same codes.
                        Dim dtarow() As DataRow = dta.Select("kd_rek_1='" & t1.Trim & "' " _
                                                             & "and kd_rek_3='" & t2.Trim & "'")
                        ' Exit For limits the change to the first match; any other rows with the
                        ' same codes keep their first-pass values.
                        For X As Integer = 0 To dtarow.Length - 1
                            dtarow(X)(3) = nilai1
                            dtarow(X)(4) = nilai2 - nilai1
                            Exit For
                        Next
                    Else
                        Dim dtarow() As DataRow = dta.Select("kd_rek_1='" & t1.Trim & "' " _
                                                             & "and kd_rek_3='" & t2.Trim & "'")
                        For X As Integer = 0 To dtarow.Length - 1
                            ' The row was only added, never accepted, so Delete removes it from
                            ' the table at once rather than marking it.
                            dtarow(X).Delete()
                            Exit For
                        Next
                    End If
                End While
                dtrk.Close()
            Catch ex As Exception
                MessageBox.Show("pviewminus," + ex.Message)
            End Try
            ' Closing and binding also run after the inner Catch, so a failure in either pass
            ' still shows the rows built so far.
            sc1.Close()
            DtGrid.Text = " pdf "
            DtGrid.DataSource = dta
            Me.Name = "pil rekening"
            ' Layout is addressed by position, matching the order the six columns were added to
            ' dta, with 3 to 5 being the Decimal amounts.
            DtGrid.DisplayLayout.Bands(0).Columns(0).MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 80
            DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 80
            DtGrid.DisplayLayout.Bands(0).Columns(2).Width = 80
            DtGrid.DisplayLayout.Bands(0).Columns(3).MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(3).Width = 80
            DtGrid.DisplayLayout.Bands(0).Columns(3).MaskInput = "n{20}"
            DtGrid.DisplayLayout.Bands(0).Columns(4).MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(4).Width = 80
            DtGrid.DisplayLayout.Bands(0).Columns(4).MaskInput = "n{20}"
            DtGrid.DisplayLayout.Bands(0).Columns(5).MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
            DtGrid.DisplayLayout.Bands(0).Columns(5).Width = 80
            DtGrid.DisplayLayout.Bands(0).Columns(5).MaskInput = "n{20}"
        Catch ex As Exception
            ' Both Catch blocks show the same message text, so the box does not tell whether the
            ' query stage or the layout stage failed.
            MessageBox.Show("pviewminus," + ex.Message)
        End Try
    End Sub

End Class
