Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmSJ
    Inherits Form

    ' The auto-save's state: the open period, the number last generated, the consignment
    ' addresses, the price check, the transaction and generator codes, the table prefix, and
    ' the header as last saved.
    Dim SQL As String
    ''' <summary>
    ''' Reused for each statement PSavedAuto sends. It is replaced before every ExecuteNonQuery.
    ''' </summary>
    Dim Com As MySqlCommand
    Dim PerOpen As String = ""
    ''' <summary>
    ''' While True, a save generates a new number and inserts a header. After a save that sends
    ''' anything, PSavedAuto sets it to False, so later saves take the header-update path.
    ''' </summary>
    Dim dg As Boolean
    ''' <summary>
    ''' The number from the last successful save. While dg is True, a TBoxNo different from this
    ''' value blocks the save with an error on DtpTgl.
    ''' </summary>
    Dim LjuNo As String = ""
    Dim DTSJKonsinyasi As New DataTable
    ''' <summary>
    ''' The most rows PSavedAuto accepts that pass its five-condition count. The 101st such row ends
    ''' the save with message C7 before anything is written.
    ''' </summary>
    Dim NPriceCheck As Integer = 100
    Dim KdTrans As String = "SJ"
    Dim GenCode As String = "SJ"
    Dim DbPre As String = ""
    ''' <summary>
    ''' Header values as of the last save. On an update, each is compared with the current control
    ''' value, and only the fields that differ get a SET clause.
    ''' </summary>
    Dim CekStok As Date
    Dim LplatNo, LKkNo, LKet, LTD, Kkno As String

    ' Hidden lookups: PSavedAuto's SQL pieces, messages and formats, and the grid cells it reads,
    ' are named only. They are read by name from the program's resources; none is shipped, so
    ' each text reads as Nothing and each cell index as 0.
    Private ReadOnly Property A0 As String = My.Resources.ResourceManager.GetString("A0")
    ''' <summary>
    ''' Each initialiser runs once, when the form instance is constructed. A property keeps the
    ''' value it read then for the life of that form.
    ''' </summary>
    Private ReadOnly Property A1 As String = My.Resources.ResourceManager.GetString("A1")
    Private ReadOnly Property A2 As String = My.Resources.ResourceManager.GetString("A2")
    Private ReadOnly Property A3 As String = My.Resources.ResourceManager.GetString("A3")
    Private ReadOnly Property A4 As String = My.Resources.ResourceManager.GetString("A4")
    Private ReadOnly Property A5 As String = My.Resources.ResourceManager.GetString("A5")
    Private ReadOnly Property A6 As String = My.Resources.ResourceManager.GetString("A6")
    Private ReadOnly Property A7 As String = My.Resources.ResourceManager.GetString("A7")
    Private ReadOnly Property A8 As String = My.Resources.ResourceManager.GetString("A8")
    Private ReadOnly Property A10 As String = My.Resources.ResourceManager.GetString("A10")
    Private ReadOnly Property B0 As String = My.Resources.ResourceManager.GetString("B0")
    Private ReadOnly Property B1 As String = My.Resources.ResourceManager.GetString("B1")
    Private ReadOnly Property B2 As String = My.Resources.ResourceManager.GetString("B2")
    Private ReadOnly Property B3 As String = My.Resources.ResourceManager.GetString("B3")
    Private ReadOnly Property B4 As String = My.Resources.ResourceManager.GetString("B4")
    Private ReadOnly Property B5 As String = My.Resources.ResourceManager.GetString("B5")
    Private ReadOnly Property B6 As String = My.Resources.ResourceManager.GetString("B6")
    Private ReadOnly Property B8 As String = My.Resources.ResourceManager.GetString("B8")
    Private ReadOnly Property B9 As String = My.Resources.ResourceManager.GetString("B9")
    Private ReadOnly Property B10 As String = My.Resources.ResourceManager.GetString("B10")
    Private ReadOnly Property B11 As String = My.Resources.ResourceManager.GetString("B11")
    Private ReadOnly Property B12 As String = My.Resources.ResourceManager.GetString("B12")
    Private ReadOnly Property B13 As String = My.Resources.ResourceManager.GetString("B13")
    Private ReadOnly Property B14 As String = My.Resources.ResourceManager.GetString("B14")
    Private ReadOnly Property B15 As String = My.Resources.ResourceManager.GetString("B15")
    Private ReadOnly Property C4 As String = My.Resources.ResourceManager.GetString("C4")
    Private ReadOnly Property C5 As String = My.Resources.ResourceManager.GetString("C5")
    Private ReadOnly Property C6 As String = My.Resources.ResourceManager.GetString("C6")
    Private ReadOnly Property C7 As String = My.Resources.ResourceManager.GetString("C7")
    Private ReadOnly Property C8 As String = My.Resources.ResourceManager.GetString("C8")
    Private ReadOnly Property C9 As String = My.Resources.ResourceManager.GetString("C9")
    Private ReadOnly Property C10 As String = My.Resources.ResourceManager.GetString("C10")
    Private ReadOnly Property C11 As String = My.Resources.ResourceManager.GetString("C11")
    Private ReadOnly Property C12 As String = My.Resources.ResourceManager.GetString("C12")
    Private ReadOnly Property D3 As String = My.Resources.ResourceManager.GetString("D3")
    Private ReadOnly Property D4 As String = My.Resources.ResourceManager.GetString("D4")
    Private ReadOnly Property D5 As String = My.Resources.ResourceManager.GetString("D5")
    Private ReadOnly Property D6 As String = My.Resources.ResourceManager.GetString("D6")
    Private ReadOnly Property D7 As String = My.Resources.ResourceManager.GetString("D7")
    Private ReadOnly Property D8 As String = My.Resources.ResourceManager.GetString("D8")
    Private ReadOnly Property D9 As String = My.Resources.ResourceManager.GetString("D9")
    Private ReadOnly Property D10 As String = My.Resources.ResourceManager.GetString("D10")
    Private ReadOnly Property E1 As String = My.Resources.ResourceManager.GetString("E1")
    Private ReadOnly Property E2 As String = My.Resources.ResourceManager.GetString("E2")
    Private ReadOnly Property E3 As String = My.Resources.ResourceManager.GetString("E3")
    Private ReadOnly Property E4 As String = My.Resources.ResourceManager.GetString("E4")
    Private ReadOnly Property E5 As String = My.Resources.ResourceManager.GetString("E5")
    Private ReadOnly Property E6 As String = My.Resources.ResourceManager.GetString("E6")
    Private ReadOnly Property E7 As String = My.Resources.ResourceManager.GetString("E7")
    Private ReadOnly Property E8 As String = My.Resources.ResourceManager.GetString("E8")
    Private ReadOnly Property E9 As String = My.Resources.ResourceManager.GetString("E9")
    Private ReadOnly Property EC0 As String = My.Resources.ResourceManager.GetString("EC0")
    Private ReadOnly Property EC1 As String = My.Resources.ResourceManager.GetString("EC1")
    Private ReadOnly Property EC2 As String = My.Resources.ResourceManager.GetString("EC2")
    Private ReadOnly Property EC3 As String = My.Resources.ResourceManager.GetString("EC3")
    Private ReadOnly Property F0 As String = My.Resources.ResourceManager.GetString("F0")
    Private ReadOnly Property F1 As String = My.Resources.ResourceManager.GetString("F1")
    Private ReadOnly Property F2 As String = My.Resources.ResourceManager.GetString("F2")
    Private ReadOnly Property F3 As String = My.Resources.ResourceManager.GetString("F3")
    Private ReadOnly Property F4 As String = My.Resources.ResourceManager.GetString("F4")
    Private ReadOnly Property F5 As String = My.Resources.ResourceManager.GetString("F5")
    Private ReadOnly Property F6 As String = My.Resources.ResourceManager.GetString("F6")
    Private ReadOnly Property F7 As String = My.Resources.ResourceManager.GetString("F7")
    Private ReadOnly Property F8 As String = My.Resources.ResourceManager.GetString("F8")
    Private ReadOnly Property F9 As String = My.Resources.ResourceManager.GetString("F9")
    Private ReadOnly Property G0 As String = My.Resources.ResourceManager.GetString("G0")
    Private ReadOnly Property G1 As String = My.Resources.ResourceManager.GetString("G1")
    Private ReadOnly Property G2 As String = My.Resources.ResourceManager.GetString("G2")
    Private ReadOnly Property G3 As String = My.Resources.ResourceManager.GetString("G3")
    Private ReadOnly Property G4 As String = My.Resources.ResourceManager.GetString("G4")
    Private ReadOnly Property G5 As String = My.Resources.ResourceManager.GetString("G5")
    Private ReadOnly Property G6 As String = My.Resources.ResourceManager.GetString("G6")
    Private ReadOnly Property G7 As String = My.Resources.ResourceManager.GetString("G7")
    Private ReadOnly Property Cr1 As String = My.Resources.ResourceManager.GetString("Cr1")
    Private ReadOnly Property x0 As String = My.Resources.ResourceManager.GetString("x0")
    Private ReadOnly Property Z0 As String = My.Resources.ResourceManager.GetString("Z0")
    Private ReadOnly Property t0 As String = My.Resources.ResourceManager.GetString("t0")
    Private ReadOnly Property t1 As String = My.Resources.ResourceManager.GetString("t1")
    Private ReadOnly Property t2 As String = My.Resources.ResourceManager.GetString("t2")
    Private ReadOnly Property t3 As String = My.Resources.ResourceManager.GetString("t3")
    Private ReadOnly Property t4 As String = My.Resources.ResourceManager.GetString("t4")
    Private ReadOnly Property t5 As String = My.Resources.ResourceManager.GetString("t5")
    Private ReadOnly Property t6 As String = My.Resources.ResourceManager.GetString("t6")
    Private ReadOnly Property ty As String = My.Resources.ResourceManager.GetString("ty")
    Private ReadOnly Property tz As String = My.Resources.ResourceManager.GetString("tz")
    Private ReadOnly Property cb0 As String = My.Resources.ResourceManager.GetString("cb0")
    Private ReadOnly Property cb1 As String = My.Resources.ResourceManager.GetString("cb1")
    Private ReadOnly Property cb2 As String = My.Resources.ResourceManager.GetString("cb2")
    Private ReadOnly Property cb3 As String = My.Resources.ResourceManager.GetString("cb3")
    ''' <summary>
    ''' If(..., 0) turns a missing object into 0 before CInt. A resource that exists but cannot
    ''' convert to Integer makes CInt throw while the form is being constructed.
    ''' </summary>
    Private ReadOnly Property P0 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("P0"), 0))
    Private ReadOnly Property P1 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("P1"), 0))
    Private ReadOnly Property P2 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("P2"), 0))
    Private ReadOnly Property P3 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("P3"), 0))
    Private ReadOnly Property P4 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("P4"), 0))
    Private ReadOnly Property P5 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("P5"), 0))
    Private ReadOnly Property P6 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("P6"), 0))
    Private ReadOnly Property P7 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("P7"), 0))
    Private ReadOnly Property Pcd As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pcd"), 0))
    Private ReadOnly Property Pcgr As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pcgr"), 0))
    Private ReadOnly Property Pna As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pna"), 0))
    Private ReadOnly Property Pqty As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pqty"), 0))
    Private ReadOnly Property Pqty0 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pqty0"), 0))
    Private ReadOnly Property Pdd As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pdd"), 0))
    Private ReadOnly Property Pc As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pc"), 0))
    Private ReadOnly Property Pc0 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pc0"), 0))
    Private ReadOnly Property Pc1 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pc1"), 0))
    Private ReadOnly Property Pc2 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pc2"), 0))
    Private ReadOnly Property Pck As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pck"), 0))
    Private ReadOnly Property Pw As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pw"), 0))
    Private ReadOnly Property Pw0 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pw0"), 0))
    Private ReadOnly Property Pw1 As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pw1"), 0))
    Private ReadOnly Property Ph As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Ph"), 0))
    Private ReadOnly Property Pr As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Pr"), 0))
    Private ReadOnly Property Ptbl As Integer = CInt(If(My.Resources.ResourceManager.GetObject("Ptbl"), 0))

    ''' <summary>
    ''' Saves the delivery document in several stages. It checks the period, the header and the
    ''' rows. It gets or parses the document number, writes the header (an insert when new,
    ''' otherwise only the changed fields), then sends all row inserts, row updates and stock
    ''' statements in one command. After that it adjusts stock row by row and snapshots the grid as
    ''' saved. It returns True only if every check passes and no exception occurs. Every early False
    ''' before the connection opens leaves the database untouched.
    ''' </summary>
    Public Function PSavedAuto() As Boolean
        Dim i As Integer
        Dim ii As Integer

        Dim Gagal As Boolean = False
        Dim Cetak As Boolean = False

        ' Commits any cell still being edited, so the checks below see its value.
        GridSJ.UpdateData()
        Dim xTgl, xKtr, xKk, xKd As String
        Dim Trl As New WELTEVIKTra
        Dim TVal As Integer
        Dim TNm As Integer
        Dim Ba As Decimal
        ' The date's period must equal PerOpen. If it does not, the method returns at once,
        ' without running the other checks.
        If Trl.F_Period(DtpTgl.Value) <> PerOpen Then
            Dim xMsg = MessageBox.Show("Periode sudah di Tutup - " & DtpTgl.Value.ToString(t6) & " - cek di Menu Tutup Periode")
            Return False
        Else
            ' The header checks do not stop at the first failure. Each missing field gets its own
            ' ErrProv mark and sets Gagal, so all of them show together.
            If TBoxCO.Text.Trim = "" Then
                ErrProv.SetError(TBoxCO, EC0)
                Gagal = True
            End If
            If TBoxPlat.Text.Trim = "" Then
                ErrProv.SetError(TBoxPlat, EC1)
                Gagal = True
            End If

            If CboAddr.Text.Trim = "" Then
                ErrProv.SetError(CboAddr, EC2)
                Gagal = True
            End If

            If dg = True And TBoxNo.Text.Trim <> LjuNo.Trim Then
                ErrProv.SetError(DtpTgl, EC3)
                Gagal = True
            End If

            ' Fails when DTSJ has no rows, and also when it has rows but no grid row has a
            ' non-empty Pcd cell. Both cases show E9.
            If DTSJ.Rows.Count <= 0 Then
                MessageBox.Show(E9)
                Gagal = True
            Else
                Dim ada As Boolean = False
                For ii = 0 To GridSJ.Rows.Count - 1
                    If GridSJ.Rows(ii).Cells(Pcd).Value <> "" Then
                        ada = True
                        Exit For
                    End If
                Next
                If Not ada Then
                    Dim xx = MessageBox.Show(E9)
                    Gagal = True
                End If
            End If

            If Gagal Then
                Return False
            End If

            ' A TBoxCO that does not parse leaves TVal at 0. "0042" gives 42, while "A12" gives 0.
            ' TVal is then used in the stock statements and the closing statement.
            TVal = 0
            Try
                TVal = Integer.Parse(TBoxCO.Text)
            Catch ex As Exception
            End Try
            SQL = ""
            xTgl = DtpTgl.Value.ToString(t1)
            xKk = ""
            xKd = ""
            ' Only the first row of the sorted selection is used. When no address row matches, xKd
            ' and xKk stay empty strings.
            For Each dr As DataRow In DTSJKonsinyasi.Select(t4 & CboAddr.Text.Trim & t3, t0)
                xKd = dr(ty)
                xKk = dr(tz)
                Exit For
            Next

            ' Checks each coded row against the product catalogue and stock. The first failing row
            ' shows a message and returns False before the connection opens.
            TNm = 0
            For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In GridSJ.Rows
                If r.Cells(Pcd).Value <> "" Then
                    ' An empty ID from FTampilProduk means the code is not in the product
                    ' catalogue, and the save ends here.
                    If FTampilProduk(r.Cells(Pcd).Value, t2).Trim = "" Then
                        Dim tnya = MessageBox.Show(A0 & r.Cells(P0).Text & A1)
                        Return False
                    End If
                    If r.Cells(P1).Value = A2 Then
                        ' VB names are case-insensitive, so a2 and a1 are the A2 and A1 resource
                        ' properties.
                        If r.Cells(P7).Value = a2 And r.Cells(P0).Value = a1 Then
                            If r.Cells(P0).Text <> r.Cells(P0).Text Or r.Cells(P1).Text <> r.Cells(P1).Text _
                                Or r.Cells(P2).Text <> r.Cells(P2).Text Or r.Cells(Pcd).Value <> r.Cells(Pcd).Value Then
                                Ba = Trl.F_stok(r.Cells(P0).Text, r.Cells(P1).Text, r.Cells(P2).Text, r.Cells(P3).Text, r.Cells(Pcgr).Value)
                                If r.Cells(Pcgr).Value > Ba Then
                                    If r.Cells(P0).Text <> r.Cells(P0).Text _
                                        Or r.Cells(Pcd).Value <> r.Cells(Pcd).Value Then
                                        Dim xz = MessageBox.Show(A3 & r.Cells(Pna).Text.Trim & A4 & Format(Ba, t5))
                                        Return False
                                    ElseIf r.Cells(P1).Text <> r.Cells(P1).Text Then
                                        MessageBox.Show(A5 & r.Cells(Pna).Text.Trim & A4 & Format(Ba, t5))
                                        Return False
                                    ElseIf r.Cells(P2).Text <> r.Cells(P2).Text Then
                                        MessageBox.Show(A6 & r.Cells(Pna).Text.Trim & A4 & Format(Ba, t5))
                                        Return False
                                    End If
                                End If
                            End If
                            ' Only the excess of Pcgr over Pqty is compared with the stock Ba. For
                            ' example, Pcgr 12, Pqty 10 and Ba 1 give 2 > 1, so the save fails,
                            ' and the message shows 12 + 1 = 13.
                            If r.Cells(Pcgr).Value > r.Cells(Pqty).Value Then
                                Ba = Trl.F_stok(r.Cells(P0).Text, r.Cells(P1).Text, r.Cells(P2).Text, r.Cells(P3).Text, r.Cells(Pcgr).Value)
                                If r.Cells(Pcgr).Value - r.Cells(Pqty).Value > Ba Then
                                    Dim xs = MessageBox.Show(A7 & r.Cells(Pna).Text.Trim & A8 & Format(r.Cells(Pcgr).Value + Ba, t5))
                                    Return False
                                End If
                            End If
                        End If
                    ElseIf r.Cells(P1).Value = B0 Then
                        ' In the B0 case the whole Pcgr is compared with Ba. For example, Pcgr 5
                        ' against Ba 3 ends the save.
                        Ba = Trl.F_stok(r.Cells(P0).Text, r.Cells(P1).Text, r.Cells(P2).Text, r.Cells(P3).Text, r.Cells(Pcgr).Value)
                        If r.Cells(Pcgr).Value > Ba Then
                            MessageBox.Show(A7 & r.Cells(Pna).Text.Trim & A8 & Format(Ba, t5))
                            Return False
                        End If
                    End If
                End If
                ' A row counts toward the limit only if it has a code, a quantity above zero, a
                ' Pcgr above zero, and non-empty P1 and P2 text.
                If r.Cells(Pcd).Value <> "" And r.Cells(Pqty).Value > 0 And r.Cells(Pcgr).Value > 0 _
                    And r.Cells(P1).Text.Trim <> "" And r.Cells(P2).Text.Trim <> "" Then
                    TNm += 1
                    If TNm > NPriceCheck Then
                        Dim x = MessageBox.Show(C7)
                        Return False
                    End If
                End If
            Next
            ' Every return after this point resets the cursor and closes Con first.
            Me.Cursor = Cursors.WaitCursor
            Try
                Con.Open()
                If dg Then
                    ' On a new document the number comes from F_Generate. A result of 0 ends the
                    ' save without writing anything.
                    i = Trl.F_Generate(KdTrans, GenCode)
                    If i = 0 Then
                        Dim xy = MessageBox.Show(A10)
                        Con.Close()
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                Else
                    ' On an existing document the number is parsed from TBoxNo. Text that does not
                    ' parse throws, and the Catch at the end reports it and returns False.
                    i = Integer.Parse(TBoxNo.Text)
                End If

                SQL = ""
                If dg Then
                    SQL = B1
                    ' User-entered text passes through Esc before it is concatenated. Dates,
                    ' numbers and resource pieces are inserted as they are.
                    SQL = SQL & B2 & SvrDB_ & B3 & DbPre & B4 & KdTrans & B5 & i & B6 &
                        xTgl & B5 & TVal & B6 &
                        Esc(xKk) & B4 & Esc(xKd) & B4 &
                        Esc(TBoxPlat.Text) & B4 &
                        Esc(TBoxKet.Text) & B4 &
                        cb0 & B5 &
                        cb1 & Cr1 &
                        cb2 & Cr1 &
                        cb3 & x0
                Else
                    ' Each header field that changed since the last save adds one clause. The
                    ' first clause uses its own prefix (B8, B10, B12, B14, C4), and later ones use
                    ' the joining prefix (B9, B11, B13, B15, C5). For example, if only the plate
                    ' and the note changed, the result is B10 & plate & t3 followed by B15 & note
                    ' & t3.
                    If DtpTgl.Value.ToString(t1) <> CekStok.ToString(t1) Then
                        If SQL.Trim = "" Then
                            SQL = B8 & xTgl & t3
                        Else
                            SQL = SQL & B9 & xTgl & t3
                        End If
                    End If
                    If TBoxPlat.Text <> LplatNo Then
                        If SQL.Trim = "" Then
                            SQL = B10 & Esc(TBoxPlat.Text) & t3
                        Else
                            SQL = SQL & B11 & Esc(TBoxPlat.Text) & t3
                        End If
                    End If
                    If xKd <> LKkNo Then
                        If SQL.Trim = "" Then
                            SQL = B12 & Esc(xKd) & t3
                        Else
                            SQL = SQL & B13 & Esc(xKd) & t3
                        End If
                    End If
                    If TBoxKet.Text <> LKet Then
                        If SQL.Trim = "" Then
                            SQL = B14 & Esc(TBoxKet.Text) & t3
                        Else
                            SQL = SQL & B15 & Esc(TBoxKet.Text) & t3
                        End If
                    End If
                    If cb3 <> LTD Then
                        If SQL.Trim = "" Then
                            SQL = C4 & cb3
                        Else
                            SQL = SQL & C5 & cb3
                        End If
                    End If
                    ' The clauses are wrapped into one statement keyed by KdTrans and the number
                    ' i. When nothing changed, SQL stays empty and no header statement is sent.
                    If SQL.Trim <> "" Then
                        SQL = C6 & SvrDB_ & C8 & DbPre & B5 & SQL
                        SQL = C9 & SQL & C10 & KdTrans & C11 & i & C12
                    End If
                End If
                If SQL <> "" Then
                    ' Cetak records that something was written. It later decides whether the
                    ' remembered header values and dg are updated.
                    Cetak = True
                    Com = New MySqlCommand(SQL, Con)
                    Dim id2 = Com.ExecuteNonQuery
                End If

                Dim SQL1 As String = ""
                Dim SQL2 As String = ""
                Dim xKdBrg, xKgs, xGrd, xHg, xPtA, xUrg, xThk, xQRemark, Pdp As String
                Dim SQLStok As String = ""
                Dim xQtA, xHgA, xSHA, xQHRate As Decimal
                Dim iKondisi, iAddr, iTbl As Short
                ' Each row's cells are read into locals, with text escaped. A row is written only
                ' if it has a code, quantity and Pcgr above zero, non-empty P2 and P3 text, and a
                ' Pc2 of 0.
                For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In GridSJ.Rows
                    xKdBrg = Esc(r.Cells(P0).Value)
                    xGrd = Esc(r.Cells(P1).Text)
                    xKtr = Esc(r.Cells(Pdd).Text)
                    xQtA = r.Cells(Pqty).Value
                    xHgA = r.Cells(Pcgr).Value
                    xKgs = Esc(r.Cells(P2).Text)
                    xHg = Esc(r.Cells(P3).Text)
                    iAddr = r.Cells(Pc0).Value
                    iKondisi = r.Cells(Pck).Value
                    iTbl = r.Cells(Pw0).Value
                    xSHA = r.Cells(Pw).Value
                    xPtA = Esc(r.Cells(P5).Text)
                    xUrg = Esc(r.Cells(Pc).Text)
                    xThk = Esc(r.Cells(Ptbl).Text)
                    xQRemark = Esc(r.Cells(P6).Text)
                    Pdp = Esc(r.Cells(Pr).Text)
                    xQHRate = r.Cells(Pqty0).Value
                    If xKdBrg.Trim <> "" And xQtA > 0 And xHgA > 0 _
                        And xKgs.Trim <> "" And xHg.Trim <> "" And r.Cells(Pc2).Value = 0 Then
                        SQL = ""
                        ' A Pc0 of 1 takes this branch even when Pck is also 1. All such rows join
                        ' one multi-row insert: the first piece starts with B2 and later pieces
                        ' start with D4.
                        If iAddr = 1 Then
                            If SQL1 = "" Then
                                ' Decimals are formatted with InvariantCulture, so 2.5 stays "2.5"
                                ' in the SQL text whatever the Windows locale.
                                SQL1 = B2 & SvrDB_ & B3 & DbPre & B4 & KdTrans & B4 & i & B4 & xKtr & B4 & xKdBrg & B4 & xGrd & B5 &
                                    xQtA.ToString(System.Globalization.CultureInfo.InvariantCulture) & B6 & xKgs & B5 & xHgA.ToString(System.Globalization.CultureInfo.InvariantCulture) & B6 & xHg & B5 & xSHA.ToString(System.Globalization.CultureInfo.InvariantCulture) & Cr1 &
                                    r.Cells(Ph).Value & Cr1 & r.Cells(Pw1).Value & Cr1 & r.Cells(Pc1).Value & B6 &
                                    xPtA & B4 & xUrg & B4 & xThk & B4 & xQRemark & B4 & Pdp & B5 &
                                    xQHRate.ToString(System.Globalization.CultureInfo.InvariantCulture) & Cr1 & iTbl & Cr1 & r.Cells(P7).Value & D3
                            Else
                                SQL1 = SQL1 & D4 & SvrDB_ & B3 & DbPre & B4 & KdTrans & B4 & i & B4 & xKtr & B4 & xKdBrg & B4 & xGrd & B5 &
                                    xQtA.ToString(System.Globalization.CultureInfo.InvariantCulture) & B6 & xKgs & B5 & xHgA.ToString(System.Globalization.CultureInfo.InvariantCulture) & B6 & xHg & B5 & xSHA.ToString(System.Globalization.CultureInfo.InvariantCulture) & Cr1 &
                                    r.Cells(Ph).Value & Cr1 & r.Cells(Pw1).Value & Cr1 & r.Cells(Pc1).Value & B6 &
                                    xPtA & B4 & xUrg & B4 & xThk & B4 & xQRemark & B4 & Pdp & B5 &
                                    xQHRate.ToString(System.Globalization.CultureInfo.InvariantCulture) & Cr1 & iTbl & Cr1 & r.Cells(P7).Value & D3
                            End If
                            ' An inserted row adds a stock statement for its full quantity.
                            SQLStok = SQLStok & D5 & SvrDB_ & D6 & DbPre & D7 & xQtA.ToString(System.Globalization.CultureInfo.InvariantCulture) & D8 & KdTrans & C11 & TVal & D9 &
                                xKdBrg & D10
                        ElseIf iKondisi = 1 Then
                            ' A Pck of 1 with a Pc0 other than 1 builds one update per row. These
                            ' updates are joined with G1 into SQL2.
                            SQL = C6 & SvrDB_ & C8 & DbPre & E1 & xKtr & E2 & xKdBrg & E3 & xGrd & E4 & xQtA.ToString(System.Globalization.CultureInfo.InvariantCulture) & E5 &
                                xKgs & E6 & xHgA.ToString(System.Globalization.CultureInfo.InvariantCulture) & E7 & xHg & E8 & xSHA.ToString(System.Globalization.CultureInfo.InvariantCulture) & F0 &
                                r.Cells(Ph).Value & F1 & r.Cells(Pw1).Value & F2 & r.Cells(Pc1).Value & F3 &
                                xPtA & F4 & xUrg & F5 & xThk & F6 & xQRemark & F7 & Pdp & F8 & xQHRate.ToString(System.Globalization.CultureInfo.InvariantCulture) & F9 &
                                r.Cells(P7).Value
                            SQL = G0 & SQL & C10 & KdTrans & C11 & i & D9 & iTbl & D10
                            If SQL2 = "" Then
                                SQL2 = SQL
                            Else
                                SQL2 = SQL2 & G1 & SQL
                            End If
                            ' Only the difference from the stored P4 goes into the stock
                            ' statement. For example, P4 3 and a new Pqty of 5 give 2. No
                            ' statement is added when the two are equal.
                            If r.Cells(Pqty).Value <> r.Cells(P4).Value Then
                                SQLStok = SQLStok & D5 & SvrDB_ & D6 & DbPre & D7 & Convert.ToString(xQtA - r.Cells(P4).Value, System.Globalization.CultureInfo.InvariantCulture) & D8 &
                                    KdTrans & C11 & TVal & D9 & xKdBrg & D10
                            End If
                        End If
                    End If
                Next
                If SQL1 <> "" Then
                    SQL1 = G2 & SQL1 & G3
                End If
                ' Everything goes in one ExecuteNonQuery, in this order: the row updates, the
                ' wrapped insert, the stock statements, then the closing piece with KdTrans and
                ' TVal. When no row qualified, nothing is sent.
                If SQL1 <> "" Or SQL2 <> "" Then
                    Cetak = True
                    SQL1 = SQL2 & G4 & SQL1 & G4 & SQLStok
                    SQL1 = SQL1 & G5 & KdTrans & G6 & TVal & G7
                    Com = New MySqlCommand(SQL1, Con)
                    Com.ExecuteNonQuery()
                End If

                ' This loop runs only after the statements above succeeded, because an exception
                ' jumps to the Catch first. Its row test is looser than the writing loop's: only a
                ' P0 text and a quantity above zero are needed.
                For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In GridSJ.Rows
                    If r.Cells(P0).Text.Trim <> "" And r.Cells(Pqty).Value > 0 Then
                        ' StokUpd takes the quantity off for new rows with Pc2 of 0. For changed
                        ' rows it adds the stored P4 back when Pc2 is 1, and it takes the current
                        ' quantity off when Pc2 is 0.
                        If r.Cells(Pc0).Value = 1 Then
                            If r.Cells(Pc2).Value = 0 Then
                                Trl.StokUpd(KdTrans, r.Cells(P0).Text, r.Cells(P1).Text, r.Cells(P2).Text, r.Cells(P3).Text, r.Cells(Pcgr).Value,
                                            -r.Cells(Pqty).Value)
                            End If
                        ElseIf r.Cells(Pck).Value = 1 Then
                            If r.Cells(Pc2).Value = 1 Then
                                Trl.StokUpd(KdTrans, r.Cells(P0).Text, r.Cells(P1).Text, r.Cells(P2).Text, r.Cells(P3).Text, r.Cells(Pcgr).Value,
                                            r.Cells(P4).Value)
                            End If
                            If r.Cells(Pc2).Value = 0 Then
                                Trl.StokUpd(KdTrans, r.Cells(P0).Text, r.Cells(P1).Text, r.Cells(P2).Text, r.Cells(P3).Text, r.Cells(Pcgr).Value,
                                            -r.Cells(Pqty).Value)
                            End If
                        End If
                        ' The flags are cleared and each Value is reset from its Text. The row now
                        ' reads as saved, so the next save skips it unless it is edited again, and
                        ' P4 carries this quantity as the base for the next difference.
                        r.Cells(Pc0).Value = 0
                        r.Cells(Pck).Value = 0
                        r.Cells(P0).Value = r.Cells(P0).Text
                        r.Cells(P1).Value = r.Cells(P1).Text
                        r.Cells(Pc1).Value = r.Cells(Pc2).Value
                        r.Cells(P4).Value = r.Cells(Pqty).Value
                        r.Cells(P2).Value = r.Cells(P2).Text
                        r.Cells(P3).Value = r.Cells(P3).Text
                        r.Cells(Pdd).Value = r.Cells(Pdd).Text
                        r.Cells(Pcd).Value = r.Cells(Pcd).Text
                        r.Cells(P5).Value = r.Cells(P5).Text
                        r.Cells(Pc).Value = r.Cells(Pc).Text
                        r.Cells(P6).Value = r.Cells(P6).Text
                        r.Cells(Ptbl).Value = r.Cells(Ptbl).Text
                        r.Cells(Pw0).Value = r.Cells(Pw0).Text
                        r.Cells(Pr).Value = r.Cells(Pr).Text
                        Try
                            With r.Cells(Pc1)
                                .Value += r.Cells(Pc1).Value - r.Cells(Pc1).Value
                                r.Cells(Pqty0).Value = r.Cells(Pc1).Value * r.Cells(Pqty0).Value
                            End With
                        Catch ex As Exception
                        End Try
                    End If
                Next

                GridSJ.UpdateData()

                ' The remembered header values are updated only when something was written. The
                ' next save then compares against them and runs in update mode.
                If Cetak Then
                    dg = False
                    TBoxNo.Text = i
                    LjuNo = i
                    CekStok = DtpTgl.Value
                    LKet = TBoxKet.Text
                    Kkno = TBoxCO.Text
                    LplatNo = TBoxPlat.Text
                End If

            Catch ex As Exception
                ' The error is reported and False is returned. Statements already run by
                ' ExecuteNonQuery are not undone here.
                Dim ss = MessageBox.Show(Z0 & ex.Message.ToString)
                Con.Close()
                Me.Cursor = Cursors.Default
                Return False
            End Try
            Con.Close()
            Me.Cursor = Cursors.Default
            ' FCheckTotal runs after the connection is closed, with the saved number. It does not
            ' affect the True result.
            If i > 0 Then
                FCheckTotal(i)
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Nothing comes back unchanged. Other text has quotes and backslashes escaped by
    ''' MySqlHelper.EscapeString, so O'Neil becomes O\'Neil. The surrounding quotes must still come
    ''' from the SQL pieces.
    ''' </summary>
    Private Shared Function Esc(ByVal s As String) As String
        If s Is Nothing Then Return s
        Return MySqlHelper.EscapeString(s)
    End Function

End Class
