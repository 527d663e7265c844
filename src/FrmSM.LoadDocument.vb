' Loads one saved transaction, matched by its number and the current branch code, into the form. A
' header query fills the date, text boxes, combo boxes and the module fields. Only if a header row
' is found does a second query rebuild the grid's DataTable from the detail table. The connection
' is opened and closed within the function. The header value kept in XKRM then decides whether
' deletion and row selectors are enabled.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    Dim FN As New WELTEVIK
    ''' <summary>
    ''' Table names are joined into the SQL text, while the transaction number and branch go in as
    ''' parameters.
    ''' </summary>
    Dim CDbt As String = "tbsm", CDbtJAL As String = "tbsmdetail"
    Dim Mounting As Boolean

    Dim CmpKonek As MySqlConnection
    Dim SQLstring As String
    Dim CmdSQL As MySqlCommand
    Dim XTGL As DateTime
    Dim XKRM, Mtrno, XNPG, XLOK, XSPK, XKET As String


    ''' <summary>
    ''' Returns True when at least one header row matched. The Baru and Simpan buttons are disabled
    ''' first and nothing here enables them again.
    ''' </summary>
    Public Function FTampil1(ByVal strtrno As String) As Object
        TBarMgr.Tools("Baru").SharedProps.Enabled = False
        TBarMgr.Tools("Simpan").SharedProps.Enabled = False
        Cursor = Cursors.WaitCursor
        CmpKonek = FN.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        SQLstring = "Select * from " & CDbt & " where notrs = @notrs and cab = @cab"
        ' Clearing XKRM first means an empty or failed lookup leaves it empty, so the delete
        ' branch below is skipped.
        XKRM = ""
        Dim DBReader As MySqlDataReader
        Dim ReadSeq As Boolean = False
        Try
            CmpKonek.Open()
            CmdSQL = New MySqlCommand(SQLstring, CmpKonek)
            CmdSQL.Parameters.AddWithValue("@notrs", strtrno)
            CmdSQL.Parameters.AddWithValue("@cab", KodeCabang)
            DBReader = CmdSQL.ExecuteReader
            ' If several header rows match, each overwrites the same controls and fields, so the
            ' last row read wins.
            Do While DBReader.Read
                ReadSeq = True
                Mounting = False
                XKRM = ""
                Mtrno = strtrno
                XTGL = DBReader("tgl")
                XNPG = IIf(IsDBNull(DBReader("norangka")), "", DBReader("norangka"))
                XLOK = IIf(IsDBNull(DBReader("lokasi")), "", DBReader("lokasi"))
                XSPK = IIf(IsDBNull(DBReader("nomesin")), "", DBReader("nomesin"))
                XKET = IIf(IsDBNull(DBReader("keterangan")), "", DBReader("keterangan"))
                DtpTgl.Value = XTGL
                TBoxKet.Text = XKET
                TBoxSPK.Text = XSPK
                CBoJenis.Text = XNPG
                ' Shows the location name for the stored code. Only the first match is used, and
                ' with no match CboLokasi keeps its previous text.
                Dim SQ() As DataRow = DTLokasi.Select("TloC='" & XLOK & "'", "TloC")
                For Each Rows In SQ
                    CboLokasi.Text = Rows("TloN")
                    Exit For
                Next

                XKRM = IIf(IsDBNull(DBReader("krmok")), "", DBReader("krmok"))
            Loop
            ' The header reader is closed before the detail command runs on the same connection,
            ' since a MySQL connection allows one open reader at a time.
            DBReader.Close()
            If ReadSeq = True Then

                SQLstring = "Select * from " & CDbtJAL & " where notrs = @notrs and cab = @cab"
                CmdSQL = New MySqlCommand(SQLstring, CmpKonek)
                CmdSQL.Parameters.AddWithValue("@notrs", strtrno)
                CmdSQL.Parameters.AddWithValue("@cab", KodeCabang)
                DBReader = CmdSQL.ExecuteReader
                ' The grid is cleared only when a header was found. Otherwise the rows already
                ' shown stay in DTSM.
                DTSM.Rows.Clear()
                Dim rowcount = 0
                Do While DBReader.Read
                    rowcount += 1
                    Dim Tbrs As DataRow = DTSM.NewRow
                    ' Item numbers come from read order (1, 2, 3…), not from the database.
                    Tbrs("noitem") = rowcount
                    Tbrs("kd_brg") = IIf(IsDBNull(DBReader("kd_brg")), "", DBReader("kd_brg"))
                    Tbrs("nm_brg") = IIf(IsDBNull(DBReader("nm_brg")), "", DBReader("nm_brg"))
                    ' The detail table's lokasi column fills the grid's ukuran column.
                    Tbrs("ukuran") = IIf(IsDBNull(DBReader("lokasi")), "", DBReader("lokasi"))
                    Tbrs("kremark") = IIf(IsDBNull(DBReader("kremark")), "", DBReader("kremark"))
                    Tbrs("qty") = IIf(IsDBNull(DBReader("qty")), 0, DBReader("qty"))
                    Tbrs("hrg") = IIf(IsDBNull(DBReader("hrg")), 0, DBReader("hrg"))
                    Tbrs("subtot") = IIf(IsDBNull(DBReader("subtot")), "", DBReader("subtot"))
                    Tbrs("user") = IIf(IsDBNull(DBReader("user")), "", DBReader("user"))
                    ' hrg_nt, netto, totalrp and kd_brg2 mirror values already set on this row.
                    Tbrs("hrg_nt") = Tbrs("hrg")
                    Tbrs("netto") = Tbrs("subtot")
                    Tbrs("totalrp") = Tbrs("subtot")
                    Tbrs("kd_brg2") = Tbrs("kd_brg")
                    Tbrs("disc1") = Tbrs("disc")
                    Tbrs("disc2") = Tbrs("disc")
                    Tbrs("disc3") = Tbrs("disc")
                    Tbrs("dc1") = 0
                    Tbrs("dc2") = 0
                    Tbrs("ppnrp") = IIf(IsDBNull(DBReader("ppnrp")), 0, DBReader("ppnrp"))
                    Tbrs("discrp") = IIf(IsDBNull(DBReader("discrp")), 0, DBReader("discrp"))
                    Tbrs("dc") = IIf(IsDBNull(DBReader("dc")), 0, DBReader("dc"))
                    Tbrs("dcrp1") = Tbrs("discrp")
                    DTSM.Rows.Add(Tbrs)
                Loop
                DBReader.Close()
            End If
        Catch ex As Exception
            ' If the detail query fails, ReadSeq is already True, so the function returns True
            ' with a partly filled grid.
            MessageBox.Show("Gagal Menampilkan data ..." & vbCrLf & ex.Message)
        End Try
        ' Placed after the Try so the connection is closed whether or not loading failed.
        CmpKonek.Close()

        If ReadSeq = True Then

            CBoJenis.Enabled = True
            CBoJenis.Enabled = True
            CboLokasi.Enabled = True
            TBoxSPK.Enabled = True

            ' The else branch hides row selectors but does not disable Hapus, so that button keeps
            ' whatever state it had.
            If XKRM <> "" And Ps_ap11 = 1 Then
                TBarMgr.Tools("Hapus").SharedProps.Enabled = True
                GridSM.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                GridSM.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            End If


        End If

        Cursor = Cursors.Default
        Return (ReadSeq)
    End Function

End Class
