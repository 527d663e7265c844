' Loads unpaid supplier invoices linked to a set of goods-receipt items into the DTFak table,
' where each row starts unselected. FTampil1 turns a quoted-list string of receipt numbers into a
' parameterized MySQL query and reads each matching invoice line. It adds a row only when the
' invoice still has an unpaid balance. The class-level connection, command and SQL-text fields
' hold the state for that call. Save is disabled at the start and re-enabled only when rows were
' added and FLagInsertEdit is 0.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.Misc
Imports System.Data.SqlClient

Imports Microsoft.Win32
Imports MySql.Data.MySqlClient

Partial Public Class FrmTTPO
    Inherits System.Windows.Forms.Form

#Region "Deklarasi"
    Private TM As New WELTEVIK
    ''' <summary>
    ''' Checked at the end of FTampil1. Save is re-enabled only when this is 0.
    ''' </summary>
    Dim FLagInsertEdit As Integer
    Private DCSum As MySqlConnection
    Dim dscSum As String
    Dim dacSum As MySqlCommand
    Dim cno As String

#End Region


#Region "Sub-Sub & Function"
    ''' <summary>
    ''' Returns True only if at least one row with a remaining balance was added to DTFak. Save and
    ''' Delete stay disabled while loading.
    ''' </summary>
    Public Function FTampil1(ByVal strsup As String) As Boolean
        TBarMgr.Tools("Simpan").SharedProps.Enabled = False
        TBarMgr.Tools("Hapus").SharedProps.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DCSum = TM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        cno = ""
        FTampil1 = False
        Dim DRCsum As MySqlDataReader
        DTFak.Rows.Clear()
        Try
            DCSum.Open()

            ' Splits on the three characters ',' so "R1','R2" gives R1 and R2. A Nothing argument
            ' becomes an empty string, which still yields one empty code.
            Dim kodePenerimaan() As String = If(strsup, String.Empty).Split(New String() {"','"}, StringSplitOptions.None)
            ' One placeholder name per code, such as @NoPenerimaan0 and @NoPenerimaan1, so every
            ' code is bound as a parameter rather than pasted into the SQL.
            Dim namaParam(kodePenerimaan.Length - 1) As String
            For idx As Integer = 0 To kodePenerimaan.Length - 1
                namaParam(idx) = "@NoPenerimaan" & idx
            Next

            dscSum = "SELECT a.`NoFaktur`, a.`Tanggal`,d.`Attn`,a.`Alamat2`, " & _
                "a.`KodeReferensi`,e.`NamaLokasi`,b.`Description`,b.`Jumlah`, " & _
                "b.`Jumlah` AS Total, a.`NilaiFaktur`, a.`JmlBayarFaktur`, a.`Komputer`, a.`Pemakai`, " & _
                "a.`Keterangan`,f.`NamaMataUang`,a.`SubKategori`,g.`NamaTermin`,a.`Kurs`, " & _
                "c.`KodeSupplier` ,d.`NamaSupplier`,d.`Alamat`,d.`Kota`,d.`Kodepos`,d.`Negara`,h.`NamaPersonalSetting` " & _
                "FROM tfaktur_hutang a " & _
                "LEFT JOIN tpo_penerimaanitem_faktur b ON a.`NO` = b.`NoFaktur` " & _
                "LEFT JOIN tpo_penerimaanitem c ON b.`NoPenerimaanPOItem` = c.`NoPenerimaanPOItem` " & _
                "LEFT JOIN msupplier d ON c.`KodeSupplier` = d.`KodeSupplier` " & _
                "LEFT JOIN mlokasi e ON a.`KodePerush` = e.`KodeLokasi` " & _
                "LEFT JOIN mmatauang f ON a.`KodeMataUang` = f.`KodeMataUang` " & _
                "LEFT JOIN mtermin g ON a.`Termin` = g.`KodeTermin` " & _
                "LEFT JOIN mpersonalsetting h ON a.`SubKategori` = h.`KodePersonalSetting` " & _
                "WHERE c.`NoPenerimaanPOItem` IN (" & String.Join(", ", namaParam) & ") " & _
                "AND a.NilaiFaktur - a.JmlBayarFaktur > 0 AND a.Return = '0'"

            dacSum = New MySqlCommand(dscSum, DCSum)
            For idx As Integer = 0 To kodePenerimaan.Length - 1
                dacSum.Parameters.AddWithValue(namaParam(idx), kodePenerimaan(idx))
            Next
            ' A value of 0 removes the command timeout, so a slow query waits instead of failing.
            dacSum.CommandTimeout = 0
            DRCsum = dacSum.ExecuteReader
            Dim i As Integer = 0
            While DRCsum.Read
                ' Treats a NULL paid amount or invoice value as 0 before comparing them.
                Dim BEAsal As Decimal = IIf(IsDBNull(DRCsum("JmlBayarFaktur")), 0.0, DRCsum("JmlBayarFaktur"))
                Dim BEJatuhTempo As Decimal = IIf(IsDBNull(DRCsum("NilaiFaktur")), 0.0, DRCsum("NilaiFaktur"))
                'Menampilkan data yang memiliki sisa
                If BEJatuhTempo > BEAsal Then
                    ' Stores the remaining balance, for example an invoice value of 1000 with 400
                    ' paid gives a Total of 600.
                    BEJatuhTempo = BEJatuhTempo - BEAsal
                    ' Numbers only the kept rows, so No runs 1, 2, 3 with no gaps.
                    i = i + 1
                    Dim row As DataRow = DTFak.NewRow
                    row("No") = i
                    row("Faktur") = IIf(IsDBNull(DRCsum("NoFaktur")), "-", DRCsum("NoFaktur"))
                    row("Tanggal") = DRCsum.GetDateTime("Tanggal")
                    row("Total") = BEJatuhTempo
                    row("Pilih") = False
                    row("NoUrut") = FNoUrut()
                    DTFak.Rows.Add(row)
                    FTampil1 = True

                End If
            End While
            DRCsum.Close()
        Catch ex As Exception
            ' On any error the rows added so far remain, and the result keeps whatever value it
            ' had reached.
            MessageBox.Show("Gagal Menampilkan Data" & ex.Message.ToString)
        End Try
        DCSum.Close()
        Me.Cursor = Cursors.Default

        If FTampil1 = True And FLagInsertEdit = 0 Then
            TBarMgr.Tools("Simpan").SharedProps.Enabled = True
        End If
    End Function

#End Region

End Class
