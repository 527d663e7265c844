' Saves the departure schedule typed into GrdJadwal and handles edits to the PO box.
' BtnJadwal_Click checks the confirmation, the period, the number in TBoxNo and the row weights.
' It then turns each usable grid row into SQL: one multi-row insert for Isi rows and one update
' per LWR row. It sends all of it as a single batch on the shared SqlCom. SqlPar adds every value
' as a numbered parameter on that same command, so the command must exist before any call.
' TBoxPO_KeyUp enables the Save tool without saving when the PO text changes.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ' The schedule grid's columns, by position, and the kinds of schedule row.
    Enum GJK
        Zind
        Tgl
        Isi
        Bruto
        Dest
        Eta
    End Enum
    Enum Zind
        LWR
        Isi
    End Enum
    ''' <summary>
    ''' Each generated insert tuple and update carries these three values, together with the number
    ''' parsed from TBoxNo.
    ''' </summary>
    Dim CrKontrak As String = ""
    Dim NoMaster As String = ""
    Dim Kons As String = ""
    Dim Tls_Ed As String = "Save"
    Private Class StatD
        Public Const Faktur As String = "Faktur"
    End Class

    ' Hidden lookups: the schedule's messages and SQL pieces are named only; read by name from
    ' the program's resources, none shipped, so each reads as Nothing.
    Enum MsgId
        Wan1
        SaDa2
        SaDa21
        Expp
        NoAut
        SqlEr
        disp1
        revis
        revis1
        UpErr
    End Enum
    Private Function MsgMaster(ByVal id As MsgId) As String
        Return My.Resources.ResourceManager.GetString("MsgMaster." & id.ToString)
    End Function
    Private ReadOnly Property Msg_3 As String = My.Resources.ResourceManager.GetString("Msg_3")
    Private ReadOnly Property QTbl As String = My.Resources.ResourceManager.GetString("QTbl")
    Private ReadOnly Property Q_Ins_Cko As String = My.Resources.ResourceManager.GetString("Q_Ins_Cko")
    Private Class Tbel
        Public Shared ReadOnly Property Cko As String = My.Resources.ResourceManager.GetString("Tbel.Cko")
    End Class

    Dim FTra As New WELTEVIKTra
    Dim CrTra As Boolean
    ''' <summary>
    ''' The form creates the connection once, and the save handler opens it and closes it again on
    ''' each run.
    ''' </summary>
    Dim MySqlConn As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    Dim SqlCom As MySqlCommand
    Dim StrMstr As String
    Dim TampilGrd As String
    Dim NoSOAwal As String

    Private Sub BtnJadwal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnJadwal.Click
        Dim pesan As String
        Dim XTgl As Date
        Dim XPer As String
        Dim XEta As Short
        Dim XResult As DialogResult

        XResult = MessageBox.Show(MsgMaster(MsgId.Wan1), Me.Text, MessageBoxButtons.YesNo)
        If XResult = Windows.Forms.DialogResult.No Then Exit Sub
        Cursor = Cursors.WaitCursor

        Dim KML As Boolean
        KML = True

        ' Commits any cell still in edit mode so the loops below read the values just typed.
        GrdJadwal.UpdateData()

        '=========== Cek Apakah Tanggal Berada Di Luar Periode
        XPer = FTra.F_Period(DtpTgl.Value)
        ' The save only goes on when F_Period of the chosen date equals the current four-digit
        ' year followed by the two-digit month.
        If XPer <> (Format(Now, "yyyy") & Format(Now, "MM")) Then
            pesan = MsgMaster(MsgId.SaDa2) & DtpTgl.Value.ToString &
                    MsgMaster(MsgId.SaDa21)
            XResult = MessageBox.Show(pesan)
            Cursor = Cursors.Default
            Exit Sub
        End If

        '============= Cek Nomor Invoice, Apakah Kosong dan Otomatis
        If CrTra = True And TBoxNo.Text.Trim <> TampilGrd.Trim Then
            ErrProv.SetError(DtpTgl, MsgMaster(MsgId.Expp))
            Cursor = Cursors.Default
            Exit Sub
        End If
        Dim XX As Integer = 0
        ' TryParse leaves XX at 0 for blank or non-numeric text, so those inputs and a literal 0
        ' are all rejected below.
        Integer.TryParse(TBoxNo.Text, XX)
        If XX = 0 Then
            ErrProv.SetError(DtpTgl, MsgMaster(MsgId.NoAut))
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' ============== Cari Data Yang Boleh di PACKING LIST
        Dim KEYB, KEYUL As String

        StrSql = ""

        KML = False
        Dim myrow As UltraGridRow
        ' At least one row with a positive Bruto is needed before the connection is opened.
        For Each myrow In GrdJadwal.Rows
            If myrow.Cells(GJK.Bruto).Value > 0 Then
                KML = True
                Exit For
            End If
        Next

        If KML = False Then
            MessageBox.Show(MsgMaster(MsgId.SqlEr))
            Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            MySqlConn.Open()
            ' The command is created here, before the row loop, because SqlPar adds its parameters
            ' to this object.
            SqlCom = New MySqlCommand("", MySqlConn)

            ' ================= Mutasi Barang Keluar,  Hanya Jika Berat > 0 Jadwal Pemberangkatan
            StrSql = ""
            KEYUL = ""
            KEYB = ""
            For Each myrow In GrdJadwal.Rows
                Dim TgL As String
                TgL = ""
                ' An empty or unparseable date cell leaves TgL empty, so the check below skips
                ' that row instead of failing.
                Try
                    XTgl = CDate(myrow.Cells(GJK.Tgl).Value)
                    TgL = XTgl.ToString(MsgMaster(MsgId.disp1))
                Catch ex As Exception
                End Try
                Dim XBrto As Decimal = myrow.Cells(GJK.Bruto).Value
                Dim XZind As Short = myrow.Cells(GJK.Zind).Value
                Dim XIsi As Short = myrow.Cells(GJK.Isi).Value
                XEta = myrow.Cells(GJK.Eta).Value
                ' A row is saved only if it has both a date and a positive gross weight.
                If TgL.Trim <> "" And XBrto > 0 Then
                    StrSql = ""
                    ' Isi rows add value tuples of eight parameters each; two such rows give
                    ' "(@p0,…,@p7),(@p8,…,@p15)".
                    If XZind = Zind.Isi Then
                        If KEYUL = "" Then
                            KEYUL = "(" & SqlPar(CrKontrak) &
                                    "," & SqlPar(NoMaster) &
                                    "," & SqlPar(Kons) &
                                    "," & SqlPar(XX) &
                                    "," & SqlPar(TgL) &
                                    "," & SqlPar(XBrto) &
                                    "," & SqlPar(XEta) &
                                    "," & SqlPar(myrow.Cells(GJK.Dest).Text) &
                                    ")"
                        Else
                            KEYUL = KEYUL & "," &
                                    "(" & SqlPar(CrKontrak) &
                                    "," & SqlPar(NoMaster) &
                                    "," & SqlPar(Kons) &
                                    "," & SqlPar(XX) &
                                    "," & SqlPar(TgL) &
                                    "," & SqlPar(XBrto) &
                                    "," & SqlPar(XEta) &
                                    "," & SqlPar(myrow.Cells(GJK.Dest).Text) &
                                    ")"
                        End If
                    ElseIf XZind = Zind.LWR Then
                        ' Each LWR row becomes its own update, matched by Kons, the parsed number
                        ' and the row's Eta value, and joined to the others with ";".
                        StrSql = " Set Kontrak=" & SqlPar(CrKontrak) &
                                ",NoMaster=" & SqlPar(NoMaster) &
                                ",LWR=" & SqlPar(TgL) &
                                ",LWT=" & SqlPar(XBrto) &
                                ",LWD=" & SqlPar(myrow.Cells(GJK.Dest).Text)
                        StrSql = Msg_3 & QTbl & Tbel.Cko & StrSql &
                                " Where Kons = " & SqlPar(Kons) &
                                " And Nota=" & SqlPar(XX) &
                                " And Id=" & SqlPar(XEta)
                        If KEYB = "" Then
                            KEYB = StrSql
                        Else
                            KEYB = KEYB & ";" & StrSql
                        End If
                    End If
                End If
            Next

            If KEYUL <> "" Then
                ' The accumulated tuples become one insert statement headed by Q_Ins_Cko.
                KEYUL = Q_Ins_Cko & KEYUL & ";"
            End If
            If (KEYUL <> "" Or KEYB <> "") Then
                ' Updates run first and the insert after them, all in one ExecuteNonQuery round
                ' trip.
                KEYUL = KEYB & ";" & KEYUL
                SqlCom.CommandText = KEYUL
                Dim MyReader2 As Integer = SqlCom.ExecuteNonQuery
            End If
            MySqlConn.Close()
            MessageBox.Show(TBoxCons.Text.Trim & MsgMaster(MsgId.revis) & CStr(XX) & MsgMaster(MsgId.revis1))
        Catch ex As Exception
            ' The connection is closed on the error path as well, so the next click can open it
            ' again.
            MySqlConn.Close()
            Dim XResult2 As DialogResult
            XResult2 = MessageBox.Show(MsgMaster(MsgId.UpErr) & ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Function SqlPar(ByVal Nilai As Object) As String
        ' The name comes from the current parameter count, so successive calls return @p0, @p1,
        ' @p2 and so on; the names are unique only within this one command.
        Dim Nama As String = "@p" & SqlCom.Parameters.Count
        SqlCom.Parameters.AddWithValue(Nama, Nilai)
        Return Nama
    End Function

    Private Sub TBoxPO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPO.KeyUp
        ' Enter only moves focus to DtpDel and leaves the Save tool as it is.
        If e.KeyCode = Keys.Enter Then
            If DtpDel.Focus Then
            End If
            Exit Sub
        End If
        ' Nothing changes while the PO text still equals NoSOAwal.
        If TBoxPO.Text <> NoSOAwal Then
            If CrTra = True Then
                ' When CrTra is set, the setting Ps_ap11 must equal 1. Otherwise the user needs
                ' the Kedit right and StrMstr must not be Faktur.
                If Ps_ap11 = 1 Then
                    'Langsung Edit, Tidak Lewat Save
                    TBarMgr.Tools(Tls_Ed).SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If RightsVar.Kedit And StrMstr <> StatD.Faktur Then
                    'Langsung Edit, Tidak Lewat Save
                    TBarMgr.Tools(Tls_Ed).SharedProps.Enabled = True
                    Exit Sub
                End If
            End If
        End If
    End Sub

End Class
