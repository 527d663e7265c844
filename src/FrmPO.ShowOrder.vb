' Loads one purchase order by its number into the form. A first query fills the header fields and
' controls, and selects one of three radio buttons from the stored purpose. A second query, which
' runs only if the first found a row, rebuilds the DTPO grid table and works out the total, grand
' total, VAT and amount to pay. The header pass leaves values in shared fields (Purpose, nPers1,
' nPers2, blok1) that the totals pass and the final lock check read. The result is True only when
' a row was found and no exception occurred.
Partial Public Class FrmPO
    Inherits Form

    Dim Condb As MySql.Data.MySqlClient.MySqlConnection
    Dim Com1 As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' These fields are filled by the header pass of FTampil1 and read later: Purpose sets the
    ''' radio button and whether VAT applies, and blok1 feeds the supervisor lock check.
    ''' </summary>
    Dim strto1, blok1, NoBukti, SUP, SPK, Addr, Ket, Purpose, Jenis As String
    ' The order table FTampil1 reads, and no extra join after it.
    Dim TRPO1 As String = "trpo1", KomDB1 As String = ""
    ''' <summary>
    ''' Set to False as soon as an order row is read.
    ''' </summary>
    Dim oke0Baru As Boolean = True
    Dim tgl As Date
    Dim sLama As Integer
    ''' <summary>
    ''' nPers2 is subtracted from the total. cDT keeps the final amount to pay.
    ''' </summary>
    Dim nPers1, nPers2, cDT As Decimal
    ' The purposes, as BtnSave_Click writes the three choices.
    Dim SPECIAL_ORDER As String = "Tunai", CUSTOM_ORDER As String = "Transfer", MARKET_BASED As String = "Skontro"
    ' VAT: 11% from 1 April 2022, 10% before (as PsimpanHeader).
    Dim PPN_DATE As String = "2022-04-01", PPN_PERCENTAGE As Decimal = 11, PPN_PERCENT As Decimal = 10
    Dim KDSPV As Integer

