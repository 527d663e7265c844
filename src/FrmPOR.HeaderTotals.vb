' Works out a purchase order's totals for the current year and writes them back. It reads the
' order's discount percent from po_m, then sums qty times the finished-goods price over its po_d
' rows. The sum, discount and net amount go into the form's edit controls, and two updates store
' them on the first detail row. The connection is opened and closed on each call.
Imports MySql.Data.MySqlClient
Partial Public Class FrmPOR
    Inherits System.Windows.Forms.Form

    Dim KP As New WELTEVIK
    Dim YEARS As Integer = Today.Year
    Dim CCon As MySqlConnection
    Dim sql As String
    Dim Total As Decimal

    ''' <summary>
    ''' strtrno is the order number. The year filter uses YEARS, which is set to today's year when
    ''' the form is created, not to the picker's date.
    ''' </summary>
    Sub PsimpanHeader(ByVal strtrno As String)
        Me.Cursor = Cursors.WaitCursor
        CCon = KP.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        sql = "SELECT * From po_m Where No=@nopo And year(tgl)=@tahun"
        Dim RD As MySqlDataReader
        Dim EOF As Boolean = False
        Dim Disc As Decimal = Decimal.Zero
        Dim bag_disc As Decimal = Decimal.Zero
        Dim TotPotongan As Decimal = Decimal.Zero
        Try
            CCon.Open()
            CMD = New MySqlCommand(sql, CCon)
            CMD.Parameters.AddWithValue("@nopo", strtrno)
            CMD.Parameters.AddWithValue("@tahun", YEARS)
            RD = CMD.ExecuteReader
            ' If several header rows match, the last one's disc wins. EOF only records that at
            ' least one was found.
            While RD.Read
                EOF = True
                Disc = IIf(IsDBNull(RD("disc")), 0, RD("disc"))
            End While
            RD.Close()
            'Update ke database
            If EOF Then
                sql = "SELECT p.*,bj.modal,bj.harga,bj.bkp,bj.`no` FROM po_d p inner join barangjadi bj ON (bj.idbarangjadi=p.idbrgjadi) Where p.nopo=@nopo And year(p.tgl)=@tahun"
                CMD = New MySqlCommand(sql, CCon)
                CMD.Parameters.AddWithValue("@nopo", strtrno)
                CMD.Parameters.AddWithValue("@tahun", YEARS)
                RD = CMD.ExecuteReader
                While RD.Read
                    Dim Qty As Decimal = IIf(IsDBNull(RD("qty")), 0, RD("qty"))
                    Dim Hrg As Decimal = IIf(IsDBNull(RD("harga")), 0, RD("harga"))
                    Dim Total As Decimal = Qty * Hrg
                    TotPotongan = TotPotongan + Total
                End While
                RD.Close()
                CEdtTotal.Value = TotPotongan
                ' Example: a sum of 200000 with disc 10 gives bag_disc 20000 and a net of 180000.
                If Disc > 0 And TotPotongan > 0 Then
                    bag_disc = TotPotongan * (Disc / 100)
                    CEdtDisc.Value = Disc
                    CEdtDiscA.Value = bag_disc
                    TotPotongan = TotPotongan - bag_disc
                End If
                CEdtBayar.Value = TotPotongan
            End If
            ' Both statements run as one command, each changing only the first detail row by no.
            ' The second matches the number in TBoxNopo, not strtrno.
            sql = "Update po_d Set harga=@disca, qty=@bayar Where year(tgl)=@tahun And nopo=@nopo Order By no Limit 1"
            sql = sql & ";Update po_d Set userid=@iduser, username=@user, qty=@sisa, jumlah=1 Where year(tgl)=@tahun And nopo=@nopopo Order By no Limit 1"
            CMD = New MySqlCommand(sql, CCon)
            CMD.Parameters.AddWithValue("@disca", bag_disc)
            CMD.Parameters.AddWithValue("@bayar", TotPotongan)
            CMD.Parameters.AddWithValue("@tahun", YEARS)
            CMD.Parameters.AddWithValue("@nopo", strtrno)
            CMD.Parameters.AddWithValue("@iduser", Ps_ID)
            CMD.Parameters.AddWithValue("@user", Ps_User)
            CMD.Parameters.AddWithValue("@sisa", Total - TotPotongan)
            CMD.Parameters.AddWithValue("@nopopo", TBoxNopo.Text)
            Dim Affekted As Integer = CMD.ExecuteNonQuery
        Catch ex As Exception
            Dim dTgs2 As DialogResult = MessageBox.Show("Terjadi Kesalahan penyimpanan data" & ex.Message.ToString)
        End Try
        CCon.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A date change reruns the calculation through phitung with an empty argument.
    ''' </summary>
    Private Sub DtpTgl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpTgl.ValueChanged
        phitung("")
    End Sub
End Class
