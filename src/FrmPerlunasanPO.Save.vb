' Saves or cancels an accounts-payable settlement in MySQL from the form's fields and the GrdAR
' grid rows, and adjusts the ARsaldo balance of the referenced documents in the same pass.
' prosesTrx checks the period and the inputs, opens a connection, and takes either a generated
' number or the typed one. It then either marks the header and detail lines with status 3 and adds
' paid amounts back, or writes the header and batches detail inserts, detail updates and balance
' changes into one command. BindValue gives each grid value its own numbered parameter on the
' command being built, so the batched text carries placeholders instead of the values. prosesTrx
' reads Baru, iNo, ledDIV, kdJenis and the as-loaded values from the class fields, so they must
' hold the current record before it is called.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmPerlunasanPO
    Inherits Form

    ''' <summary>
    ''' Status "BARUU" cancels the settlement shown; any other value saves it, as a new record when
    ''' Baru is set and as an edit otherwise.
    ''' </summary>
    ' The settlement's statement text and connection, the new-record flag with the number kept, the
    ' supplier, division and number kind, the computer, and the values as loaded.
    Dim SqlCmd As String = ""
    Dim Con As MySqlConnection
    Dim Baru As Boolean = True, iNo As String = ""
    Dim kdSup As String, ledDIV As String = "", kdJenis As String = ""
    Dim UserPC As String = Environment.MachineName
    ''' <summary>
    ''' tgl_trans, remLama and dlbr are compared against the form controls in the edit branch to
    ''' decide which header columns go into the UPDATE.
    ''' </summary>
    Dim tgl_trans As Date, remLama As String, dlbr As Decimal

    ''' <summary>
    ''' Runs under a wait cursor. Failed checks are collected in cek, so every failing control gets
    ''' its error mark before the method stops without touching the database.
    ''' </summary>
    Private Sub prosesTrx(ByVal status As String)
        Cursor = Cursors.WaitCursor
        Dim cek As Boolean = False

        '============================================================================================================
        '  CEK PERIOD FIRST
        '============================================================================================================
        Dim fTra As New WELTEVIKTra

        ' A date outside the period accepted by F_Period stops here, before any validation or
        ' connection.
        If fTra.F_Period(DTPTgl.Value) = False Then
            Cursor = Cursors.Default
            MessageBox.Show("Tanggal " & DTPTgl.Value & " berada di luar periode yang telah ditetapkan ! ")
            Exit Sub
        End If

        '============================================================================================================
        '  VALIDASI TEXT
        '============================================================================================================
        If status <> "BARUU" Then
            If CboSup.Text = "" Then
                ErrProv.SetError(CEdtBayar, "Belum Pilih Nama Supplier! ")
                cek = True
            Else
                ' The supplier code is the first cell of the combo's selected row; it feeds
                ' @kdsup, which only the header INSERT uses.
                kdSup = CboSup.ActiveRow.Cells(0).Text
            End If

            If CEdtBayar.Value = 0 Then
                ErrProv.SetError(CEdtBayar, "Jumlah pelunasan kosong!")
                cek = True
            End If
        End If

        ' When editing, TBoxNo must still equal the number kept in iNo, because griid is later
        ' parsed from TBoxNo and keys every update.
        If Baru = False And TBoxNo.Text.Trim <> iNo.Trim Then
            ErrProv.SetError(DTPTgl, "Periksa Kembali No.")
            cek = True
        End If

        If cek = False Then
            '============================================================================================================
            '  create new koneksi
            '============================================================================================================
            Con = Konek.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            cmd = New MySqlCommand(SqlCmd, Con)
            SqlCmd = ""

            Dim ttm As String
            Dim griid As Integer

            '============================================================================================================
            '  tanggal transaksi
            '============================================================================================================
            ttm = DTPTgl.Value.ToString("yyyy/MM/dd")
            Con.Open()

            '============================================================================================================
            '  create no baru
            '============================================================================================================
            If Baru Then
                griid = fTra.F_Generate(ledDIV, kdJenis)

                ' An Integer compared to Nothing is compared to 0, so a generated number of 0
                ' counts as a missing prefix; the connection is closed before leaving.
                If griid = Nothing Then
                    MessageBox.Show("Silahkan periksa Prefix Pelunasan! hubungi Administrator!")
                    Con.Close()
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                ' When editing, the existing number comes from TBoxNo; text that is not an integer
                ' makes Integer.Parse throw.
                griid = Integer.Parse(TBoxNo.Text)
            End If

            SqlCmd = ""
            If status = "BARUU" Then
                ' Cancelling sets PEPstat to 3 on the header and on all its detail lines in one
                ' two-statement command, keyed by division and number.
                SqlCmd = "UPDATE ap_perlunasan SET PEPstat = 3 where PEPKodeDiv = @div and PEPNo = @no; "
                SqlCmd = SqlCmd & "UPDATE ap_perlunasan_d SET PEPstat = 3 where PEPKodeDiv = @div and PEPNo = @no; "
                cmd = New MySqlCommand(SqlCmd, Con)
                cmd.CommandTimeout = 600
                cmd.Parameters.AddWithValue("@div", ledDIV)
                cmd.Parameters.AddWithValue("@no", griid)
                Dim Jmlh As Integer = cmd.ExecuteNonQuery()

                SqlCmd = ""
                cmd = New MySqlCommand("", Con)
                cmd.Parameters.AddWithValue("@uid", Ps_ID)
                cmd.Parameters.AddWithValue("@div", ledDIV)
                ' Each grid row with a positive cell 10 gets that amount added back to ARsaldo, in
                ' the master table keyed by cell 2 and in the detail table keyed by cell 7; rows
                ' at 0 or below are left alone.
                For Each g As UltraGridRow In GrdAR.Rows
                    If g.Cells(10).Value > 0 Then
                        ' @uid and @div are added first, so the first bound value is named @p2,
                        ' the next @p3, and so on.
                        SqlCmd = SqlCmd & "UPDATE ap_piutangdagang SET UserID = @uid, ARsaldo = ARsaldo + " & BindValue(cmd, g.Cells(10).Value) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, g.Cells(2).Value) & "; "
                        SqlCmd = SqlCmd & "UPDATE ap_piutangdagang_d SET UserID = @uid, ARsaldo = ARsaldo + " & BindValue(cmd, g.Cells(10).Value) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, g.Cells(7).Value) & "; "
                    End If
                Next
                ' Nothing runs when no row had an amount to restore.
                If SqlCmd <> "" Then
                    cmd.CommandText = SqlCmd
                    Dim ii As Integer = cmd.ExecuteNonQuery()
                End If
            Else
                SqlCmd = ""

                '============================================================================================================
                '  INSERT / UPDATE AP_PELUNASAN (HEADER)
                '============================================================================================================
                If Baru Then
                    SqlCmd = "INSERT INTO ap_perlunasan (UserID,UserPC,PEPKodeDiv,PEPNo,PEPTgl,PEPJumlah,PEPKet,PEPKodeSup) VALUES "
                    SqlCmd = SqlCmd & "(@uid,@upc,@div,@no,@tgl,@jml,@ket,@kdsup)"
                Else
                    If DTPTgl.Value.ToString("yyyy/MM/dd") <> tgl_trans.ToString("yyyy/MM/dd") Then
                        If SqlCmd.Trim = "" Then
                            SqlCmd = "PEPTgl = @tgl"
                        Else
                            SqlCmd = SqlCmd & ", PEPTgl = @tgl"
                        End If
                    End If

                    If TBoxRem.Text <> remLama Then
                        If SqlCmd.Trim = "" Then
                            SqlCmd = "PEPket = @ket"
                        Else
                            SqlCmd = SqlCmd & ", PEPket = @ket"
                        End If
                    End If

                    If CEdtBayar.Value <> dlbr Then
                        If SqlCmd.Trim = "" Then
                            SqlCmd = "PEPJumlah = @jml"
                        Else
                            SqlCmd = SqlCmd & ", PEPJumlah = @jml"
                        End If
                    End If

                    ' With at least one change, user and computer are stamped and the statement
                    ' completed; for example, changing only the remark gives UPDATE ap_perlunasan
                    ' SET UserID = @uid, UserPC = @upc,PEPket = @ket where .... With no change
                    ' SqlCmd stays empty and the header is not touched.
                    If SqlCmd.Trim <> "" Then
                        SqlCmd = " SET UserID = @uid, UserPC = @upc," & SqlCmd
                        SqlCmd = "UPDATE ap_perlunasan" & SqlCmd & " where PEPKodeDiv = @div and PEPNo = @no"
                    End If
                End If

                If SqlCmd <> "" Then
                    ' Every parameter is added whatever the statement, so one block serves both
                    ' the INSERT and any form of the UPDATE.
                    cmd = New MySqlCommand(SqlCmd, Con)
                    cmd.CommandTimeout = 600
                    cmd.Parameters.AddWithValue("@ket", TBoxRem.Text)
                    cmd.Parameters.AddWithValue("@kdsup", kdSup)
                    cmd.Parameters.AddWithValue("@uid", Ps_ID)
                    cmd.Parameters.AddWithValue("@upc", UserPC)
                    cmd.Parameters.AddWithValue("@div", ledDIV)
                    cmd.Parameters.AddWithValue("@no", griid)
                    cmd.Parameters.AddWithValue("@tgl", ttm)
                    cmd.Parameters.AddWithValue("@jml", CEdtBayar.Value)
                    Dim ii As Integer = cmd.ExecuteNonQuery()
                End If

                '============================================================================================================
                '  DETAIL PELUNASAN DAN SALDO
                '============================================================================================================
                Dim h As UltraGridRow
                Dim sqlIns As String = ""
                Dim sqlUpd As String = ""
                Dim sqlAR As String = ""
                Dim tAmt As Decimal
                Dim tCN As Short
                Dim tNdiv As Short
                Dim tperiod As Short
                Dim vNo As Integer
                Dim Vtgl As Date  ' Tgl Tempo
                Dim VTgl2 As Date
                ' One command collects every detail parameter; the four fixed ones come first, so
                ' bound values start at @p4.
                cmd = New MySqlCommand("", Con)
                cmd.Parameters.AddWithValue("@uid", Ps_ID)
                cmd.Parameters.AddWithValue("@upc", UserPC)
                cmd.Parameters.AddWithValue("@div", ledDIV)
                cmd.Parameters.AddWithValue("@no", griid)
                For Each h In GrdAR.Rows
                    VTgl2 = h.Cells(9).Value
                    tAmt = h.Cells(8).Value
                    tNdiv = h.Cells(4).Value
                    tCN = h.Cells(5).Value
                    tperiod = h.Cells(6).Value
                    vNo = h.Cells(7).Value

                    Try
                        ' Cell 16 holds the due date; if reading it as a date throws, today is
                        ' used instead.
                        Vtgl = h.Cells(16).Value
                    Catch ex As Exception
                        Vtgl = Now.Date
                    End Try

                    ' And binds tighter than Or, so a row qualifies when its amount is positive
                    ' and cell 4 is 1, or whenever cell 5 is 3, whatever its amount.
                    If Decimal.Compare(tAmt, 0) > 0 And tNdiv = 1 Or tCN = 3 Then
                        SqlCmd = ""
                        ' Rows with cell 4 equal to 1 become new detail lines, appended as extra
                        ' VALUES groups, and lower both balances by the full amount in cell 8.
                        If tNdiv = 1 Then
                            If sqlIns = "" Then
                                sqlIns = "(@uid,@upc,@div,@no," & BindValue(cmd, tAmt) & "," & BindValue(cmd, h.Cells(3).Value) & "," & BindValue(cmd, vNo) & "," & BindValue(cmd, VTgl2.ToString("yyyy/MM/dd")) & "," & BindValue(cmd, Vtgl.ToString("yyyy/MM/dd")) & "," & BindValue(cmd, h.Cells(10).Value) & ")"
                                sqlAR = sqlAR & "UPDATE ap_piutangdagang SET UserID = @uid, ARsaldo = ARsaldo - " & BindValue(cmd, tAmt) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, h.Cells(2).Value) & "; "
                                sqlAR = sqlAR & "UPDATE ap_piutangdagang_d SET UserID = @uid, ARsaldo = ARsaldo - " & BindValue(cmd, tAmt) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, vNo) & "; "
                            Else
                                sqlIns = sqlIns & ",(@uid,@upc,@div,@no," & BindValue(cmd, tAmt) & "," & BindValue(cmd, h.Cells(3).Value) & "," & BindValue(cmd, vNo) & "," & BindValue(cmd, VTgl2.ToString("yyyy/MM/dd")) & "," & BindValue(cmd, Vtgl.ToString("yyyy/MM/dd")) & "," & BindValue(cmd, h.Cells(10).Value) & ")"
                                sqlAR = sqlAR & "UPDATE ap_piutangdagang SET UserID = @uid, ARsaldo = ARsaldo - " & BindValue(cmd, tAmt) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, h.Cells(2).Value) & "; "
                                sqlAR = sqlAR & "UPDATE ap_piutangdagang_d SET UserID = @uid, ARsaldo = ARsaldo - " & BindValue(cmd, tAmt) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, vNo) & "; "
                            End If
                        ElseIf tCN = 3 Then
                            ' Rows with cell 5 equal to 3 change an existing detail line found by
                            ' PEPNoUrut. A zero amount zeroes the line and returns the old payment
                            ' in cell 10 to both balances. Otherwise the balances move by the
                            ' difference: amount 150 over an old 100 lowers ARsaldo by 50, and 80
                            ' over 100 raises it by 20.
                            If Decimal.Compare(tAmt, 0) = 0 Then
                                SqlCmd = "UPDATE ap_perlunasan_d SET PEPJumlah = 0 where PEPKodeDiv = @div and PEPNo = @no and PEPNoUrut = " & BindValue(cmd, vNo) & "; "
                                sqlAR = sqlAR & "UPDATE ap_piutangdagang SET UserID = @uid, ARsaldo = ARsaldo + " & BindValue(cmd, h.Cells(10).Value) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, h.Cells(2).Value) & "; "
                                sqlAR = sqlAR & "UPDATE ap_piutangdagang_d SET UserID = @uid, ARsaldo = ARsaldo + " & BindValue(cmd, h.Cells(10).Value) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, vNo) & "; "
                            Else
                                SqlCmd = " SET UserID = @uid, UserPC = @upc, PEPJumlah = " & BindValue(cmd, tAmt)
                                SqlCmd = "UPDATE ap_perlunasan_d" & SqlCmd & " where PEPKodeDiv = @div and PEPNo = @no and PEPNoUrut = " & BindValue(cmd, vNo) & "; "
                                sqlAR = sqlAR & "UPDATE ap_piutangdagang SET UserID = @uid, ARsaldo = ARsaldo - " & BindValue(cmd, tAmt - h.Cells(10).Value) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, h.Cells(2).Value) & "; "
                                sqlAR = sqlAR & "UPDATE ap_piutangdagang_d SET UserID = @uid, ARsaldo = ARsaldo - " & BindValue(cmd, tAmt - h.Cells(10).Value) & " where KodeDiv = @div and NoBukti = " & BindValue(cmd, vNo) & "; "
                            End If

                            ' Each statement already ends with a semicolon, so joining with a
                            ' space keeps them separate.
                            If sqlUpd = "" Then
                                sqlUpd = SqlCmd
                            Else
                                sqlUpd = sqlUpd & " " & SqlCmd
                            End If
                        End If
                    End If
                Next

                If sqlIns <> "" Then
                    ' The grouped VALUES list becomes one multi-row INSERT.
                    sqlIns = "INSERT INTO ap_perlunasan_d (UserID,UserPC,PEPKodeDiv,PEPNo,PEPJumlah,PEPSaldo,PEPNoUrut,PEPTglInv,PEPTempo,PEPBayar) VALUES " & sqlIns & "; "
                End If

                ' Balance statements are only added alongside an insert group or a detail update,
                ' so this check also covers sqlAR. The batch runs updates first, then inserts,
                ' then balance changes, in a single ExecuteNonQuery.
                If sqlIns <> "" Or sqlUpd <> "" Then
                    sqlIns = sqlUpd & " " & sqlIns & " " & sqlAR
                    cmd.CommandText = sqlIns
                    cmd.CommandTimeout = 600
                    Dim o As Integer = cmd.ExecuteNonQuery()
                End If
            End If

            ' The message combines the caption in TBoxCons with the number used, whether generated
            ' or typed.
            If status = "BARUU" Then
                MessageBox.Show(TBoxCons.Text.Trim & " No. " & griid & " telah diproses.")
            Else
                Dim hasil As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " No. " & griid & " telah disimpan.")
            End If

            '============================================================================================================
            '  CLOSING CONNECTION
            '============================================================================================================
            Con.Close()
            Cursor = Cursors.Default

            ' This point, with the connection closed and Pclear called, is reached only when every
            ' statement above finished without an exception.
            Pclear()
        End If
    End Sub

    Private Function BindValue(ByVal c As MySqlCommand, ByVal value As Object) As String
        Dim name As String = "@p" & c.Parameters.Count
        c.Parameters.AddWithValue(name, value)
        Return name
    End Function

End Class
