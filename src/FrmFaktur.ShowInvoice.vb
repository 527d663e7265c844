Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmFaktur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The connection and command are kept as fields and reused by all three queries in FTampil1.
    ''' The connection is closed once, after the Try block.
    ''' </summary>
    Dim scon As MySqlConnection
    Dim sCmd As MySqlCommand
    ''' <summary>
    ''' These hold values from the last header row read. KdTrm is checked after loading, and strKs
    ''' is matched against the customer list.
    ''' </summary>
    Dim strSql, KdTrm, kode, strKs, strket, strBayar, strDue As String
    Dim TxtCri As String = ""
    Dim swibaru As Boolean
    ''' <summary>
    ''' disca is shown as the discount field. ppnmana is the discount amount that is subtracted from
    ''' the total.
    ''' </summary>
    Dim disca, ppnmana As Decimal
    ''' <summary>
    ''' ppnmanas is a copy of saring and decides whether PPNB gets filled.
    ''' </summary>
    Dim saring, ppnmanas As Integer

#Region "Tampil"
    Function FTampil1(ByVal strtrno As String)
        ' Two toolbar tools are set before loading starts, whatever the load turns out to give.
        TBarMgr.Tools(N(175342)).SharedProps.Enabled = CBool(N(175346))
        TBarMgr.Tools(N(175350)).SharedProps.Enabled = CBool(N(175354))

        Me.Cursor = Cursors.WaitCursor
        scon = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' The header query text is built by joining the transaction number and the TxtCri filter.
        strSql = S(224879) + strtrno + S(140740) + TxtCri + S(2759)
        ' This is reset so that KdTrm stays empty for the check after loading when no header row
        ' is read.
        KdTrm = ""

        Dim MyData As MySqlDataReader
        ' swiload is reassigned only inside the header loop, so whether detail rows and totals
        ' load depends on a header row being found. It is also the return value.
        Dim swiload As Boolean = CBool(N(175382))

        Dim dr As DataRow

        Dim Total As Decimal
        Dim intNo As Integer
        Try
            scon.Open()
            sCmd = New MySqlCommand(strSql, scon)
            MyData = sCmd.ExecuteReader
            ' Each header row overwrites the same fields, so if there are several rows the last
            ' one wins.
            While MyData.Read
                swiload = CBool(N(175386))
                swibaru = CBool(N(175390))
                KdTrm = S(27802)
                kode = strtrno
                ' A null date falls back to the current time, and the text fields below fall back
                ' to "".
                strTgl = IIf(IsDBNull(MyData.Item(S(4152))) = True, Now, MyData.Item(S(4152)))
                strKs = IIf(IsDBNull(MyData.Item(S(106340))) = True, "", MyData.Item(S(106340)))
                strket = IIf(IsDBNull(MyData.Item(S(5511))) = True, "", MyData.Item(S(5511)))
                strBayar = IIf(IsDBNull(MyData.Item(S(4178))) = True, "", MyData.Item(S(4178)))
                strDue = IIf(IsDBNull(MyData.Item(S(4195))) = True, "", MyData.Item(S(4195)))
                disca = IIf(IsDBNull(MyData.Item(S(54679))) = True, N(175394), MyData.Item(S(54679)))
                ppnmana = IIf(IsDBNull(MyData.Item(S(100846))) = True, N(175398), MyData.Item(S(100846)))
                saring = IIf(IsDBNull(MyData.Item(S(106325))) = True, N(175402), MyData.Item(S(106325)))
                ppnmanas = saring

                DtpTgl.Value = strTgl
                TBoxKet.Text = strket
                ' The stored customer name is trimmed and matched against the DTCus names. The
                ' first match puts its code in CboCus, and no match leaves the combo as it was.
                If strKs.Trim <> "" Then

                    For Each dr In DTCus.Rows
                        If dr("Nama").ToString.Trim = strKs.Trim Then
                            CboCus.Text = dr("Kode")
                            Exit For
                        End If
                    Next
                End If

                ' This replaces the value set earlier in the loop with the row's own value.
                KdTrm = IIf(IsDBNull(MyData.Item(S(27878))) = True, "", MyData.Item(S(27878)))
            End While
            ' The reader must be closed before the next command runs on the same connection.
            MyData.Close()
            If swiload Then

                strSql = S(225131) + strtrno + S(28315) + TxtCri + S(2759)
                    sCmd = New MySqlCommand(strSql, scon)
                    MyData = sCmd.ExecuteReader
                    ' Grid rows are cleared only when a header was found, so a missing header
                    ' leaves the previous rows in place.
                    DTFak.Rows.Clear()
                    While MyData.Read
                        intNo = intNo + N(175446)

                        dr = DTFak.NewRow()

                        dr("No") = intNo
                        dr("Nama") = IIf(IsDBNull(MyData.Item(S(109671))) = True, N(175458), MyData.Item(S(109671)))
                        dr("Qty") = MyData.Item(S(210398))
                        dr("Disc") = IIf(IsDBNull(MyData.Item(S(10117))) = True, N(175470), MyData.Item(S(10117)))
                        dr("Uom") = N(175478)
                        dr("QtyDO") = IIf(IsDBNull(MyData.Item(S(10773))) = True, N(175486), MyData.Item(S(10773)))
                        dr("Kdbrg") = IIf(IsDBNull(MyData.Item(S(108251))) = True, "", MyData.Item(S(108251)))
                        dr("Keterangan") = IIf(IsDBNull(MyData.Item(S(225601))) = True, "", MyData.Item(S(225601)))
                        dr("Hp") = IIf(IsDBNull(MyData.Item(S(165668))) = True, "", MyData.Item(S(165668)))
                        dr("Hpasli") = MyData.Item(S(4229))
                        dr("Ukuran") = IIf(IsDBNull(MyData.Item(S(4212))) = True, N(175510), MyData.Item(S(4212)))
                        dr("QtySO") = IIf(IsDBNull(MyData.Item(S(108262))) = True, N(175518), MyData.Item(S(108262)))

                        dr("Qtys") = dr("Qty")
                        ' Disc acts as the unit price here. Qty 3 and Disc 5,000 give a Subtotal
                        ' of 15,000, which is then added to Total.
                        dr("Subtotal") = dr("Qty") * dr("Disc")
                        DTFak.Rows.Add(dr)
                        Total += dr("Subtotal")
                    End While
                    MyData.Close()
                    ' A third query supplies replacement prices. For the first grid row matching
                    ' each record, the old subtotal is taken out of Total, Disc is replaced and
                    ' the subtotal is recomputed. For example, replacing 5,000 with 4,000 on Qty 3
                    ' turns 15,000 into 12,000 and lowers Total by 3,000.
                    strSql = S(225614) + strtrno + S(28315) + TxtCri + S(2759)
                    sCmd = New MySqlCommand(strSql, scon)
                    MyData = sCmd.ExecuteReader
                    Dim drc As DataRow()
                    While MyData.Read
                        Dim noid As Integer = IIf(IsDBNull(MyData.Item(S(109671))) = True, N(175570), MyData.Item(S(109671)))
                        Dim hrg As Decimal = IIf(IsDBNull(MyData.Item(S(108262))) = True, N(175574), MyData.Item(S(108262)))
                        drc = DTFak.Select(S(226068) & noid & S(2759), S(2387))

                        For i As Integer = N(175578) To drc.Length - 1
                            Total -= drc(i)("Subtotal")
                            drc(i)("Disc") = hrg
                            drc(i)("Subtotal") = drc(i)("Qty") * drc(i)("Disc")
                            Total += drc(i)("Subtotal")
                            ' Only the first matched row is changed.
                            Exit For
                        Next
                    End While
                    MyData.Close()
                ' For one payment kind the total is divided by a factor. The factor is chosen by
                ' formatting the date as text and comparing it as a string with a fixed value. The
                ' tax step below uses the same test, so the two must change together.
                If strBayar = S(6223) Then

                    If DtpTgl.Value.ToString(S(34535)) >= S(54699) Then
                        CEdtTotal.Value = Total / D(175598)
                    Else
                        CEdtTotal.Value = Total / D(175606)
                    End If


                Else
                    CEdtTotal.Value = Total
                End If
                ' The discount amount is used as stored and is not recomputed from the percentage
                ' shown in CEdtDisc.
                CEdtDisc.Value = disca
                CEdtDiscA.Value = ppnmana
                CEdtGTotal.Value = CEdtTotal.Value - CEdtDiscA.Value
                ' This is reset so that other payment kinds carry no tax.
                CEdtPPN.Value = 0
                If strBayar = S(6223) Then
                    If DtpTgl.Value.ToString(S(34535)) >= S(54699) Then
                        CEdtPPN.Value = CEdtGTotal.Value * D(175626)
                    Else
                        CEdtPPN.Value = CEdtGTotal.Value * D(175634)
                    End If
                End If

                ' PPNB copies PPN only for this value of ppnmanas. Otherwise it keeps its earlier
                ' value, and it never enters Bayar.
                If ppnmanas = N(175642) Then
                    CEdtPPNB.Value = CEdtPPN.Value

                End If

                CEdtBayar.Value = CEdtGTotal.Value + CEdtPPN.Value
            End If

        Catch ex As Exception

            ' A failure in any query marks the load as failed, so the controls below are left
            ' unchanged.
            swiload = False
            MessageBox.Show(S(29149) + ex.Message.ToString)
        End Try
        ' This is outside the Try, so it runs after an error too.
        scon.Close()
        If swiload Then

            CboCus.Enabled = CBool(N(175646))

            ' The extra tool is enabled only when the header's code differs from the fixed value
            ' and Ps_ap11 matches.
            If KdTrm <> S(27802) And Ps_ap11 = N(175658) Then

                TBarMgr.Tools(N(175662)).SharedProps.Enabled = CBool(N(175666))
            End If
        End If
        Me.Cursor = Cursors.Default
        ' The function declares no return type, so the flag is returned as Object.
        Return swiload
    End Function
#End Region


End Class
