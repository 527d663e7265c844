Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    ' The open period's answer, the cancel mode, the payments' book code, the connection, the new
    ' payment's state and the values loaded last, which an edit is compared with.
    Const FX_PERIOD_NULL As String = "", gs_batal As String = "postdel", gs_kode_bk As String = "BK"
    ''' <summary>
    ''' Supplies the connection that each save opens through F_con.
    ''' </summary>
    Dim obj_kon As New WELTEVIK
    Dim conn As MySqlConnection
    ''' <summary>
    ''' v_idcust takes the code of the chosen customer, and tambah selects between inserting a new
    ''' payment (True) and updating the one shown.
    ''' </summary>
    Dim v_idcust As String, tambah As Boolean = True, tjuas As String = ""
    ''' <summary>
    ''' In edit mode, only fields that differ from these loaded values go into the header UPDATE.
    ''' </summary>
    Dim asal_tgl As Date, asal_rem As String = "", asal_jum As Decimal

    ''' <summary>
    ''' Passing "postdel" cancels the payment shown; any other value saves it. Checks run first,
    ''' then the payment number is found, then the SQL is written and run, and the form is cleared
    ''' at the end.
    ''' </summary>
    Private Sub simpan_data(ByVal lcstatus As String)
        Cursor = Cursors.WaitCursor
        Dim yes_simpan As Boolean = True

        Dim obj_trans As New WELTEVIKTra
        'validasi data entry
        If obj_trans.F_Period(DTPTgl.Value) <> FX_PERIOD_NULL Then
            Cursor = Cursors.Default
            MessageBox.Show("Tanggal Transaksi " & DTPTgl.Value & " Posisi Periode Sudah Ditutup,,!!")
            Exit Sub
        End If

        ' A cancel skips the customer and amount checks, because it only strikes records that
        ' already exist.
        If lcstatus <> gs_batal Then
            If CboCus.Text = "" Then
                ErrProv.SetError(CEdtBayar, "Pilih No Cust Terlebih dahulu")
                yes_simpan = False
            Else
                ' Reads the hidden code column of the selected combo row, not the name that is
                ' displayed.
                v_idcust = CboCus.ActiveRow.Cells("kode").Text
            End If

            If CEdtBayar.Value = 0 Then
                ErrProv.SetError(CEdtBayar, "Masukan Jumlah Pembayaran")
                yes_simpan = False
            End If
        End If

        ' For a new payment, the number box's text without prompt or literal characters must match
        ' tjuas after trimming.
        If tambah = True And TBoxNo.MaskedTextProvider.ToString(False, False).Trim <> tjuas.Trim Then
            ErrProv.SetError(DTPTgl, "Pengisian Periode Transaksi Tidak Sesuai")
            yes_simpan = False
        End If

        ' Every check runs before this exit, so all failing fields are marked together.
        If yes_simpan = False Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        cmd = New MySqlCommand(sql, conn)
        conn = obj_kon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        sql = ""

        Dim no_bk As Integer
        Dim v_tgl As String
        ' Formatted year first so it can be placed into the SQL as a date literal.
        v_tgl = DTPTgl.Value.ToString("yyyy-MM-dd")
        Try
            conn.Open()

            If tambah Then
                ' F_Generate gives the next BK number for Periode_, and a result of 0 is treated
                ' as a failed connection, so nothing is written.
                no_bk = obj_trans.F_Generate(gs_kode_bk, Periode_)
                If no_bk = 0 Then
                    Dim mbox As DialogResult
                    mbox = MessageBox.Show("Tidak Terkoneksi ke Server, Transaksi Gagal Disimpan,, Cek Kembali Koneksi Anda")
                    conn.Close()
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                ' When editing, the number comes from the box. A non-numeric value throws, and the
                ' Catch below reports it as a failed save.
                no_bk = Integer.Parse(TBoxNo.Text)
            End If

            sql = ""
            If lcstatus = gs_batal Then
                ' Strikes the payment in both bukakecb and bukabank, with the two statements sent
                ' as one command.
                sql = "UPDATE bukakecb SET Coret='Y' WHERE Kode='" & gs_kode_bk & "' AND Nomor='" & no_bk & "';"
                sql = sql & "UPDATE bukabank SET Coret='Y' WHERE Kode='" & gs_kode_bk & "' AND Nomor='" & no_bk & "';"
                cmd = New MySqlCommand(sql, conn)
                cmd.CommandTimeout = CmdTimeOut
                Dim al As Integer = cmd.ExecuteNonQuery
                sql = ""
                ' Each grid row with a positive debet takes its Jumlah back out of piutang.Bayar,
                ' found through the row's kurs value.
                For Each Row As UltraGridRow In GrdAR.Rows
                    If Row.Cells("debet").Value > 0 Then
                        sql = sql & "UPDATE piutang SET Kanwil='" & Ps_comID & "',Bayar=Bayar-" & Row.Cells("Jumlah").Value _
                            & " WHERE Kode='" & gs_kode_bk & "' AND Nomor=" & Row.Cells("kurs").Value & ";"
                    End If
                Next
                ' Runs only if at least one row had a positive debet.
                If sql <> "" Then
                    cmd = New MySqlCommand(sql, conn)
                    Dim al2 As Integer = cmd.ExecuteNonQuery
                End If

            Else
                sql = ""
                If tambah Then
                    ' A new payment gets exactly one header row, and the remark is escaped before
                    ' it goes into the SQL.
                    sql = "INSERT INTO bukakecb (Kanwil,Cabang,Kode,Nomor,Tgl,Jumlah,Keterangan,Customer) VALUES "
                    sql = sql & "('" & Ps_comID & "', '" & KodeCabang & "','" & gs_kode_bk & "','" _
                        & no_bk & "','" & v_tgl & "'," _
                        & CEdtBayar.Value & ",'" & MySqlHelper.EscapeString(TBoxRem.Text) & "','" _
                        & v_idcust & "')"
                Else
                    ' Builds a SET list from the changed fields only. For example, if only the
                    ' remark changed, the result is UPDATE bukakecb SET
                    ' Kanwil=…,Cabang=…,Keterangan='…'.
                    If DTPTgl.Value.ToString("yyyy-MM-dd") <> asal_tgl.ToString("yyyy-MM-dd") Then
                        If sql.Trim = "" Then
                            sql = "TGL='" & v_tgl & "'"
                        Else
                            sql = sql & ",TGL='" & v_tgl & "'"
                        End If
                    End If
                    If TBoxRem.Text <> asal_rem Then
                        If sql.Trim = "" Then
                            sql = "Keterangan='" & MySqlHelper.EscapeString(TBoxRem.Text) & "'"
                        Else
                            sql = sql & ",Keterangan='" & MySqlHelper.EscapeString(TBoxRem.Text) & "'"
                        End If
                    End If
                    If CEdtBayar.Value <> asal_jum Then
                        If sql.Trim = "" Then
                            sql = "Jumlah=" & CEdtBayar.Value
                        Else
                            sql = sql & ",Jumlah=" & CEdtBayar.Value
                        End If
                    End If
                    ' When nothing changed, sql stays empty and no header UPDATE is sent.
                    If sql.Trim <> "" Then
                        sql = "Kanwil='" & Ps_comID & "',Cabang='" & KodeCabang & "'," & sql
                        sql = "UPDATE bukakecb SET " & sql _
                            & " WHERE Kode='" & gs_kode_bk & "' AND Nomor=" & no_bk
                    End If
                End If
                If sql <> "" Then
                    cmd = New MySqlCommand(sql, conn)
                    cmd.CommandTimeout = CmdTimeOut
                    Dim ins As Integer = cmd.ExecuteNonQuery
                End If

                ' s_1 collects VALUES tuples for new detail rows, s_2 collects UPDATEs to existing
                ' detail rows, and s_3 collects the matching piutang balance changes.
                Dim s_1 As String = ""
                Dim s_2 As String = ""
                Dim s_3 As String = ""
                Dim bayar As Decimal
                Dim kdcurr, kdcus, urut As Short
                Dim kurs_nota As Integer
                Dim ddate As Date
                For Each Row As UltraGridRow In GrdAR.Rows
                    ddate = CDate(Row.Cells("Nota").Value)  'tgl pembuatan nota
                    bayar = CDec(Row.Cells("debet").Value)
                    kdcus = CShort(Row.Cells("kdcus").Value)
                    kdcurr = CShort(Row.Cells("kdcurr").Value)
                    urut = CShort(Row.Cells("urut").Value)
                    kurs_nota = CInt(Row.Cells("kurs").Value)
                    ' And binds tighter than Or, so this reads (bayar > 0 And kdcus = 85) Or
                    ' kdcurr = 1. Rows with kdcurr 1 therefore enter even when bayar is 0, which
                    ' the branch below needs.
                    If bayar > 0 And kdcus = 85 Or kdcurr = 1 Then
                        sql = ""
                        ' For rows with kdcus 85, a detail row is inserted and bayar is added to
                        ' piutang.Bayar.
                        If kdcus = 85 Then
                            If s_1 = "" Then
                                s_1 = "('" & Ps_comID & "', '" & KodeCabang & "','" & gs_kode_bk & "'," _
                                    & no_bk & "," & bayar & ",'" & kurs_nota & "','" _
                                    & ddate.ToString("yyyy-MM-dd") & "'," & Row.Cells("nomor").Value & ")"
                                s_3 = "UPDATE piutang SET Kanwil='" & Ps_comID & "',Bayar=Bayar+" & bayar _
                                    & " WHERE Kode='" & gs_kode_bk & "' AND Nomor=" & kurs_nota & ";"
                            Else
                                s_1 = s_1 & ",('" & Ps_comID & "', '" & KodeCabang & "','" & gs_kode_bk & "'," _
                                    & no_bk & "," & bayar & ",'" & kurs_nota & "','" _
                                    & ddate.ToString("yyyy-MM-dd") & "'," & Row.Cells("nomor").Value & ")"
                                s_3 = s_3 & "UPDATE piutang SET Kanwil='" & Ps_comID & "',Bayar=Bayar+" & bayar _
                                    & " WHERE Kode='" & gs_kode_bk & "' AND Nomor=" & kurs_nota & ";"
                            End If
                        ElseIf kdcurr = 1 Then
                            ' A kdcurr 1 row whose payment was set to 0 is struck, and its former
                            ' Jumlah is taken back from piutang.
                            If bayar = 0 Then
                                sql = "UPDATE bukakecbdtl SET Coret='Y' WHERE Kode='" & gs_kode_bk & "' AND Nomor='" & no_bk _
                                    & "' AND Urut=" & urut & ";"
                                s_3 = s_3 & "UPDATE piutang SET Kanwil='" & Ps_comID & "',Bayar=Bayar-" & Row.Cells("Jumlah").Value _
                                    & " WHERE Kode='" & gs_kode_bk & "' AND Nomor=" & kurs_nota & ";"
                            Else
                                ' Otherwise the detail amount is replaced and piutang moves by the
                                ' difference. For example, with an old Jumlah of 300 and a new
                                ' bayar of 500, Bayar rises by 200.
                                sql = "Kanwil='" & Ps_comID & "',Cabang='" & KodeCabang & "',Jumlah=" & bayar
                                sql = "UPDATE bukakecbdtl SET " & sql & " WHERE Kode='" & gs_kode_bk & "' AND Nomor='" & no_bk _
                                    & "' AND Urut=" & urut & ";"
                                s_3 = s_3 & "UPDATE piutang SET Kanwil='" & Ps_comID & "',Bayar=Bayar+" & (bayar - Row.Cells("Jumlah").Value) _
                                    & " WHERE Kode='" & gs_kode_bk & "' AND Nomor=" & kurs_nota & ";"
                            End If
                            ' Each statement already ends in ";", so joining them with a space
                            ' keeps them separate.
                            If s_2 = "" Then
                                s_2 = sql
                            Else
                                s_2 = s_2 & " " & sql
                            End If
                        End If
                    End If
                Next
                ' The INSERT prefix is added only when at least one tuple was gathered.
                If s_1 <> "" Then
                    s_1 = "INSERT INTO bukakecbdtl (Kanwil,Cabang,Kode,Nomor,Jumlah,Kurs,TglNota,NomorNota) VALUES " & s_1 & ";"
                End If
                If s_1 <> "" Or s_2 <> "" Then
                    ' Updates to existing lines run first, then the new lines, then the piutang
                    ' changes, all in one command.
                    s_1 = s_2 & " " & s_1 & " " & s_3
                    cmd = New MySqlCommand(s_1, conn)
                    cmd.CommandTimeout = CmdTimeOut
                    Dim al As Integer = cmd.ExecuteNonQuery
                End If
            End If

            ' Cancelling shows "Disimpan", while both new and edited saves show "Diperbaharui".
            If lcstatus = gs_batal Then
                Dim mbox As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " Proses Simpan Data Nomor Transaksi " & no_bk & " Berhasil Disimpan !")
            Else
                MessageBox.Show(TBoxCons.Text.Trim & " Proses Simpan Data Nomor Transaksi " & no_bk & " Berhasil Diperbaharui !")
            End If

        Catch ex As Exception
            ' Statements already run in this call stay applied, because no transaction is opened
            ' around them.
            Dim mbox As DialogResult
            mbox = MessageBox.Show("Gagal Simpan Data, " & ex.Message.ToString)
        End Try
        ' Reached after both success and a caught failure, so the connection is released either
        ' way.
        conn.Close()
        Cursor = Cursors.Default

        ' Clears the form after success and after a caught failure. The early exits above return
        ' without clearing, so the user can correct the entry.
        Pclear()
    End Sub

End Class
