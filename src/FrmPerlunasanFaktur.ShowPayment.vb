' Loads one saved payment into the form. The header row fills the number, date, amount, remark and
' customer fields. The detail rows fill the grid table DtAr. A further query, keyed by the
' header's customer value, then updates or adds grid rows with amounts owed. All three queries
' share one connection that is opened at the start and closed after the try block. The customer
' value from the first query feeds the third, so the order of the reads matters, and the grid sums
' end in the two amount editors.
Imports MySql.Data.MySqlClient

Partial Public Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    Dim cn As New WELTEVIK
    Dim SQL As String

    ''' <summary>
    ''' Set to False when a header row is found, marking the payment as existing rather than new.
    ''' </summary>
    Dim BBaru As Boolean

    Dim con As MySqlConnection
    Dim DtSX As New DataTable
    ' A payment's header and detail tables (what simpan_data writes) and their columns, the grid's
    ' columns, the query timeout, the payment kinds and the date format the amounts turn on.
    Const TFK1 As String = "bukakecb", TFK21 As String = "bukakecbdtl", CmdTimeOut As Integer = 120
    Const JHKURS As String = "K", PY As String = "PY", DP As String = "DP", DateFormat As String = "yyyy-MM-dd"
    ''' <summary>
    ''' Only the value 2 lets a loaded payment enable the first toolbar tool.
    ''' </summary>
    Dim AdaKoneksi As Integer
    Private Class FKM0
        Public Const NoFaktur As String = "Nomor", Urut As String = "nama"
    End Class
    ''' <summary>
    ''' Header column names; several fields read columns with other names, e.g. Kurs reads Jumlah.
    ''' </summary>
    Private Class FK1
        Public Const NoFaktur As String = "Nomor", Tgl As String = "Tgl", Kurs As String = "Jumlah", Rm2 As String = "Keterangan", [Rem] As String = "Customer", SKode As String = "Kode", ACNo As String = "Kanwil", JnsPy As String = "Cabang"
    End Class
    ''' <summary>
    ''' Detail column names; Rem, JnsNilai and No all read the Urut column.
    ''' </summary>
    Private Class FK2
        Public Const NoFaktur As String = "Nomor", SKode As String = "Kode", Faktur As String = "NomorNota", [Rem] As String = "Urut", JnsNilai As String = "Urut", No As String = "Urut", Total As String = "Jumlah", JmlOriginal_Pelunasan As String = "Kurs"
    End Class
    ''' <summary>
    ''' Column names of DtAr, the grid table; for detail rows No and Urut both get the running row
    ''' number.
    ''' </summary>
    Private Class TP
        Public Const No As String = "Nomor", NoFaktur As String = "Pembayaran", Pel As String = "Cus", JmlOriginal_Pelunasan As String = "Bayar", Nilai As String = "Jumlah", JmlAsli As String = "Mutasi", JnsNilai As String = "KasId", Urut As String = "CusId", Tgl As String = "Faktur"
    End Class
    ''' <summary>
    ''' Values taken from the last header row read and shared between the reads of FTampil0.
    ''' </summary>
    Dim sNo As String
    Dim sCus As String
    Dim sOrd As String
    Dim dTgl As Date
    Dim dNilai As Decimal
    Dim cRem As String

    ''' <summary>
    ''' Returns True when any header or detail row was read and no query threw; after an exception
    ''' the partly filled grid stays, but the result is False.
    ''' </summary>
    Public Function FTampil0(ByVal strtrno As String)
        ' Both tools start disabled; only tool 0 can be turned back on at the end.
        TbarM.Tools(0).SharedProps.Enabled = False
        TbarM.Tools(1).SharedProps.Enabled = False

        Dim DR As MySqlDataReader
        Dim BolOK As Boolean = False

        Me.Cursor = Cursors.WaitCursor
        con = cn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)


        SQL = "select * from " & TFK1 & " where " & FKM0.NoFaktur & "=@NoFaktur"
        sOrd = ""
        sCus = ""

        ' Clearing first keeps rows from an earlier load out of the grid and out of the running
        ' totals.
        DtAr.Rows.Clear()
        Try
            con.Open()
            cmd = New MySqlCommand(SQL, con)
            cmd.Parameters.AddWithValue("@NoFaktur", strtrno)
            cmd.CommandTimeout = CmdTimeOut
            DR = cmd.ExecuteReader
            Dim dKodeID As Integer
            Dim cno As String
            Dim dTPy As Date
            While DR.Read
                BolOK = True
                BBaru = False
                sOrd = ""
                sNo = strtrno
                ' A missing date falls back to now and a missing amount to 1.
                dTgl = If(IsDBNull(DR(FK1.Tgl)), Now(), DR.GetDateTime(FK1.Tgl))
                dNilai = If(IsDBNull(DR(FK1.Kurs)), 1D, DR.GetDecimal(FK1.Kurs))

                cRem = IIf(IsDBNull(DR(FK1.Rm2)), "", DR(FK1.Rm2))
                sCus = IIf(IsDBNull(DR(FK1.[Rem])), "", DR(FK1.[Rem]))

                TBoxNo.Text = strtrno
                DTPTgl.Value = dTgl


                'Tampil Detailnya
                CEdtBayar.Value = dNilai
                TBoxRem.Text = cRem
                ' Shows the customer's name by matching the stored code in DtCus; with no match
                ' the combo keeps its previous text.
                For Each dr1 As DataRow In DtCus.Select("kode='" & sCus & "'", "")
                    CboCus.Text = dr1(FKM0.Urut)
                Next
                sOrd = IIf(IsDBNull(DR(FK1.SKode)), "", DR(FK1.SKode))
            End While
            DR.Close()

            Dim A As New WELTEVIKTra

            ' Leaves out detail rows whose Kode equals the header table's name.
            SQL = "select * from " & TFK21 & " where " & FK2.NoFaktur & "=@NoFaktur and " & FK2.SKode & "<>'" & TFK1 & "'"
            cmd = New MySqlCommand(SQL, con)
            cmd.Parameters.AddWithValue("@NoFaktur", strtrno)
            cmd.CommandTimeout = CmdTimeOut
            DR = cmd.ExecuteReader
            Dim norut As Integer = 0
            Dim ii As Decimal = 0
            Dim dTPAy As Decimal = 0
            While DR.Read

                norut += 1
                Dim row = DtAr.NewRow
                row(TP.No) = norut
                row(TP.NoFaktur) = IIf(IsDBNull(DR(FK2.Faktur)), "", DR(FK2.Faktur))
                row(TP.Pel) = DR(FK2.[Rem])
                row(TP.JmlOriginal_Pelunasan) = 0
                ' Reads the Jumlah column, with null becoming 1; the value is copied into Mutasi
                ' and added to ii.
                row(TP.Nilai) = If(IsDBNull(DR(FK1.Kurs)), 1D, DR.GetDecimal(FK1.Kurs))
                row(TP.JmlAsli) = row(TP.Nilai)
                row(TP.JnsNilai) = If(IsDBNull(DR(FK2.JnsNilai)), 0, DR.GetInt32(FK2.JnsNilai))
                row(TP.Urut) = row(TP.No)
                DtAr.Rows.Add(row)
                BolOK = True
                ii = ii + row(TP.Nilai)

            End While
            DR.Close()

            SQL = "select * from " & TFK1 & " where " & FK1.NoFaktur & "=@NoFaktur"
            cmd = New MySqlCommand(SQL, con)
            ' sCus comes from the last header row read. It is reset at the start of the load,
            ' so with no header row it is empty.
            cmd.Parameters.AddWithValue("@NoFaktur", sCus)
            cmd.CommandTimeout = CmdTimeOut
            DR = cmd.ExecuteReader
            While DR.Read
                Dim CT As String
                ' CDate throws on a null date, which ends in the catch block.
                dTPy = CDate(DR(FK1.Tgl))
                cno = IIf(IsDBNull(DR(FK1.ACNo)), "", DR(FK1.ACNo))
                ' A null gives "0", which never equals "K", so such rows are never scaled.
                CT = IIf(IsDBNull(DR(FK1.JnsPy)), 0, DR(FK1.JnsPy))

                dKodeID = If(IsDBNull(DR(FK2.No)), 0, DR.GetInt32(FK2.No))

                Dim dReturJual As Decimal = 0
                Dim dBayar As Decimal = 0
                Dim dJml As Decimal = 0
                dReturJual = If(IsDBNull(DR(FK2.Total)), 0D, DR.GetDecimal(FK2.Total))
                dBayar = If(IsDBNull(DR(FK2.JmlOriginal_Pelunasan)), 0D, DR.GetDecimal(FK2.JmlOriginal_Pelunasan))


                'quick hack temporary belum urus kurs
                If (CT = JHKURS) And ((cno = PY) Or (cno = DP)) Then
                    ' A yyyy-MM-dd string sorts in date order, so the string comparison works as a
                    ' date test.
                    If dTPy.ToString(DateFormat) >= "2019-03-29" Then
                        dReturJual = dReturJual / CDbl(10000)
                    Else
                        dReturJual = dReturJual / CDbl(1000)
                    End If

                End If

                dJml = (dReturJual - dBayar)

                Dim cek As Boolean = False
                ' Only the first matching grid row is updated. Its Bayar is replaced, while Mutasi
                ' is increased, so Mutasi accumulates each dJml added.
                For Each dr1 As DataRow In DtAr.Select("" & FK2.No & "=" & dKodeID & "", "")
                    cek = True
                    dr1(TP.JmlOriginal_Pelunasan) = dJml
                    dr1(TP.JmlAsli) += dJml
                    dTPAy += dJml
                    Exit For
                Next

                ' Rows with no grid match are appended with zero Jumlah and a number from FNoUrut.
                If cek = False Then

                    norut += 1
                    Dim row = DtAr.NewRow
                    row(TP.No) = norut
                    row(TP.Urut) = dKodeID
                    row(TP.Tgl) = DR.GetDateTime(FK1.Tgl)
                    row(TP.JmlOriginal_Pelunasan) = dJml
                    row(TP.Nilai) = 0
                    row(TP.JnsNilai) = 0
                    row(TP.NoFaktur) = FNoUrut()
                    row(TP.JmlAsli) = dJml
                    DtAr.Rows.Add(row)
                    dTPAy += dJml
                End If

            End While 'end while DR1

            DR.Close()


            ' ii overwrites the header amount shown earlier, so the editor ends with the sum of
            ' the detail amounts, or 0 if there were none.
            CEdtBayar.Value = ii
            CEdtTotal.Value = dTPAy

        Catch Ex As Exception
            BolOK = False
            MessageBox.Show("Kesalahan membentuk tabel cabang" & vbNewLine & Ex.Message.ToString)
        End Try


        ' Runs after the catch as well, so the connection is also closed on failure.
        con.Close()

        If BolOK = True Then
            ' Needs a loaded payment, a non-empty Kode on the header and AdaKoneksi equal to 2.
            If sOrd <> "" And AdaKoneksi = 2 Then
                TbarM.Tools(0).SharedProps.Enabled = True
            End If
        End If


        Me.Cursor = Cursors.Default
        Return BolOK

    End Function

End Class
