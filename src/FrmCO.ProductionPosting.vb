' Writes production rows for one product to MySQL: it opens a connection, builds SQL text
' according to a status word, runs that text as a single non-query and then closes the connection.
' The SQL is built up in a RichTextBox buffer. In the spare-part branch a reader query supplies
' the rows that become a multi-row insert. The connection and command live in form-level fields
' that every call reuses.
Imports MySql.Data.MySqlClient

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the connection object through F_con.
    ''' </summary>
    Private KK As New WELTEVIK
    Private KONN As MySqlConnection
    Private SQL As String
    Private ObjCmd As MySqlCommand

    ''' <summary>
    ''' strsta picks the branch. Any status that matches no Case leaves the buffer empty, so nothing
    ''' is executed.
    ''' </summary>
    Sub PSet(ByVal strsta As String, ByVal intnco As Integer, ByVal strmprod As String, ByVal decq As Decimal, ByVal intbaris As Integer)
        ' This call sits outside the Try, so an exception raised here reaches the caller and is
        ' not shown in the message box.
        KONN = KK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            KONN.Open()

            Dim rd As MySqlDataReader
            ' Serves only as a string buffer. An empty Text means no tuple has been written yet.
            Dim MyRichTB As New RichTextBox
            Dim stratom, strupaheso As String
            Dim decjumlahperunit As Decimal
            Dim intkodeunitku As Int16

            ' Lower-casing makes the status match case-insensitive, so "SparePart" takes the first
            ' branch.
            Select Case strsta.ToLower
                Case "sparepart"
                    SQL = "select mprod.produk,sp.namaunit,spu.jumlah,spu.kode_unit_konversi,spd.kode_unit_pecah," & _
                         "spd.jumlah as jumlah_unit_pecah from " & SvrDB_ & ".data_sparepart_unit spu " & _
                         "left join " & SvrDB_ & ".data_sparepart_unit_pecah spd on spd.kode_unit_konversi=spu.kode_unit_konversi and spd.kode_sparepart=spu.kode_sparepart " & _
                         "inner join " & SvrDB_ & ".sparepart sp on sp.kode_sparepart=spu.kode_unit_konversi " & _
                         "inner join " & SvrDB_ & ".manufaktur_produk mprod on mprod.kode_produk=spu.kode_sparepart and mprod.kode_produk='" & MySqlHelper.EscapeString(strmprod) & "'"

                    ObjCmd = New MySqlCommand(SQL, KONN)
                    rd = ObjCmd.ExecuteReader
                    While rd.Read
                        ' IIf evaluates both of its arguments. Null columns become an empty string
                        ' or zero.
                        stratom = IIf(IsDBNull(rd("jumlah_bahan_baku")), "", rd("jumlah_bahan_baku"))
                        decjumlahperunit = IIf(IsDBNull(rd("jumlah_konv")), decimal.Zero, rd("jumlah_konv"))
                        intkodeunitku = IIf(IsDBNull(rd("kode_unit_konv")), decimal.Zero, rd("kode_unit_konv"))
                        strupaheso = IIf(IsDBNull(rd("kode_konv")), "", rd("kode_konv"))
                        ' The first tuple has no leading ",(" because the insert prefix added
                        ' later already ends with "values (". Each later tuple starts with ",(" so
                        ' that the tuples join into one list.
                        If MyRichTB.Text = "" Then
                            MyRichTB.AppendText("'" & MySqlHelper.EscapeString(Ps_User & Ps_ID) & "','" & MySqlHelper.EscapeString(SvrDB_) & "'," & _
                                intnco & ",'" & MySqlHelper.EscapeString(strmprod) & "','" & MySqlHelper.EscapeString(stratom) & "'," & _
                                decjumlahperunit & "," & decjumlahperunit * decq & ",'" & MySqlHelper.EscapeString(strupaheso) & "'," & _
                                intkodeunitku & "," & intbaris & ")")
                        Else
                            MyRichTB.AppendText(",('" & MySqlHelper.EscapeString(Ps_User & Ps_ID) & "','" & MySqlHelper.EscapeString(SvrDB_) & "'," & _
                                intnco & ",'" & MySqlHelper.EscapeString(strmprod) & "','" & MySqlHelper.EscapeString(stratom) & "'," & _
                                decjumlahperunit & "," & decjumlahperunit * decq & ",'" & MySqlHelper.EscapeString(strupaheso) & "'," & _
                                intkodeunitku & "," & intbaris & ")")
                        End If
                    End While

                    rd.Close()
                    If MyRichTB.Text <> "" Then
                        ' Only wraps the tuple list when at least one row was read. With zero rows
                        ' the buffer stays empty and the final execute is skipped.
                        MyRichTB.Text = "insert into manufaktur_produksi (no_faktur,kode_produk,jumlah,kode_unit,jumlah_konv," & _
                            "kode_konv,no_baris,no_co,hpp,status,total_harga) values (" & MyRichTB.Text & ";"
                    End If

                Case "serbuk sinar mas isi"
                    MyRichTB.Text = "" & Ps_User & "" & Ps_ID & "" & decq & "" & _
                        SvrDB_ & "" & intnco & "" & MySqlHelper.EscapeString(strmprod) & "" & intbaris & ""

                Case ""
                    MyRichTB.Text = "" & SvrDB_ & "" & intnco & "" & _
                        MySqlHelper.EscapeString(strmprod) & "" & intbaris & ""

            End Select

            ' A single ExecuteNonQuery sends whatever text any branch left in the buffer.
            If MyRichTB.Text <> "" Then
                ObjCmd = New MySqlCommand(MyRichTB.Text, KONN)
                Dim itungin As Integer = ObjCmd.ExecuteNonQuery
            End If

        Catch ex As Exception
            MessageBox.Show("terjadi kesalahan pada query insert: " & ex.Message)
        End Try
        ' Runs after normal completion and after a caught exception.
        KONN.Close()
    End Sub

End Class
