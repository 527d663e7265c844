' Loads one product's rows for the current branch into the DtStok table, then spreads that
' product's remaining stock across those rows. Shown calls PStok, which reads mproduk twice on one
' connection. The first pass copies fields into DtStok, and the second visits rows from highest
' nomer down, allocating stock until none is left.
Imports MySql.Data.MySqlClient
Public Class FrmSPKkertas
    Dim F As New WELTEVIK
    Dim T As New WELTEVIKTra
    Dim clsUser As New WELTEVIKUser
    Dim Con As New MySqlConnection
    Dim Str As String
    Dim Cmd As MySqlCommand
    Public strprod As String
    Dim strkode As String
    Dim nomer As Integer
    Dim F_filter As Boolean

    Private Sub FrmSPKkertas_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub BtnKeluar_Click(sender As Object, e As EventArgs) Handles BtnKeluar.Click
        Me.Close()
    End Sub

    Private Sub FrmSPKkertas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loading runs on Shown, after the form is on screen, rather than in the empty Load
        ' handler.
        Call PStok()
    End Sub

    Sub PStok()
        ' These locals shadow the form-level fields of the same names; nomer restarts at 0 each
        ' call and numbers rows 1, 2, 3 in read order.
        Dim nomer As Integer
        Dim Con As New MySqlConnection
        Dim Cmd As MySqlCommand
        Dim Rd As MySqlDataReader
        Dim Str, NmProduk As String
        Dim SisaStok, Bagian As Decimal
        Cursor = Cursors.WaitCursor
        NmProduk = ""
        Con = F.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Con.Open()
            Str = "SELECT nmproduk, ttanggal, tbukti, ket, keterangan, stok, Hpok FROM mproduk"
            Str = Str & " where kode=@kode" & " and kdcabang=@cabang"
            Cmd = New MySqlCommand(Str, Con)
            Cmd.Parameters.AddWithValue("@kode", strprod)
            Cmd.Parameters.AddWithValue("@cabang", KodeCabang)
            Rd = Cmd.ExecuteReader
            ' Clearing first means a rerun replaces rows instead of appending them.
            DtStok.Rows.Clear()
            While Rd.Read
                nomer = nomer + 1
                Dim baris1 As DataRow = DtStok.NewRow
                baris1.Item("id") = nomer
                ' Null dates become 1 January 1900 and null amounts become 0, so later arithmetic
                ' never meets DBNull.
                baris1.Item("tgl") = IIf(IsDBNull(Rd.Item("ttanggal")) = True, #1/1/1900#, Rd.Item("ttanggal"))
                baris1.Item("nota") = Rd.Item("tbukti")
                baris1.Item("keterangan") = IIf(IsDBNull(Rd.Item("ket")) = True, "", Rd.Item("ket"))
                baris1.Item("nomer") = IIf(IsDBNull(Rd.Item("keterangan")) = True, "", Rd.Item("keterangan"))
                baris1.Item("kredit") = IIf(IsDBNull(Rd.Item("stok")) = True, 0, Rd.Item("stok"))
                baris1.Item("debet") = IIf(IsDBNull(Rd.Item("Hpok")) = True, 0, Rd.Item("Hpok"))
                baris1.Item("saldoall") = 0
                baris1.Item("saldo") = -baris1("saldo")
                DtStok.Rows.Add(baris1)
            End While
            Rd.Close()

            Str = "SELECT * FROM mproduk where kode=@kode" & " and kdcabang=@cabang"
            Cmd = New MySqlCommand(Str, Con)
            Cmd.Parameters.AddWithValue("@kode", strprod)
            Cmd.Parameters.AddWithValue("@cabang", KodeCabang)
            Rd = Cmd.ExecuteReader
            While Rd.Read
                SisaStok = IIf(IsDBNull(Rd.Item("stok")) = True, 0, Rd.Item("stok"))
                ' Zero or negative stock leaves every row unallocated.
                If SisaStok <= 0 Then Exit While
                ' Example with stock 10, rows visited with kredit 4 then 8, both saldo 0: the
                ' first gets saldo 4 and debet 0, leaving 6; the second gets saldo 6, kredit 2,
                ' and stock 0.
                For Each row As DataRow In DtStok.Select("", "nomer DESC")
                    row("saldoall") = SisaStok
                    If row("kredit") > row("saldo") Then
                        Bagian = row("kredit") - row("saldo")
                        If Bagian <= SisaStok Then
                            row("saldo") = Bagian
                            SisaStok = SisaStok - Bagian
                            row("debet") = 0
                        Else
                            row("saldo") = SisaStok
                            SisaStok = 0
                            row("kredit") = row("kredit") - row("saldo")
                        End If
                    Else
                        ' A row already covered by saldo takes nothing, but its debet is still
                        ' cleared.
                        Bagian = 0
                        SisaStok = SisaStok - Bagian
                        row("debet") = 0
                    End If
                    ' The jump leaves both the For Each and the While at once, whereas Exit For
                    ' would let the next record be read.
                    If SisaStok = 0 Then GoTo Lanjut
                Next
            End While
Lanjut:
            Rd.Close()
        Catch ex As Exception
            ' Any failure, including opening the connection, is shown to the user, and execution
            ' then continues to close the connection and reset the cursor.
            MessageBox.Show("Error. " & ex.Message)
        End Try

        Con.Close()
        Cursor = Cursors.Default
    End Sub
End Class
