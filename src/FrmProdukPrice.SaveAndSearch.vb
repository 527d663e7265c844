Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmProdukPrice
    Inherits System.Windows.Forms.Form

    Dim objKoneksi As New WELTEVIK
    ' The grids' columns the save and the search read (the designer's keys), and the table the
    ' tiers are written to.
    Const dbcProdukID As String = "Kode"
    Const dbcProduk As String = "Nama"
    Const dbcHargaNo As String = "iID"
    Const dbcHargaStandard As String = "iPrice"
    Const dbcHargaStart As String = "dFrom"
    Const dbcHargaEnd As String = "DTo"
    Const dbcKodeProduk As String = "Table"
    Const dbcHargaActual As String = "Disc1"
    Const dbcStatus As String = "Disc2"
    Const dbcQtyStart As String = "Disc3"
    Const dbcCabangAsal As String = "Disc3"
    Const vTabel As String = "HargaProduk"
    ''' <summary>
    ''' When this is set and stat is "Simpan", FAddProdukHarga exits without saving.
    ''' </summary>
    Dim bolHargaBaru As Boolean
    Dim strkodeproduk As String
    Dim sqlCmd As MySqlCommand

    ''' <summary>
    ''' Writes each valid tier row of GrdHarga for the active product over one connection; any
    ''' exception stops the loop, so rows already written stay written, and the error message
    ''' replaces the success one.
    ''' </summary>
    Private Sub FAddProdukHarga(ByVal stat As String)
        Dim sSQL As String
        Me.Cursor = Cursors.WaitCursor
        Dim flagError As Boolean = False
        Dim kdProd As String = GridProduk.ActiveRow.Cells.Item(dbcProdukID).Text
        If kdProd = "" Then
            MessageBox.Show(My.Resources.msgProdukKosong)
            flagError = True
        End If
        ' Stops before connecting when no product is active, or when bolHargaBaru is set and stat
        ' is "Simpan".
        If flagError Or (bolHargaBaru And stat = "Simpan") Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Commits the cell being edited to the grid's data before the rows are read, so the last
        ' typed value is saved.
        GrdHarga.UpdateData()
        Dim vHargaNo As Integer, vHargaStart As Integer, vHargaEnd As Integer, vHargaStandard As Decimal, vHargaActual As Decimal
        Dim vQtyStart As Integer, vStatusHarga As Integer
        Dim koneksi As New MySqlConnection
        Dim cmd As New MySqlCommand

        koneksi = objKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            koneksi.Open()
            For Each rowGrid As UltraGridRow In GrdHarga.Rows
                ' Cells are converted implicitly; an empty (DBNull) or non-numeric cell throws
                ' here, which the Catch turns into the error message.
                vHargaStart = rowGrid.Cells.Item(dbcHargaStart).Value
                vHargaEnd = rowGrid.Cells.Item(dbcHargaEnd).Value
                vHargaStandard = rowGrid.Cells.Item(dbcHargaStandard).Value
                vHargaActual = rowGrid.Cells.Item(dbcHargaActual).Value
                vHargaNo = rowGrid.Cells.Item(dbcHargaNo).Value
                vStatusHarga = rowGrid.Cells.Item(dbcStatus).Value
                vQtyStart = rowGrid.Cells.Item(dbcQtyStart).Value
                rowGrid.Cells.Item(dbcKodeProduk).Value = "localhost:test"
                rowGrid.Cells.Item(dbcCabangAsal).Value = "localhost:test"
                ' A row is skipped unless its start is not after its end and its standard price is
                ' above zero, e.g. start 5 with end 3 is skipped.
                If vHargaStart <= vHargaEnd And vHargaStandard > 0 Then
                    sSQL = ""
                    ' Status 0 builds one statement; any other status builds one only when the
                    ' quantity start is 0, otherwise sSQL stays empty and nothing runs for that
                    ' row.
                    If vStatusHarga = 0 Then
                        sSQL = "localhost:test"
                        sSQL &= "localhost:test" & SvrDB_ & "localhost:test" & vTabel & "localhost:test" & KodeCabang & "localhost:test" & kdProd & "localhost:test" & vHargaStart & "localhost:test" & vHargaEnd & "localhost:test" & vHargaStandard & "localhost:test" & vHargaActual & "localhost:test" & vHargaNo & "localhost:test"
                    ElseIf vQtyStart = 0 Then
                        sSQL = "localhost:test" & SvrDB_ & "localhost:test" & vTabel & "localhost:test" & vHargaStart & "localhost:test" & vHargaEnd & "localhost:test" & vHargaStandard & "localhost:test" & vHargaActual
                        sSQL = "localhost:test" & sSQL & "localhost:test" & KodeCabang & "localhost:test" & kdProd & "localhost:test" & vHargaNo
                    End If
                    If sSQL <> "" Then
                        sqlCmd = New MySqlCommand(sSQL, koneksi)
                        Dim iRowsAffected As Integer = sqlCmd.ExecuteNonQuery()
                    End If
                End If
            Next
            strkodeproduk = ""
            If stat = "Simpan" Then
                MessageBox.Show(My.Resources.msgSimpan)
            Else
                MessageBox.Show(My.Resources.msgUpdate)
            End If
        Catch ex As Exception
            Dim stpesan As DialogResult
            stpesan = MessageBox.Show(My.Resources.msgErr + ex.Message.ToString)
        End Try
        koneksi.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns one more than column 0 of the row that sorts first, descending, by the
    ''' resource-named column, e.g. 7 after 6; with no grid rows it returns 1.
    ''' </summary>
    Public Function FNoUrut() As Integer
        Dim sNoUrut As Integer = 0
        If GrdHarga.Rows.Count > 0 Then
            Dim aRow() As DataRow = DtHarga.Select("", My.Resources.mbrsCabangKode & " DESC ")
            Dim iRowIdx As Integer = 0
            ' Exit While makes this read at most the first sorted row.
            While iRowIdx < aRow.Length
                sNoUrut = aRow(iRowIdx).Item(0)
                Exit While
            End While
        End If
        sNoUrut += 1
        Return sNoUrut
    End Function

    ''' <summary>
    ''' Activates the first product whose name starts with the trimmed search text, ignoring case;
    ''' activating it fires GridProduk_AfterRowActivate, which loads that product's tiers. Empty
    ''' text matches the first row.
    ''' </summary>
    Private Sub TBoxCari_TextChanged(sender As Object, e As EventArgs) Handles TBoxCari.TextChanged
        Try
            If GridProduk.Rows.Count > 0 Then
                For Each row As UltraGridRow In GridProduk.Rows
                    If TBoxCari.Text.Trim.ToUpper = Microsoft.VisualBasic.Left(row.Cells.Item(dbcProduk).Text.ToUpper, TBoxCari.Text.Trim.Length) Then
                        row.Activate()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
