' Loads a receipt by its number into this form and returns whether it was found. A first query on
' por_no fills the header fields and controls. A second query on pur_no with the same number
' rebuilds DTPO's line rows and the totals, tax and payable amount. A third query, keyed on the
' order number just read, overwrites column 11 of matching lines. Last, saving and grid row
' selectors are switched on or off from the loaded note and the connection mode.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win

Partial Public Class FrmPOR
    Inherits Form

    Dim sq As String
    Dim cm As MySqlCommand
    ' The receipt as loaded, and the connection mode (this program connects locally).
    Dim LRekap, _PorNo, _Nopo, _Supid, _Ket, _Post As String
    Dim _Tgl As Date
    Dim _PostHrg, _PostQty, tBayar As Decimal
    Dim NVBarU1 As Boolean
    Dim LKoneksi As String = "Local", Conn_Local As String = "Local"

    ''' <summary>
    ''' Returns True only when the header query yields at least one row and nothing throws. Save and
    ''' edit are disabled first, and only save may be re-enabled at the end.
    ''' </summary>
    Public Function FTampil1(ByVal strtrno As String)
        TBarMgr.Tools.Item("TSimpan1").SharedProps.Enabled = 0
        TBarMgr.Tools.Item("TUbah1").SharedProps.Enabled = 0

        ' Cleared so that a pod_postax value other than 01, 02 or 03 leaves no option checked.
        RBtn1.Checked = 0
        RBtn2.Checked = 0
        RBtn3.Checked = 0

        Me.Cursor = Cursors.WaitCursor
        cn = BCls.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        sq = "Select * from v_po where por_no=@trno and comp_id=@comp"
        LRekap = ""
        Dim Rd As MySqlDataReader
        Dim vAda As Boolean = False
        Try
            cn.Open()
            cm = New MySqlCommand(sq, cn)
            cm.Parameters.AddWithValue("@trno", strtrno)
            cm.Parameters.AddWithValue("@comp", Ps_comID)
            Rd = cm.ExecuteReader()
            ' With several header rows, each pass overwrites the fields, so the last row's values
            ' stay. LRekap's "Belum" is always replaced by pod_catatan further down.
            While Rd.Read()
                vAda = True
                NVBarU1 = True

                LRekap = "Belum"
                _PorNo = strtrno
                ' Ordinal columns depend on v_po's column order. A null date falls back to the
                ' current time.
                _Tgl = If(Rd.IsDBNull(10), Now, Rd.GetDateTime(10))
                _Nopo = IIf(IsDBNull(Rd("pod_po")), "", Rd("pod_po"))
                '***********************
                'TBoxSup
                _Supid = IIf(IsDBNull(Rd("per_id")), "", Rd("per_id"))
                _Ket = IIf(IsDBNull(Rd("por_ket")), "", Rd("por_ket"))
                _Post = IIf(IsDBNull(Rd("pod_postax")), "", Rd("pod_postax"))

                _PostHrg = If(Rd.IsDBNull(52), 0D, Rd.GetDecimal(52))
                _PostQty = If(Rd.IsDBNull(63), 0D, Rd.GetDecimal(63))

                Select Case _Post
                    Case "01"
                        RBtn1.Checked = True
                    Case "02"
                        RBtn2.Checked = True
                    Case "03"
                        RBtn3.Checked = True
                End Select

                DtpTgl.Value = _Tgl
                TBoxKet.Text = _Ket
                TBoxNopo.Text = _Nopo

                ' Matched against DtSup column 0 after trimming. With no match, TBoxSup keeps its
                ' previous text.
                If _Supid.Trim <> "" Then
                    For Each DR As DataRow In DtSup.Rows
                        If DR(0).ToString.Trim = _Supid.Trim Then
                            TBoxSup.Text = DR(1)
                            Exit For
                        End If
                    Next
                End If

                LRekap = IIf(IsDBNull(Rd("pod_catatan")), "", Rd("pod_catatan"))

            End While
            Rd.Close()

            If vAda = True Then
                sq = "Select * from v_po where pur_no=@trno and comp_id=@comp"
                cm = New MySqlCommand(sq, cn)
                cm.Parameters.AddWithValue("@trno", strtrno)
                cm.Parameters.AddWithValue("@comp", Ps_comID)
                Rd = cm.ExecuteReader
                DTPO.Rows.Clear()

                Dim i As Integer = 0
                Dim TAmnt As Decimal

                While Rd.Read
                    i = i + 1
                    Dim DR As DataRow = DTPO.NewRow
                    DR(0) = i
                    DR(1) = IIf(IsDBNull(Rd("pod_itno")), "", Rd("pod_itno"))
                    DR(2) = IIf(IsDBNull(Rd("itm_name")), "", Rd("itm_name"))
                    DR(3) = If(Rd.IsDBNull(41), 0D, Rd.GetDecimal(41))
                    DR(4) = IIf(IsDBNull(Rd("itm_unit")), "", Rd("itm_unit"))
                    DR(5) = IIf(IsDBNull(Rd("pod_hrg")), 0, Rd("pod_hrg"))
                    ' Worked example: quantity 3 at price 1000 gives 3000. With 200 in column 52,
                    ' the net is 2800, and column 11 starts out equal to that net.
                    DR(6) = DR(3) * DR(5)
                    DR(7) = If(Rd.IsDBNull(52), 0D, Rd.GetDecimal(52))
                    DR(8) = If(Rd.IsDBNull(63), 0D, Rd.GetDecimal(63))
                    DR(9) = DR(6) - DR(7)
                    DR(10) = If(Rd.IsDBNull(24), 0D, Rd.GetDecimal(24))
                    DR(11) = DR(9)

                    DTPO.Rows.Add(DR)

                    TAmnt = TAmnt + DR(9)
                End While
                Rd.Close()

                CEdtTotal.Value = TAmnt
                CEdtDisc.Value = _PostHrg
                CEdtDiscA.Value = _PostQty
                ' Subtracts the header's column 63 value, not the per-line ones. For example,
                ' TAmnt 2800 with _PostQty 100 gives 2700.
                CEdtGTotal.Value = TAmnt - _PostQty

                CEdtPPN.Value = 0
                If _Post = "03" Then
                    Dim val1 As Decimal
                    ' The rate is chosen by comparing the date as yyyy-MM-dd text, which orders
                    ' the same way as the date. For example, 2700 at 11% gives 297, so the payable
                    ' amount is 2997.
                    If DtpTgl.Value.ToString("yyyy-MM-dd") >= "2022-04-01" Then
                        val1 = (TAmnt - _PostQty) * (11 / 100)
                    Else
                        val1 = (TAmnt - _PostQty) * (10 / 100)
                    End If
                    CEdtPPN.Value = val1
                End If

                CEdtBayar.Value = CEdtGTotal.Value + CEdtPPN.Value
                tBayar = CEdtBayar.Value
                '----------
                sq = "Select * from v_po where pur_no=@nopo and comp_id=@comp"
                cm = New MySqlCommand(sq, cn)
                cm.Parameters.AddWithValue("@nopo", _Nopo)
                cm.Parameters.AddWithValue("@comp", Ps_comID)
                Rd = cm.ExecuteReader
                Dim val2 As String
                Dim val3 As Decimal
                Dim val4 As Integer

                While Rd.Read
                    val2 = IIf(IsDBNull(Rd("pod_itno")), "", Rd("pod_itno"))
                    val3 = If(Rd.IsDBNull(41), 0D, Rd.GetDecimal(41))
                    val4 = If(Rd.IsDBNull(24), 0D, Rd.GetDecimal(24))
                    For Each DR As DataRow In DTPO.Rows
                        If DR(1).ToString.Replace("'", "").Trim = val2.Trim And CDbl(DR(10).ToString.Trim) = val4 Then
                            DR(11) = val3
                            Exit For
                        End If
                    Next
                End While
                Rd.Close()

            End If
        Catch ex As Exception
            ' Any failure makes the function return False and skips the enabling below.
            vAda = False
            MessageBox.Show("Error -. " & ex.Message.ToString)

        End Try
        ' Reached after both the normal path and the error path.
        cn.Close()

        '============
        If vAda = True Then
            TBoxNopo.Enabled = 1

            ' LKoneksi and Conn_Local both start as "Local". So here the outcome turns on the last
            ' header row's pod_catatan not being "Belum".
            If LRekap <> "Belum" And LKoneksi = Conn_Local Then
                TBarMgr.Tools.Item("TSimpan1").SharedProps.Enabled = 1
                GrdPO.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.True
            Else
                GrdPO.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.False
            End If

        End If
        Me.Cursor = Cursors.Default

        Return vAda
    End Function

End Class
