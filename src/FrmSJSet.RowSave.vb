' Saves one line of the FrmSJSet grid to MySQL after checking it against live stock, then adjusts
' stock and marks the line as saved. PSavedBaris reads the row's cells, checks stock through
' WELTEVIKTra.F_stok, and builds the row insert and a material insert into the SqlBaris field and
' a local string. It sends both in one command together with a COMMIT. Only when that command
' succeeds does it call WELTEVIKTra.StokUpd, rewrite the grid row and decide whether the posting
' button is enabled. ClsFrmPa's shared fields carry the transaction number into both the SQL
' parameters and the stock updates.
Imports MySql.Data.MySqlClient

Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    ' The row save's SQL text, and the line's quantities, position and note number.
    Dim SqlBaris As String
    ''' <summary>
    ''' Shared fields keep their values across calls and form instances. Within this method iNoTrans
    ''' is only read, and it supplies TrNo to both inserts and to each StokUpd call.
    ''' </summary>
    Private Class ClsFrmPa
        Public Shared iQtySJ, iQtySJ2 As Decimal
        Public Shared iGridline As Integer
        Public Shared iNoTrans As String = ""
    End Class

    ''' <summary>
    ''' Validates, stores and posts stock for the grid row at index intbaris. Every early Exit Sub
    ''' still passes through the Finally block, which restores the cursor.
    ''' </summary>
    Public Sub PSavedBaris(ByVal intbaris As Integer)
        Me.Cursor = Cursors.WaitCursor
        Try
        Dim BolRunPro As Boolean = False
        ' Commits any pending cell edit so that the cell reads below see the value the user just
        ' typed.
        GridSJ.UpdateData()
        Dim CekKdBrg As String
        Dim ClsTra As New WELTEVIKTra
        ' A row with an empty KodeProduk skips validation, SQL and stock changes entirely.
        If GridSJ.Rows(intbaris).Cells("KodeProduk").Value = "" Then
            BolRunPro = True
        End If
        Dim bSukses As Boolean
        If BolRunPro = False Then
            SqlBaris = ""
            ' Product and stock validation runs only when KdBrg is non-empty. A blank result from
            ' FTampilProduk is taken to mean the code does not exist.
            If GridSJ.Rows(intbaris).Cells("KdBrg").Value <> "" Then
                If FTampilProduk(GridSJ.Rows(intbaris).Cells("KodeProduk").Value, "").Trim = "" Then
                    Dim DR As DialogResult = MessageBox.Show("Data kode " & GridSJ.Rows(intbaris).Cells("KodeProduk").Text & " Tidak tersedia")
                    Exit Sub
                Else
                    If GridSJ.Rows(intbaris).Cells("IN_OUT").Value = "OUT" Then
                        If GridSJ.Rows(intbaris).Cells("IN_OUT").Value = "OUT" Then
                            ' Live stock is fetched only if some grid figure is inconsistent. For
                            ' example, Qty 5 against Stok 3 triggers the lookup, while Qty 2, StdQ
                            ' 4 and Stok 6 skip it.
                            If GridSJ.Rows(intbaris).Cells("Qty").Value > GridSJ.Rows(intbaris).Cells("Stok").Value Or GridSJ.Rows(intbaris).Cells("Qty").Value > GridSJ.Rows(intbaris).Cells("StdQ").Value Or GridSJ.Rows(intbaris).Cells("StdQ").Value > GridSJ.Rows(intbaris).Cells("Stok").Value Or GridSJ.Rows(intbaris).Cells("Qty").Value <> GridSJ.Rows(intbaris).Cells("Qty").Value Then
                                ' F_stok returns the current stock for this product, stock type,
                                ' source warehouse and serial.
                                Dim Stk As Decimal = ClsTra.F_stok(GridSJ.Rows(intbaris).Cells("KodeProduk").Text, GridSJ.Rows(intbaris).Cells("JnsStok").Text, GridSJ.Rows(intbaris).Cells("Gdg").Text, GridSJ.Rows(intbaris).Cells("SN").Text, GridSJ.Rows(intbaris).Cells("Qty").Value)
                                If GridSJ.Rows(intbaris).Cells("Qty").Value > Stk Then
                                    If GridSJ.Rows(intbaris).Cells("Qty").Value > GridSJ.Rows(intbaris).Cells("Stok").Value Or GridSJ.Rows(intbaris).Cells("Qty").Value <> GridSJ.Rows(intbaris).Cells("Qty").Value Then
                                        MessageBox.Show("Pada Baris ke " & GridSJ.Rows(intbaris).Cells("KodeProduk").Text.Trim & " Terdapat Stok " & Format(Stk, "#,##0.00"))
                                        Exit Sub
                                    End If
                                    ' A row that already has too little live stock is also
                                    ' rejected when its JnsStok text differs from its Stok text.
                                    If GridSJ.Rows(intbaris).Cells("JnsStok").Text <> GridSJ.Rows(intbaris).Cells("Stok").Text Then
                                        MessageBox.Show("Pada Baris ke " & GridSJ.Rows(intbaris).Cells("KodeProduk").Text.Trim & " Terdapat Stok " & Format(Stk, "#,##0.00"))
                                        Exit Sub
                                    End If
                                    If GridSJ.Rows(intbaris).Cells("JnsStok").Text <> GridSJ.Rows(intbaris).Cells("Stok").Text Then
                                        Dim DR As DialogResult = MessageBox.Show("Pada Baris ke " & GridSJ.Rows(intbaris).Cells("KodeProduk").Text.Trim & " Terdapat Stok " & Format(Stk, "#,##0.00"))
                                        Exit Sub
                                    End If
                                End If
                            End If
                            ' When Qty exceeds StdQ, the surplus of Stok over StdQ must fit in
                            ' live stock. For example, Stok 10, StdQ 4 and Stk 5 give 6 > 5, so
                            ' the save stops, and the message reports Qty + 5.
                            If GridSJ.Rows(intbaris).Cells("Qty").Value > GridSJ.Rows(intbaris).Cells("StdQ").Value Then
                                Dim Stk As Decimal = ClsTra.F_stok(GridSJ.Rows(intbaris).Cells("KodeProduk").Text, GridSJ.Rows(intbaris).Cells("JnsStok").Text, GridSJ.Rows(intbaris).Cells("Gdg").Text, GridSJ.Rows(intbaris).Cells("SN").Text, GridSJ.Rows(intbaris).Cells("Qty").Value)
                                If GridSJ.Rows(intbaris).Cells("Stok").Value - GridSJ.Rows(intbaris).Cells("StdQ").Value > Stk Then
                                    Dim DR As DialogResult = MessageBox.Show("Pada Baris ke " & GridSJ.Rows(intbaris).Cells("KodeProduk").Text.Trim & " Terdapat Stok " & Format(GridSJ.Rows(intbaris).Cells("Qty").Value + Stk, "#,##0.00"))
                                    Exit Sub
                                End If
                            End If
                        End If
                    Else
                        ' Rows that are not OUT get a single check of Qty against live stock. For
                        ' example, Qty 8 with Stk 5 stops the save and shows 5.00.
                        Dim Stk As Decimal = ClsTra.F_stok(GridSJ.Rows(intbaris).Cells("KodeProduk").Text, GridSJ.Rows(intbaris).Cells("JnsStok").Text, GridSJ.Rows(intbaris).Cells("Gdg").Text, GridSJ.Rows(intbaris).Cells("SN").Text, GridSJ.Rows(intbaris).Cells("Qty").Value)
                        If GridSJ.Rows(intbaris).Cells("Qty").Value > Stk Then
                            Dim DR As DialogResult = MessageBox.Show("Pada Baris ke " & GridSJ.Rows(intbaris).Cells("KodeProduk").Text.Trim & " Terdapat Stok " & Format(Stk, "#,##0.00"))
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Stays empty unless one of the SN branches below fills it.
            Dim SqlBahan As String = ""
            Dim CekProduk As String = GridSJ.Rows(intbaris).Cells("Produk").Value
            Dim CekSKU As String = GridSJ.Rows(intbaris).Cells("SKU").Text
            CekKdBrg = GridSJ.Rows(intbaris).Cells("KodeProduk").Text
            Dim decQty As Decimal = GridSJ.Rows(intbaris).Cells("Qty").Value
            Dim decStdQ As Decimal = GridSJ.Rows(intbaris).Cells("StdQ").Value
            Dim CekGdgAsl As String = GridSJ.Rows(intbaris).Cells("Gdg").Text
            Dim CekGdgTuj As String = GridSJ.Rows(intbaris).Cells("GdgTuj").Text
            Dim shtSN As Short = GridSJ.Rows(intbaris).Cells("SN").Value
            Dim shtSNTuj As Short = GridSJ.Rows(intbaris).Cells("snTuj").Value
            Dim shtInOut As Short = GridSJ.Rows(intbaris).Cells("IN_OUT").Value
            Dim Hpp As Decimal = GridSJ.Rows(intbaris).Cells("Hpp").Value
            Dim Hpp2 As Decimal = GridSJ.Rows(intbaris).Cells("Hpp2").Value
            ' Defaults to StdQ; the snTuj branch replaces it.
            Dim StdQBahan As Decimal = decStdQ
            ' SqlBaris is a form field, so it is cleared here. Otherwise SQL left over from an
            ' earlier call would pass the non-empty check before execution.
            SqlBaris = ""

            ' Each of the five conditions must hold, otherwise SqlBaris stays empty and the method
            ' ends without writing anything.
            If CekProduk.Trim <> "" And decQty > 0 And decStdQ > 0 And CekGdgAsl.Trim <> "" And CekGdgTuj.Trim <> "" Then
                ' The current textbox quantities and grid line are copied into the shared fields
                ' before the SQL is built.
                ClsFrmPa.iQtySJ = TBoxQtySJ.Value
                ClsFrmPa.iQtySJ2 = TBoxStdQSJ.Value
                ClsFrmPa.iGridline = IntGridline
                boobaru = True
                ' Because this is an ElseIf, the snTuj branch is only checked when SN is not 0. If
                ' neither condition holds, SqlBaris stays empty and nothing is written.
                If shtSN = 0 Then
                    ' The SN 0 form stores TrNo and Line directly on the row, and Qty goes into
                    ' the Stok column.
                    SqlBaris = "INSERT INTO TemWELTEVIKTremS (KodeCab,UserID,TrNo,Line,KodeProduk,Produk,Ket2,Stok,Gudang,StdQ,GudangTuj,Hpp,Hpp2,IN_OUT,TAG,Ket3) VALUES "
                    SqlBaris = SqlBaris & "(@KodeCab,@UserID,@TrNo,@Line,@KodeProduk,@Produk,@Ket2,@Stok,@Gudang,@StdQ,@GudangTuj,@Hpp,@Hpp2,@IN_OUT,@TAG,@Ket3)"
                    StdQBahan = decStdQ
                    SqlBahan = "INSERT INTO WELTEVIKTremS (KodeCab,UserID,StdQ,TrNo,KodeCO,KodeProdukCO,Produk) VALUES (@KodeCab,@UserID,@StdQBahan,@TrNo,@KodeCO,@KodeProdukCO,@Produk)"
                ElseIf shtSNTuj = 1 Then
                    ' The snTuj 1 form puts Qty into Stok_2 and leaves TrNo and Line off this row.
                    ' Those two values go, with IN_OUT, into a separate TemWELTEVIKTremL row
                    ' inside the same transaction text.
                    SqlBaris = "INSERT INTO TemWELTEVIKTremS (KodeCab,UserID,KodeProduk,Produk,Ket2,Stok_2,Gudang,StdQ,GudangTuj,Hpp,Hpp2,TAG,Ket3) VALUES (@KodeCab,@UserID,@KodeProduk,@Produk,@Ket2,@Stok,@Gudang,@StdQ,@GudangTuj,@Hpp,@Hpp2,@TAG,@Ket3)"
                    SqlBaris = "START TRANSACTION;" & SqlBaris & "; INSERT INTO TemWELTEVIKTremL (TrNo,Line,IN_OUT) VALUES (@TrNo,@Line,@IN_OUT)"
                    ' Here the material quantity is StdQ minus the Hpp cell. For example, StdQ 10
                    ' and Hpp 2.5 give StdQBahan 7.5.
                    StdQBahan = decStdQ - GridSJ.Rows(intbaris).Cells("Hpp").Value
                    SqlBahan = "INSERT INTO WELTEVIKTremS (KodeCab,UserID,StdQ,TrNo,KodeCO,KodeProdukCO,Produk) VALUES (@KodeCab,@UserID,@StdQBahan,@TrNo,@KodeCO,@KodeProdukCO,@Produk)"
                End If
            End If
            If SqlBaris <> "" Then
                ' A new connection is built for each save. It is closed after the Try block,
                ' whether or not the insert succeeded.
                koneksi = ClsFrmDCbM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                Try
                    koneksi.Open()
                    ' The row SQL, the material insert and COMMIT go to the server as one
                    ' semicolon-separated multi-statement command.
                    cmd = New MySqlCommand(SqlBaris & ";" & SqlBahan & "; COMMIT", koneksi)
                    ' Every parameter is bound in both branches, and each statement picks up only
                    ' the names it uses. @Line carries Inttrno as text.
                    cmd.Parameters.AddWithValue("@KodeCab", KodeCabang)
                    cmd.Parameters.AddWithValue("@UserID", Ps_ID)
                    cmd.Parameters.AddWithValue("@TrNo", ClsFrmPa.iNoTrans)
                    cmd.Parameters.AddWithValue("@Line", CStr(Inttrno))
                    cmd.Parameters.AddWithValue("@KodeProduk", CekKdBrg)
                    cmd.Parameters.AddWithValue("@Produk", CekProduk)
                    cmd.Parameters.AddWithValue("@Ket2", CekSKU)
                    cmd.Parameters.AddWithValue("@Stok", decQty)
                    cmd.Parameters.AddWithValue("@Gudang", CekGdgAsl)
                    cmd.Parameters.AddWithValue("@StdQ", decStdQ)
                    cmd.Parameters.AddWithValue("@GudangTuj", CekGdgTuj)
                    cmd.Parameters.AddWithValue("@Hpp", Hpp)
                    cmd.Parameters.AddWithValue("@Hpp2", Hpp2)
                    cmd.Parameters.AddWithValue("@IN_OUT", shtInOut)
                    cmd.Parameters.AddWithValue("@TAG", GridSJ.Rows(intbaris).Cells("TAG").Value)
                    cmd.Parameters.AddWithValue("@Ket3", GridSJ.Rows(intbaris).Cells("JnsStok").Text)
                    cmd.Parameters.AddWithValue("@StdQBahan", StdQBahan)
                    cmd.Parameters.AddWithValue("@KodeCO", TBoxCO.Text)
                    cmd.Parameters.AddWithValue("@KodeProdukCO", TBoxProduk.Text)
                    ' The affected-row count is not checked; only the absence of an exception
                    ' counts.
                    Dim reader As Integer = cmd.ExecuteNonQuery()
                    ' bSukses becomes True only when ExecuteNonQuery returns without an exception. A
                    ' failed insert leaves it False, so stock levels and the grid row are not
                    ' touched.
                    bSukses = True
                Catch ex As Exception
                    ' The error is shown to the user, and bSukses remains False.
                    Dim dr As DialogResult = MessageBox.Show("Error : " & ex.Message)
                End Try
                koneksi.Close()
            End If
            If SqlBaris <> "" And bSukses Then
                ' When SN is 0, stock is changed by minus Qty. When snTuj is 1, StokUpd runs twice,
                ' first with plus Qty for the destination warehouse and serial, and then with
                ' minus Qty for the source warehouse and serial.
                If shtSN = 0 Then
                    ClsTra.StokUpd(ClsFrmPa.iNoTrans, GridSJ.Rows(intbaris).Cells("KodeProduk").Text, GridSJ.Rows(intbaris).Cells("JnsStok").Text, GridSJ.Rows(intbaris).Cells("Gdg").Text, GridSJ.Rows(intbaris).Cells("SN").Text, GridSJ.Rows(intbaris).Cells("Qty").Value, -GridSJ.Rows(intbaris).Cells("Qty").Value)
                ElseIf shtSNTuj = 1 Then
                    ClsTra.StokUpd(ClsFrmPa.iNoTrans, GridSJ.Rows(intbaris).Cells("KodeProduk").Text, GridSJ.Rows(intbaris).Cells("JnsStok").Text, GridSJ.Rows(intbaris).Cells("GdgTuj").Text, GridSJ.Rows(intbaris).Cells("snTuj").Text, GridSJ.Rows(intbaris).Cells("Qty").Value, GridSJ.Rows(intbaris).Cells("Qty").Value)
                    ClsTra.StokUpd(ClsFrmPa.iNoTrans, GridSJ.Rows(intbaris).Cells("KodeProduk").Text, GridSJ.Rows(intbaris).Cells("JnsStok").Text, GridSJ.Rows(intbaris).Cells("Gdg").Text, GridSJ.Rows(intbaris).Cells("SN").Text, GridSJ.Rows(intbaris).Cells("Qty").Value, -GridSJ.Rows(intbaris).Cells("Qty").Value)
                End If
                boobaru = True
                ' The transaction number box is updated to Inttrno only after a successful save.
                TBoxNo.Text = Inttrno
                ' Marks the row as saved: IN_OUT and TAG are set to 1, and Comp records the
                ' product code.
                GridSJ.Rows(intbaris).Cells("IN_OUT").Value = 1
                GridSJ.Rows(intbaris).Cells("TAG").Value = 1
                GridSJ.Rows(intbaris).Cells("Comp").Value = GridSJ.Rows(intbaris).Cells("KodeProduk").Text
                ' Reassigning cells from their own Text stores the displayed text as the cell
                ' value.
                GridSJ.Rows(intbaris).Cells("Gdg").Value = GridSJ.Rows(intbaris).Cells("Gdg").Text
                GridSJ.Rows(intbaris).Cells("GdgTuj").Value = GridSJ.Rows(intbaris).Cells("GdgTuj").Value
                GridSJ.Rows(intbaris).Cells("Qty").Value = GridSJ.Rows(intbaris).Cells("Qty").Value
                GridSJ.Rows(intbaris).Cells("StdQ").Value = GridSJ.Rows(intbaris).Cells("StdQ").Text
                GridSJ.Rows(intbaris).Cells("Stok").Value = GridSJ.Rows(intbaris).Cells("Stok").Text
                GridSJ.Rows(intbaris).Cells("SKU").Value = GridSJ.Rows(intbaris).Cells("SKU").Text
                GridSJ.Rows(intbaris).Cells("Hpp").Value = GridSJ.Rows(intbaris).Cells("Hpp").Value
                Try
                    ' StdQ grows by Qty minus Stok. For example, StdQ 10, Qty 5 and Stok 3 give
                    ' 12. Jumlah is Qty times the new IN_OUT of 1, so it equals Qty. Any
                    ' conversion error here is swallowed.
                    GridSJ.Rows(intbaris).Cells("StdQ").Value += GridSJ.Rows(intbaris).Cells("Qty").Value - GridSJ.Rows(intbaris).Cells("Stok").Value
                    GridSJ.Rows(intbaris).Cells("Jumlah").Value = GridSJ.Rows(intbaris).Cells("Qty").Value * GridSJ.Rows(intbaris).Cells("IN_OUT").Value
                Catch ex As Exception
                End Try
                ' Pushes the rewritten cells into DTSJ so that the Select below sees them.
                GridSJ.UpdateData()
                Dim BolKonter As Boolean = True
                Dim bufr As DataRow()
                ' The loop stops at the first IN_OUT -1 row. Any such row enables BtnPosting, and
                ' nothing here ever disables it.
                bufr = DTSJ.Select("IN_OUT=-1", "KdBrg")
                For Each R As DataRow In bufr
                    BolKonter = False
                    Exit For
                Next
                If BolKonter = False Then
                    TBarMgr.Tools("BtnPosting").SharedProps.Enabled = True
                End If
            End If
        End If
        Finally
            ' Runs on every exit path, including the early Exit Sub validations and any exception.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
