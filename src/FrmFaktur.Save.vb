Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data
Imports Infragistics.Win.UltraWinGrid
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmFaktur
    ' The save's connection, command and text, its state (new invoice, loaded number, kind,
    ' customer, consignment) and the values loaded last, which an edit is compared with.
    Dim CNn As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    ''' <summary>
    ''' Each statement group of a save gets a new command on CNn. The group is the header delete,
    ''' the stock return, the header insert or update, or the line batch.
    ''' </summary>
    Dim CmN As MySqlCommand
    Dim vcSq As String
    ''' <summary>
    ''' When True, SimpanA takes a number from F_Generate and inserts a header. When False, it
    ''' parses the number typed in TBoxNo and updates only the header columns that changed.
    ''' </summary>
    Dim vbBaru As Boolean = True
    ''' <summary>
    ''' vcJenisFak goes to F_Generate along with HKn.Kode. On a new invoice, vcNo must equal the
    ''' typed number. vcKdCus and vcNmCus are written to a new header as kdcus and nmcus.
    ''' </summary>
    Dim vcNo As String = "", vcJenisFak As String = "FJ", vcKdCus As String = "", vcNmCus As String = ""
    Dim viKons As Integer
    ''' <summary>
    ''' These hold the header values last loaded. An update compares the form with them and writes
    ''' only differing columns, so they must be refreshed whenever an invoice is loaded.
    ''' </summary>
    Dim visimpanTgl As Date, visimpanCD, visimpanCdA, visimpanByr As Decimal, visimpanKons As Integer, visimpanKT As String = ""

    ' The pieces the save's SQL is built from: quotes, column prefix, date format, the row's
    ' kind, user and time, statement heads, the delete mode, column names and messages.
    Const HChr As String = "'", HChr2 As String = "'", HQB As String = "", HF3 As String = "yyyy-MM-dd"
    ''' <summary>
    ''' Kode is the kode value in every insert and WHERE clause here. Tgl reads Now on each access,
    ''' so the stamps within one save can differ by a second or more.
    ''' </summary>
    Private Class HKn
        Public Const Kode As String = "FJ"
        Public Shared ReadOnly Property User As String
            Get
                Return Ps_ID
            End Get
        End Property
        Public Shared ReadOnly Property Tgl As String
            Get
                Return Now.ToString("yyyy-MM-dd HH:mm:ss")
            End Get
        End Property
    End Class
    Private Class HQu
        ''' <summary>
        ''' Sisip_Akhir closes the multi-row line insert, which is built last.
        ''' </summary>
        Public Const Ubah_Awal As String = "UPDATE ", Sisip_Awal As String = "INSERT INTO ", Sisip_Akhir As String = ";"
    End Class
    Private Class HOp
        ''' <summary>
        ''' The delete button passes this exact text as tJenis. Any other value, including the save
        ''' button's empty string, takes the save path.
        ''' </summary>
        Public Const Ubah As String = "Delete"
    End Class
    Private Class HInfo
        ''' <summary>
        ''' k_custid and k_faktur are DTFak column names. They are used as the filter and sort of
        ''' the Select that picks the reference number.
        ''' </summary>
        Public Const k_custid As String = "Konsumen", k_faktur As String = "Kp"
        Public Const b_None As String = "Data barang belum diisi", a_NoError As String = "Nomor transaksi gagal dibuat", a_Head As String = "Gagal simpan data, "
    End Class
    Private Class HPeriod
        ''' <summary>
        ''' F_Get is the value F_Period must return for the date to count as inside the active
        ''' period. Any other value stops the save.
        ''' </summary>
        Public Const F_Get As String = "", F_LGet As String = "Tanggal ", F_LInfo As String = " diluar periode yang aktif", F_NoFak As String = "Nomor faktur tidak sesuai periode"
    End Class

    ''' <summary>
    ''' tJenis chooses between saving and deleting the invoice shown. Early exits leave the form
    ''' untouched: a period error, failed validation on a save, or a failed number generation. Every
    ''' other path, including a caught database error, ends in PClear.
    ''' </summary>
    Private Sub SimpanA(ByVal tJenis As String)
        Me.Cursor = Cursors.WaitCursor
        Dim ADA As Boolean = False
        ' Pending cell edits are committed first, so the checks below and the SQL built from
        ' GridFak and DTFak see the cell still being edited.
        GridFak.UpdateData()
        Dim vcPer As String
        Dim vcNoGen As String
        Dim CClass As New WELTEVIKTra
        Dim viNo As Integer
        ' This runs before any validation or connection. An out-of-period date only shows the
        ' message and leaves all data as it is.
        If CClass.F_Period(DtpTgl.Value) <> HPeriod.F_Get Then
            Dim DR As DialogResult = MessageBox.Show(HPeriod.F_LGet & DtpTgl.Value.ToString & HPeriod.F_LInfo)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        vcNoGen = ""
        Dim xRds As DataRow()
        ' Quotes in the combo text are doubled so the filter expression stays valid. Rows are
        ' sorted by k_faktur ascending.
        xRds = DTFak.Select(
                             HQB & HInfo.k_custid & " = '" & CboCus.Text.Trim.Replace("'", "''") & "'", HInfo.k_faktur & " ASC")
        ' Only the first match is taken. With Kp values "B" and "A" for the customer, vcNoGen
        ' becomes "A". With no match it stays empty.
        For j = 0 To xRds.Length - 1
            vcNoGen = xRds(j).Item(HInfo.k_faktur)
            Exit For
        Next
        ' ToString(False, False) drops prompt and literal characters, so only the typed digits are
        ' compared with vcNo. A mismatch flags the date field.
        If vbBaru = True And (TBoxNo.MaskedTextProvider.ToString(False, False).Trim <> vcNo.Trim) Then
            ErrProv.SetError(DtpTgl, HPeriod.F_NoFak)
            ADA = True
        End If

        ' Line checks apply only to saves. A delete goes ahead even when the grid is empty or has
        ' bad lines.
        If tJenis <> HOp.Ubah Then
            If DTFak.Rows.Count <= 0 Then
                Dim DR As DialogResult = MessageBox.Show(HInfo.b_None)
                ADA = True
            Else
                Dim vbAda As Boolean = False
                For j = 0 To GridFak.Rows.Count - 1
                    ' A line fails when qty is 0, or when viewnet and mt are both 0. So qty 5 with
                    ' viewnet 0 and mt 0 fails, while qty 5 with viewnet 0 and mt 1 passes.
                    If GridFak.Rows(j).Cells("qty").Value = 0 Or (GridFak.Rows(j).Cells("viewnet").Value = 0 And GridFak.Rows(j).Cells("mt").Value = 0) Then
                        vbAda = True
                        Exit For
                    End If
                Next
                If vbAda = True Then
                    Dim DR As DialogResult = MessageBox.Show(HInfo.b_None)
                    ADA = True
                End If
            End If
        End If
        ' ADA stops only a save. On a delete, the number mismatch above shows its error mark but
        ' the delete still runs.
        If ADA = True And tJenis <> HOp.Ubah Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim vcDiscZ As Decimal
        Dim vcDiscA As Decimal
        Dim vcByr As Decimal
        ' These values are read once, before the connection opens. The insert uses them, and vcByr
        ' is the value compared for the rph column.
        vcDiscZ = CEdtDisc.Value
        vcDiscA = CEdtDiscA.Value
        vcByr = CEdtBayar.Value

        vcSq = ""
        ' The invoice date is stored as day only in yyyy-MM-dd form. So 5 March at 14:30 is
        ' written as 2024-03-05-style text with no time part.
        vcPer = Me.DtpTgl.Value.ToString(HF3)

        Try
            ' The connection is closed at the end whatever happens inside the Try. The
            ' number-failure exit closes it itself before returning.
            CNn.Open()

            If vbBaru Then
                viNo = CClass.F_Generate(HKn.Kode, vcJenisFak)

                ' A result of 0 means no number could be made. The save stops before any statement
                ' runs, and the form keeps its data.
                If viNo = 0 Then
                    Dim DR As DialogResult = MessageBox.Show(HInfo.a_NoError)
                    CNn.Close()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                ' A non-numeric number box throws here. The Catch then shows the failure message,
                ' and the form is still cleared afterwards.
                viNo = Integer.Parse(Me.TBoxNo.Text)
            End If
            vcSq = ""

            If tJenis = HOp.Ubah Then
                ' Lines in ks011 are deleted before the header in ks01, both in one command, keyed
                ' by kode and nomor.
                vcSq = "DELETE FROM ks011 WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND nomor=" & HChr & viNo & HChr2 & ";"
                vcSq = vcSq & "DELETE FROM ks01 WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND nomor=" & HChr & viNo & HChr2 & ";"

                CmN = New MySqlCommand(vcSq, CNn)
                Dim baru = CmN.ExecuteNonQuery()
                vcSq = ""

                ' Stock is given back only for lines with viewnet above 0. A line with qty 3 adds
                ' 3 to its item's st13 and st14 rows.
                For Each baris As UltraGridRow In GridFak.Rows
                    If baris.Cells("viewnet").Value > 0 Then
                        vcSq = vcSq &
                        HQu.Ubah_Awal & "st13 SET uidubah=" & HChr & HKn.User & HChr2 & ",tglubah=" & HChr & HKn.Tgl & HChr2 &
                        ",qty=qty+" & baris.Cells("qty").Value &
                        " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND s0=" & HChr &
                        MySqlHelper.EscapeString(Convert.ToString(baris.Cells("idbrg").Value)) & HChr2 & ";"
                        vcSq = vcSq &
                        HQu.Ubah_Awal & "st14 SET uidubah=" & HChr & HKn.User & HChr2 & ",tglubah=" & HChr & HKn.Tgl & HChr2 &
                        ",qty=qty+" & baris.Cells("qty").Value &
                        " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND s0=" & HChr &
                        MySqlHelper.EscapeString(Convert.ToString(baris.Cells("idbrg").Value)) & HChr2 & ";"
                    End If
                Next

                ' Without a qualifying line, no stock command is sent.
                If vcSq <> "" Then
                    CmN = New MySqlCommand(vcSq, CNn)
                    Dim baru2 = CmN.ExecuteNonQuery()
                End If

            Else
                vcSq = ""
                If vbBaru Then
                    ' Decimals use the invariant culture, so 1250.5 is written with a dot whatever
                    ' the Windows locale.
                    vcSq = HQu.Sisip_Awal & "ks01(uidbuat,tglbuat,kode,nomor,tgl,nobukti,ket,kdcus,nmcus,diskon,diskona,rph,kons)values"
                    vcSq = vcSq & "(" &
                    HChr & HKn.User & HChr2 & "," &
                    HChr & HKn.Tgl & HChr2 & "," &
                    HChr & HKn.Kode & HChr2 & "," & viNo & "," &
                    HChr & vcPer & HChr2 & "," &
                    HChr & MySqlHelper.EscapeString(vcNoGen) & HChr2 & "," &
                    HChr & MySqlHelper.EscapeString(Me.TBoxKet.Text) & HChr2 & "," &
                    HChr & MySqlHelper.EscapeString(vcKdCus) & HChr2 & "," &
                    HChr & MySqlHelper.EscapeString(vcNmCus) & HChr2 & "," &
                    vcDiscZ.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & vcDiscA.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & vcByr.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & viKons & ")"
                Else
                    ' Dates are compared by day only, so changing just the time does not add tgl
                    ' to the update.
                    If DtpTgl.Value.ToString(HF3) <> visimpanTgl.ToString(HF3) Then
                        If vcSq.Trim = "" Then
                            ' Each changed column is appended with a leading comma once vcSq
                            ' already has text. If only diskon and ket change, the list is diskon
                            ' then ket.
                            vcSq = HQB & "tgl=" & HChr & vcPer & HChr2
                        Else
                            vcSq = vcSq & "," & HQB & "tgl=" & HChr & vcPer & HChr2
                        End If
                    End If
                    If CEdtDisc.Value <> visimpanCD Then
                        If vcSq.Trim = "" Then
                            vcSq = HQB & "diskon=" & HChr & CEdtDisc.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & HChr2
                        Else
                            vcSq = vcSq & "," & HQB & "diskon=" & HChr & CEdtDisc.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & HChr2
                        End If
                    End If
                    If CEdtDiscA.Value <> visimpanCdA Then
                        If vcSq.Trim = "" Then
                            vcSq = HQB & "diskona=" & HChr & CEdtDiscA.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & HChr2
                        Else
                            vcSq = vcSq & "," & HQB & "diskona=" & HChr & CEdtDiscA.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & HChr2
                        End If
                    End If
                    If vcByr <> visimpanByr Then
                        If vcSq.Trim = "" Then
                            vcSq = HQB & "rph=" & HChr & vcByr.ToString(System.Globalization.CultureInfo.InvariantCulture) & HChr2
                        Else
                            vcSq = vcSq & "," & HQB & "rph=" & HChr & vcByr.ToString(System.Globalization.CultureInfo.InvariantCulture) & HChr2
                        End If
                    End If

                    If viKons <> visimpanKons Then
                        If vcSq.Trim = "" Then
                            ' kons is an integer, so it is written without quotes.
                            vcSq = HQB & "kons=" & viKons
                        Else
                            vcSq = vcSq & "," & HQB & "kons=" & viKons
                        End If
                    End If

                    If Me.TBoxKet.Text <> visimpanKT Then
                        If vcSq.Trim = "" Then
                            vcSq = HQB & "ket=" & HChr & MySqlHelper.EscapeString(Me.TBoxKet.Text) & HChr2
                        Else
                            vcSq = vcSq & "," & HQB & "ket=" & HChr & MySqlHelper.EscapeString(Me.TBoxKet.Text) & HChr2
                        End If
                    End If

                    If vcSq.Trim <> "" Then
                        ' User and time stamps are put in front only when some column changed. An
                        ' unchanged header sends no statement at all.
                        vcSq = HQB & "uidubah=" & HChr & HKn.User & HChr2 & "," & HQB & "tglubah=" & HChr & HKn.Tgl & HChr2 & "," & vcSq
                        vcSq = HQu.Ubah_Awal & "ks01 SET " & vcSq & " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND nomor=" & HChr & viNo & HChr2
                    End If
                End If

                If vcSq <> "" Then
                    CmN = New MySqlCommand(vcSq, CNn)
                    ' The header is written in its own command, before the line batch. A failure
                    ' in the lines leaves this header change in place.
                    Dim baru = CmN.ExecuteNonQuery()
                End If

                ' vcIt gathers value tuples for a single multi-row insert. vcTgl2 gathers per-line
                ' deletes and updates, and vcStok gathers the stock adjustments.
                Dim vcIt As String = ""
                Dim vcTgl2 As String = ""
                Dim vcTgll As String = ""
                Dim vcTgp As String = ""
                Dim vcStok As String = ""

                vcTgl2 = ""
                vcTgll = ""
                vcTgp = ""
                Dim iKons As Int16

                Dim iMt As Int16
                For Each baris As UltraGridRow In GridFak.Rows

                    iKons = baris.Cells("kons").Value
                    iMt = baris.Cells("mt").Value
                    vcTgll = ""
                    vcTgp = ""
                    ' A null or unconvertible tglp or tglt leaves the text empty. That line then
                    ' gets SQL NULL for the column.
                    Try
                        If Not IsDBNull(baris.Cells("tglp").Value) Then

                            Dim vdT As Date = baris.Cells("tglp").Value
                            vcTgll = vdT.ToString(HF3)

                        End If
                    Catch ex As Exception

                    End Try
                    Try
                        If Not IsDBNull(baris.Cells("tglt").Value) Then

                            Dim vdT As Date = baris.Cells("tglt").Value
                            vcTgp = vdT.ToString(HF3)

                        End If
                    Catch ex As Exception

                    End Try
                    ' Only lines with viewnet above 0 produce any statement. Others are neither
                    ' inserted, changed nor deducted.
                    If baris.Cells("viewnet").Value > 0 Then
                        vcSq = ""
                        ' A line with kons 0 is inserted as a new line, and its qty is taken from
                        ' stock. Qty 4 gives qty=qty-4 on both st13 and st14.
                        If iKons = 0 Then
                            If vcIt = "" Then
                                vcIt = "(" & HChr & HKn.User & HChr2 & "," & HChr & HKn.Tgl & HChr2 & "," &
                              HChr & HKn.Kode & HChr2 & "," & viNo & "," &
                              baris.Cells("nourut").Value & "," &
                              IIf(vcTgll = "", "NULL", HChr & vcTgll & HChr2) & "," &
                              baris.Cells("viewnet").Value & "," & HChr &
                              MySqlHelper.EscapeString(baris.Cells("idbrg").Text) & HChr2 & "," &
                              baris.Cells("qty").Value & "," & HChr &
                              MySqlHelper.EscapeString(baris.Cells("noserikj").Text) & HChr2 & "," &
                              IIf(vcTgp = "", "NULL", HChr & vcTgp & HChr2) & "," &
                              baris.Cells("kons").Value & "," &
                              baris.Cells("mt").Value & ")"
                            Else
                                vcIt = vcIt & ",(" & HChr & HKn.User & HChr2 & "," & HChr & HKn.Tgl & HChr2 & "," &
                              HChr & HKn.Kode & HChr2 & "," & viNo & "," &
                              baris.Cells("nourut").Value & "," &
                              IIf(vcTgll = "", "NULL", HChr & vcTgll & HChr2) & "," &
                              baris.Cells("viewnet").Value & "," & HChr &
                              MySqlHelper.EscapeString(baris.Cells("idbrg").Text) & HChr2 & "," &
                              baris.Cells("qty").Value & "," & HChr &
                              MySqlHelper.EscapeString(baris.Cells("noserikj").Text) & HChr2 & "," &
                              IIf(vcTgp = "", "NULL", HChr & vcTgp & HChr2) & "," &
                              baris.Cells("kons").Value & "," &
                              baris.Cells("mt").Value & ")"
                            End If
                            vcStok = vcStok &
                            HQu.Ubah_Awal & "st13 SET uidubah=" & HChr & HKn.User & HChr2 & ",tglubah=" & HChr & HKn.Tgl & HChr2 &
                            ",qty=qty-" & baris.Cells("qty").Value &
                            " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND s0=" & HChr &
                            MySqlHelper.EscapeString(Convert.ToString(baris.Cells("idbrg").Value)) & HChr2 & ";"
                            vcStok = vcStok &
                            HQu.Ubah_Awal & "st14 SET uidubah=" & HChr & HKn.User & HChr2 & ",tglubah=" & HChr & HKn.Tgl & HChr2 &
                            ",qty=qty-" & baris.Cells("qty").Value &
                            " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND s0=" & HChr &
                            MySqlHelper.EscapeString(Convert.ToString(baris.Cells("idbrg").Value)) & HChr2 & ";"
                        ElseIf iMt = 1 Then
                            If baris.Cells("qty").Value = 0 Then
                                ' A line whose qty was set to 0 is removed by its nourut within
                                ' this invoice.
                                vcSq = "DELETE FROM ks011 WHERE kode=" & HChr & HKn.Kode & HChr2 &
                                " AND nomor=" & HChr & viNo & HChr2 &
                                " AND nourut=" & HChr & baris.Cells("nourut").Value & HChr2 & ";"
                                If vcTgl2 = "" Then
                                    vcTgl2 = vcSq
                                Else
                                    vcTgl2 = vcTgl2 & " " & vcSq
                                End If
                                vcStok = vcStok &
                                HQu.Ubah_Awal & "st13 SET uidubah=" & HChr & HKn.User & HChr2 & ",tglubah=" & HChr & HKn.Tgl & HChr2 &
                                ",qty=qty+" & baris.Cells("qty").Value &
                                " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND s0=" & HChr &
                                MySqlHelper.EscapeString(Convert.ToString(baris.Cells("idbrg").Value)) & HChr2 & ";"
                                vcStok = vcStok &
                                HQu.Ubah_Awal & "st14 SET uidubah=" & HChr & HKn.User & HChr2 & ",tglubah=" & HChr & HKn.Tgl & HChr2 &
                                ",qty=qty+" & baris.Cells("qty").Value &
                                " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND s0=" & HChr &
                                MySqlHelper.EscapeString(Convert.ToString(baris.Cells("idbrg").Value)) & HChr2 & ";"
                            ElseIf baris.Cells("qty").Value <> baris.Cells("qtylama").Value Then
                                ' selisih is new minus old. With qtylama 5 and qty 8 it is 3, and
                                ' the stock statements below subtract 3.
                                vcSq = HQu.Ubah_Awal & "ks011 SET qty=" & baris.Cells("qty").Value &
                                ",selisih=" & (baris.Cells("qty").Value - baris.Cells("qtylama").Value) &
                                " WHERE kode=" & HChr & HKn.Kode & HChr2 &
                                " AND nomor=" & HChr & viNo & HChr2 &
                                " AND nourut=" & HChr & baris.Cells("nourut").Value & HChr2 & ";"
                                If vcTgl2 = "" Then
                                    vcTgl2 = vcSq
                                Else
                                    vcTgl2 = vcTgl2 & " " & vcSq
                                End If
                                vcStok = vcStok &
                                HQu.Ubah_Awal & "st13 SET uidubah=" & HChr & HKn.User & HChr2 & ",tglubah=" & HChr & HKn.Tgl & HChr2 &
                                ",qty=qty-" & (baris.Cells("qty").Value - baris.Cells("qtylama").Value) &
                                " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND s0=" & HChr &
                                MySqlHelper.EscapeString(Convert.ToString(baris.Cells("idbrg").Value)) & HChr2 & ";"
                                vcStok = vcStok &
                                HQu.Ubah_Awal & "st14 SET uidubah=" & HChr & HKn.User & HChr2 & ",tglubah=" & HChr & HKn.Tgl & HChr2 &
                                ",qty=qty-" & (baris.Cells("qty").Value - baris.Cells("qtylama").Value) &
                                " WHERE kode=" & HChr & HKn.Kode & HChr2 & " AND s0=" & HChr &
                                MySqlHelper.EscapeString(Convert.ToString(baris.Cells("idbrg").Value)) & HChr2 & ";"
                            End If
                        End If
                    End If

                Next

                If vcIt <> "" Then
                    ' The tuples are wrapped once, with a column list in the same order as the
                    ' values above.
                    vcIt = HQu.Sisip_Awal & "ks011(uidbuat,tglbuat,kode,nomor,nourut,tglp,viewnet,idbrg,qty,sn,tglt,kons,mt)values" & vcIt & HQu.Sisip_Akhir
                End If
                If vcIt <> "" Or vcTgl2 <> "" Then
                    ' Line deletes and updates run first, then the insert, then the stock changes,
                    ' all as one command.
                    vcIt = vcTgl2 & " " & vcIt & " " & vcStok
                    CmN = New MySqlCommand(vcIt, CNn)
                    Dim baru2 = CmN.ExecuteNonQuery()
                End If
            End If

            If tJenis = HOp.Ubah Then
                ' Both messages use the form-code text set at load and the number just used.
                MessageBox.Show(TBoxCons.Text.Trim & " No. " & viNo & " telah dihapus")
            Else
                Dim DR As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " No. " & viNo & " telah disimpan")
            End If

        Catch ex As Exception
            ' Any failure inside the Try ends here, with the error text after the fixed prefix.
            ' Statements already executed stay applied.
            Dim DR As DialogResult = MessageBox.Show(HInfo.a_Head & ex.Message.ToString)
        End Try
        CNn.Close()

        Me.Cursor = Cursors.Default
        ' Clearing here also happens after a caught error, so a failed save cannot simply be
        ' retried from the same screen.
        PClear()
    End Sub

End Class