#Region "FTampil1"
    ''' <summary>
    ''' Declared without a return type, so it returns Object; the value returned is the Boolean
    ''' oke1.
    ''' </summary>
    Function FTampil1(ByVal strtrno As String)
        ' Tools 1 and 2 are disabled and all radios are cleared first, so a failed or empty lookup
        ' shows no earlier order's choice.
        TBarMgr.Tools(1).SharedProps.Enabled = False
        TBarMgr.Tools(2).SharedProps.Enabled = False
        RBtn1.Checked = False
        RBtn2.Checked = False
        RBtn3.Checked = False
        Me.Cursor = Cursors.WaitCursor

        Condb = KPGM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        strto1 = "SELECT tgl,tgl_delivery,no_proo,sup,pembayaran,purpose" & _
                " FROM " & TRPO1 & " So1 " & KomDB1 & _
                " WHERE So1.no_proo=@no_proo " & _
                " ORDER BY left(so1.no_proo,1),right(rtrim(so1.no_proo),length(rtrim(so1.no_proo))-1)+0"
        blok1 = ""

        Dim RdStok As MySql.Data.MySqlClient.MySqlDataReader
        Dim oke1 As Boolean = False
        Try
            Condb.Open()
            Com1 = New MySql.Data.MySqlClient.MySqlCommand(strto1, Condb)
            Com1.Parameters.AddWithValue("@no_proo", strtrno)
            RdStok = Com1.ExecuteReader
            ' Each matching row overwrites the header fields, so the last row read wins.
            While RdStok.Read
                oke1 = True
                oke0Baru = False
                blok1 = "MATERIAL"
                NoBukti = strtrno
                ' The query returns tgl, tgl_delivery, no_proo, sup, pembayaran, purpose; what it
                ' doesn't return reads as a null would; the term box (NUDLama) keeps its value.
                tgl = IIf(IsDBNull(RdStok(0)), Now, RdStok(0))
                tgldel = IIf(IsDBNull(RdStok(1)), Now, RdStok(1))
                SUP = IIf(IsDBNull(RdStok(3)), "", RdStok(3))
                SPK = ""
                Addr = ""
                Ket = ""
                Purpose = IIf(IsDBNull(RdStok(5)), "", RdStok(5))
                Jenis = ""
                nPers1 = 0
                nPers2 = 0

                ' A purpose that matches none of the three leaves every radio button unchecked.
                Select Case Purpose
                    Case SPECIAL_ORDER
                        Me.RBtn1.Checked = True
                    Case CUSTOM_ORDER
                        Me.RBtn2.Checked = True
                    Case MARKET_BASED
                        Me.RBtn3.Checked = True
                End Select

                Me.DtpTgl.Value = tgl
                Me.DtpDel.Value = tgldel
                Me.CBoSup.Text = ""
                Me.CBoAddr.Text = ""
                Me.TBoxKet.Text = Ket
                Me.DtpDel.Value = tgldel
                Me.CBoSup.Text = ""
                CBoJenis.Text = Jenis

                TBoxSPK.Text = SPK

                ' Looks up the code in column 0 of DTSUP, comparing trimmed values, and shows
                ' column 1 of the first match; with no match the box stays empty.
                If SUP.Trim <> "" Then
                    For Each drow As DataRow In DTSUP.Rows
                        If drow(0).ToString.Trim = SUP.Trim Then
                            Me.CBoSup.Text = drow(1)
                            Exit For
                        End If
                    Next
                End If

                Me.CBoAddr.Text = ""
                If Addr.Trim <> "" Then
                    ' Shows column 6 of the first address row whose kode_addr matches.
                    Dim ordersup As DataRow() = DTADDR1.Select("kode_addr='" & Addr.Trim & "'", "kode_addr")
                    For Each drowsup As DataRow In ordersup
                        Me.CBoAddr.Text = drowsup(6)
                        Exit For
                    Next
                End If

                ' This overwrites "MATERIAL" with "", as a null block would (the query returns
                ' none). The last row read decides the supervisor lock below.
                blok1 = ""
            End While
            RdStok.Close()

            ' Reuses the open connection. The first reader was closed above because a MySQL
            ' connection allows only one open reader at a time.
            If oke1 Then
                strto1 = "SELECT tgl,tgl_delivery,no_proo,kid,compo,pembayaran,purpose" & _
                    " FROM " & TRPO1 & " So1 " & KomDB1 & _
                    " WHERE So1.no_proo=@no_proo " & _
                    " ORDER BY left(so1.no_proo,1),right(rtrim(so1.no_proo),length(rtrim(so1.no_proo))-1)+0"
                Com1 = New MySql.Data.MySqlClient.MySqlCommand(strto1, Condb)
                Com1.Parameters.AddWithValue("@no_proo", strtrno)
                RdStok = Com1.ExecuteReader

                ' Cleared so rows from an earlier load don't build up.
                DTPO.Rows.Clear()

                Dim TOT As Decimal
                Dim nPPN As Decimal
                While RdStok.Read
                    Dim newRow As DataRow
                    newRow = DTPO.NewRow
                    newRow(0) = IIf(IsDBNull(RdStok(3)), "", RdStok(3))
                    newRow(1) = IIf(IsDBNull(RdStok(4)), "", RdStok(4))
                    ' Columns 2-5, 7, 8 and 10 keep their defaults: the query doesn't return them.
                    ' Line amount is column 3 times column 5, e.g. 4 × 2,500 = 10,000.
                    newRow(6) = newRow(3) * newRow(5)
                    ' Column 9 is column 6 minus column 8.
                    newRow(9) = newRow(6) - newRow(8)
                    DTPO.Rows.Add(newRow)
                    ' The running total adds column 10 of each row.
                    TOT = TOT + newRow(10)
                End While
                RdStok.Close()

                CEdtTotal.Value = TOT
                CEdtDisc.Value = nPers1
                CEdtDiscA.Value = nPers2
                ' With TOT 10,000 and nPers2 500, the grand total is 9,500.
                CEdtGTotal.Value = TOT - nPers2
                CEdtPPN.Value = 0
                If Purpose = MARKET_BASED Then
                    ' Dates in yyyy-MM-dd form sort the same as text as they do as dates. For
                    ' example, 2022-03-31 gives the 10% rate, while 2022-04-01 gives 9,500 × 11% =
                    ' 1,045.
                    If DtpTgl.Value.ToString("yyyy-MM-dd") >= PPN_DATE Then
                        nPPN = (TOT - nPers2) * (PPN_PERCENTAGE / 100)
                    Else
                        nPPN = (TOT - nPers2) * (PPN_PERCENT / 100)
                    End If
                    CEdtPPN.Value = nPPN
                End If

                ' The amount to pay is the grand total plus VAT, e.g. 9,500 + 1,045 = 10,545.
                CEdtBayar.Value = CEdtGTotal.Value + CEdtPPN.Value
                cDT = CEdtBayar.Value
            End If
        Catch ex As Exception
            ' On any error the function reports failure and shows the message. The connection is
            ' still closed below.
            oke1 = False
            MessageBox.Show("Display Error : " & ex.Message.ToString)
        End Try
        Condb.Close()

        If oke1 Then
            ' When blok1 isn't "MATERIAL" and Ps_ap11 equals KDSPV, tool 1 stays disabled and row
            ' selectors are hidden; otherwise row selectors are shown.
            If blok1 <> "MATERIAL" And Ps_ap11 = KDSPV Then
                TBarMgr.Tools(1).SharedProps.Enabled = False
                GrdPO.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            Else
                GrdPO.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            End If
        End If
        Me.Cursor = Cursors.Default
        Return oke1
    End Function
#End Region
End Class
