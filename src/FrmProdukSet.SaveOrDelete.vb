' Saves or deletes the component rows of a product set in the MySQL table ProdukItemSet, for the
' current branch and the set selected in GrdProduk. Prosedurefresh commits pending GrdItem edits
' and checks each named product against the product master. It then opens the form's connection
' and runs either one delete or one batched command of updates followed by a multi-row insert.
' Results and errors are shown in message boxes, and the cursor is restored on every path.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class FrmProdukSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-wide connection built from the server, user, password and database globals;
    ''' Prosedurefresh opens it for each run and closes it afterwards.
    ''' </summary>
    Private Conn As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    Dim ComSQL As MySqlCommand
    ''' <summary>
    ''' StatRek "Hapus" selects the delete path; any other value saves the grid rows.
    ''' </summary>
    Private Sub Prosedurefresh(ByVal StatRek As String)


        Me.Cursor = Cursors.WaitCursor

        Dim CekPass As Boolean = False
        GrdItem.UpdateData()
        Dim Tra As New WELTEVIKTra
        If DtProduk.Rows.Count = 0 Then
            MessageBox.Show("Tidak ada data yang disimpan!!!")
            CekPass = True
        End If

        ' Goes on unless DtProduk is empty and this is a save, so a delete still runs when the
        ' table has no rows.
        If Not (CekPass And StatRek <> "Hapus") Then
            With GrdItem
                For Each Row As UltraGridRow In .Rows
                    If Row.Cells("ProdukNama").Text <> "" Then
                        ' The first product name with no ProdukItemID in the master ends the
                        ' procedure before the connection is opened, whatever the dialog returns.
                        If FTampilProduk(Row.Cells("ProdukNama").Text, "ProdukItemID").Trim = "" Then
                            Dim Jawab As DialogResult = MessageBox.Show("Produk : " & Row.Cells("ProdukNama").Text & " Tidak ada di master produk. Apakah akan lanjut ?")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If

                Next
            End With

            Try

                Conn.Open()
                SQL = ""
                If StatRek = "Hapus" Then
                    SQL = "delete from ProdukItemSet where CabangID = @CabangID and ProdukSetID = @ProdukSetID"
                    'Pelukan nonquery untuk melakukan perintah Manipulasi data
                    ComSQL = New MySqlCommand(SQL, Conn)
                    ComSQL.Parameters.AddWithValue("@CabangID", KodeCabang)
                    ' Both paths take the set ID from the active row of GrdProduk; if there is
                    ' none, the exception is reported by the Catch message.
                    ComSQL.Parameters.AddWithValue("@ProdukSetID", GrdProduk.ActiveRow.Cells("ProdukSetID").Text)
                    ComSQL.ExecuteNonQuery()
                Else
                    SQL = ""
                    Dim S As String = ""
                    Dim Ket As String = ""
                    Dim Param As New List(Of MySqlParameter)
                    Dim No As Integer = 0

                    For Each Row As UltraGridRow In GrdItem.Rows
                        ' Only rows with an item ID, a positive quantity and a status are written;
                        ' statuses other than Item or Produk pass this test but add nothing.
                        If Row.Cells("ProdukItemID").Text.Trim <> "" And Row.Cells("qty").Value > 0 And Row.Cells("ProdukSetStatus").Text.Trim <> "" Then
                            SQL = ""
                            If Row.Cells("ProdukSetStatus").Value = "Item" Then
                                ' One counter numbers the parameters for both statuses, so the
                                ' names stay unique across the update and insert parts; rows
                                ' Produk, Item, Item get suffixes 1, 2 and 3.
                                No = No + 1
                                Param.Add(New MySqlParameter("@ItemID" & No, Row.Cells("ProdukItemID").Text))
                                Param.Add(New MySqlParameter("@Qty" & No, Row.Cells("qty").Value))
                                Param.Add(New MySqlParameter("@Status" & No, Row.Cells("ProdukSetStatus").Value))
                                If S = "" Then
                                    S = "(@UserID, @Tanggal, @CabangID, @ProdukSetID, @ItemID" & No & ", @Qty" & No & ", @Status" & No & ")"
                                Else
                                    S = S & ", (@UserID, @Tanggal, @CabangID, @ProdukSetID, @ItemID" & No & ", @Qty" & No & ", @Status" & No & ")"
                                End If

                            ElseIf Row.Cells("ProdukSetStatus").Value = "Produk" Then
                                No = No + 1
                                Param.Add(New MySqlParameter("@ItemID" & No, Row.Cells("ProdukItemID").Text))
                                Param.Add(New MySqlParameter("@Qty" & No, Row.Cells("qty").Value))
                                Param.Add(New MySqlParameter("@Status" & No, Row.Cells("ProdukSetStatus").Value))
                                SQL = "UserID = @UserID, TglInput = @Tanggal, ProdukItemID = @ItemID" & No & ", qty = @Qty" & No
                                ' Several Produk rows update the same matching rows in turn, so
                                ' the last one's item and quantity remain.
                                SQL = "update ProdukItemSet set " & SQL & " where CabangID = @CabangID and ProdukSetID = @ProdukSetID and Produksetitemstatus = @Status" & No & ";"
                                If Ket = "" Then
                                    Ket = SQL
                                Else
                                    Ket = Ket & " " & SQL
                                End If
                            End If
                        End If
                    Next
                    If S <> "" Then
                        S = "Insert into ProdukItemSet(UserID, TglInput, CabangID, ProdukSetID, ProdukItemID, qty, Produksetitemstatus) Values " & S & ";"
                    End If
                    If S <> "" Or Ket <> "" Then
                        ' Updates run before the insert in one multi-statement command, for
                        ' example "update ... @ItemID1 ...; Insert ... Values (... @ItemID2 ...),
                        ' (... @ItemID3 ...);". The shared user, date, branch and set parameters
                        ' are added once and serve every statement.
                        S = Ket & " " & S
                        ComSQL = New MySqlCommand(S, Conn)
                        ComSQL.Parameters.AddWithValue("@UserID", Ps_ID)
                        ComSQL.Parameters.AddWithValue("@Tanggal", Now)
                        ComSQL.Parameters.AddWithValue("@CabangID", KodeCabang)
                        ComSQL.Parameters.AddWithValue("@ProdukSetID", GrdProduk.ActiveRow.Cells("ProdukSetID").Text)
                        ComSQL.Parameters.AddRange(Param.ToArray)
                        Dim iii As Integer = ComSQL.ExecuteNonQuery
                    End If
                End If
                If StatRek = "Hapus" Then

                    MessageBox.Show("Ondly Active!")
                Else
                    Dim Hasil As DialogResult = MessageBox.Show("Data Sudah Disimpan. Apakah Informasi akan ditampilkan?")

                End If

            Catch ex As Exception
                Dim Pesan As DialogResult = MessageBox.Show("Data Belum berhasil disimpan. Karena  " & ex.Message.ToString)
            End Try
            ' Runs after both the success and the error path, so the connection is closed even
            ' when a statement fails.
            Conn.Close()
            Me.Cursor = Cursors.Default

        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub


End Class
