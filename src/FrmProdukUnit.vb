' Maintains alternative units and their conversion factors for each product of the current company
' (Ps_comID). PRefresh loads products into DTProduk and all unit rows into DtUnit for display in
' GridProduk. Activating a grid row sets the shared state that SaveDataProduk reads:
' NoProdukAktif, NoUrutAktif, UnitAwal, FaktorAwal and CmnIsBaru. Toolbar tools 0 to 4 refresh,
' save, delete, print and close. The KeyUp handlers enable tools only after the typed values
' differ from the loaded ones.
Imports MySql.Data.MySqlClient
Public Class FrmProdukUnit

    Dim DFunc As New WELTEVIK
    Dim DFuncUser As New WELTEVIKUser
    Dim DFuncTra As New WELTEVIKTra
    ''' <summary>
    ''' True means the next save inserts a new unit for the active product, either from a product
    ''' row or the New button. False means it updates or deletes the active unit row.
    ''' </summary>
    Dim CmnIsBaru As Boolean
    Dim DBGVI As New MySqlConnection
    Dim TSKM, NoProdukAktif, UnitAwal As String
    Dim msAktif As String
    Dim cmd As MySqlCommand
    ''' <summary>
    ''' Sequence number of the active unit within its product. It is 0 while a product row is
    ''' active.
    ''' </summary>
    Dim NoUrutAktif As Integer
    Dim FaktorAwal As Decimal

    ''' <summary>
    ''' Reapplies form rights and toolbar state each time the form regains focus. Tool 1 (save)
    ''' starts disabled, and tool 2 (delete) follows only whether Ps_ap11 is 1.
    ''' </summary>
    Private Sub FrmProdukUnit_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus

        DFuncUser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(1).SharedProps.Enabled = False
        If Ps_ap11 = 1 Then
            TBarMgr.Tools(2).SharedProps.Enabled = True
        Else
            TBarMgr.Tools(2).SharedProps.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Same rights and toolbar setup as on focus. It then clears the active-row state so a save
    ''' before any row is activated fails validation, and loads the data.
    ''' </summary>
    Private Sub FrmProdukUnit_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        DFuncUser.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools(1).SharedProps.Enabled = False
        If Ps_ap11 = 1 Then
            TBarMgr.Tools(2).SharedProps.Enabled = True
        Else
            TBarMgr.Tools(2).SharedProps.Enabled = False
        End If
        CmnIsBaru = False
        If RightsVar.Kadd Then
            BtnPNew.Enabled = True
        End If
        NoProdukAktif = ""
        NoUrutAktif = 0
        UnitAwal = ""
        FaktorAwal = 0
        ErrProv.Clear()
        PRefresh()
    End Sub
    ''' <summary>
    ''' Opens its own connection, then refills both tables. Products come first, filtered to the
    ''' company and excluding status 'NON'. All of the company's unit rows follow in one query. Null
    ''' columns become "" or 0, and any exception is caught with no message.
    ''' </summary>
    Public Sub PRefresh()
        Dim cnnv As New MySqlConnection
        cnnv = DFunc.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cnnv.Open()
            Dim tsql As String
            Dim rs As MySqlDataReader
            Dim iuv As Integer = 0
            tsql = "select*from produk WHERE ifnull(Ystatus,'')<>'NON' AND KodePT=@KodePT ORDER BY NoProduk"
            Dim cmdProduk As New MySqlCommand(tsql, cnnv)
            cmdProduk.Parameters.AddWithValue("@KodePT", Ps_comID)
            rs = cmdProduk.ExecuteReader
            ' Both tables are emptied before either is refilled.
            DTProduk.Rows.Clear()
            DtUnit.Rows.Clear()
            While rs.Read
                ' Running display number, so the third product read gets 3.
                iuv = iuv + 1
                Dim r As DataRow = DTProduk.NewRow
                r.Item(0) = iuv
                r.Item(1) = IIf(IsDBNull(rs("NoProduk")) = True, "", rs("NoProduk"))
                r.Item(2) = IIf(IsDBNull(rs("Nama")) = True, "", rs("Nama"))
                r.Item(3) = IIf(IsDBNull(rs("Spec")) = True, "", rs("Spec"))
                r.Item(4) = IIf(IsDBNull(rs("NoSeri")) = True, "", rs("NoSeri"))
                r.Item(5) = IIf(IsDBNull(rs("Unit")) = True, "", rs("Unit"))
                DTProduk.Rows.Add(r)
            End While

            rs.Close()

            tsql = "select*from produk_unit WHERE KodePT=@KodePT ORDER BY NoProduk"
            Dim cmdUnit As New MySqlCommand(tsql, cnnv)
            cmdUnit.Parameters.AddWithValue("@KodePT", Ps_comID)
            rs = cmdUnit.ExecuteReader

            While rs.Read
                Dim r As DataRow = DtUnit.NewRow
                r.Item(0) = IIf(IsDBNull(rs("Unit")) = True, "", rs("Unit"))
                r.Item(1) = IIf(IsDBNull(rs("Faktor")) = True, 0, rs("Faktor"))
                r.Item(2) = IIf(IsDBNull(rs("NoProduk")) = True, "", rs("NoProduk"))
                r.Item(3) = IIf(IsDBNull(rs("NoUrut")) = True, 0, rs("NoUrut"))

                DtUnit.Rows.Add(r)
            End While

            rs.Close()

        Catch ex As Exception

        End Try
        cnnv.Close()
        ' Pushes pending grid edits into the bound tables before a row is activated.
        GridProduk.UpdateData()
        Try
            If GridProduk.Rows.Count > 0 Then
                ' Activating a row fires AfterRowActivate, which fills NoProdukAktif and the entry
                ' fields.
                GridProduk.Rows(0).Activate()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TBarMgr_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Tool index decides the action: 0 reload, 1 insert or update, 2 delete, 3 print, 4 close.
        Select Case e.Tool.Index
            Case 0
                PRefresh()
                Exit Sub
            Case 1
                SaveDataProduk("")
                Exit Sub
            Case 2
                SaveDataProduk("HAPUS")
                Exit Sub
            Case 3
                ' The print form opens as a sibling MDI child and receives Ps_ap11.
                Dim mdPrint As New FrmProdukUnitPrint
                Dim mdiMain As FrmMain
                mdiMain = Me.MdiParent
                mdPrint.intfprint = Ps_ap11
                mdPrint.MdiParent = mdiMain
                mdPrint.Show()
                Exit Sub
            Case 4

                Me.Close()
                Exit Sub

        End Select

    End Sub

    ''' <summary>
    ''' cfv "HAPUS" deletes the active unit row; any other value inserts or updates depending on
    ''' CmnIsBaru. Validation needs a unit text, an active product and a non-zero factor, even for a
    ''' delete. Every error is attached to TBoxUnit, so the last failing check's message is the one
    ''' shown.
    ''' </summary>
    Private Sub SaveDataProduk(ByVal cfv As String)

        Cursor = Cursors.WaitCursor
        Dim bACCStatus As Boolean = False
        Dim deha As Decimal = 0
        If TBoxUnit.Text.Trim = "" Then
            ErrProv.SetError(TBoxUnit, "Isi Unit Produk !")
            bACCStatus = True
        End If
        ' NoProdukAktif is empty until a grid row has been activated.
        If NoProdukAktif.Trim = "" Then
            ErrProv.SetError(TBoxUnit, "Isi Data Produk !")
            bACCStatus = True
        End If
        If TBoxFaktor.Value = 0 Then
            ErrProv.SetError(TBoxUnit, "Faktor Harus Diisi!")
            bACCStatus = True
        End If


        ' A delete in new-unit mode stops here because no unit row is identified.
        If bACCStatus = True Or (CmnIsBaru = True And cfv = "HAPUS") Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        Try
            deha = TBoxFaktor.Value
        Catch ex As Exception
            ErrProv.SetError(TBoxUnit, "Faktor Salah")
            Exit Sub
        End Try

        Dim cnnv As New MySqlConnection
        cnnv = DFunc.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim tsql As String = ""

        Try
            cnnv.Open()

            If cfv = "HAPUS" Then
                tsql = "Delete from produk_unit WHERE KodePT=@KodePT AND NoProduk=@NoProduk AND NoUrut=@NoUrut"
                Dim cmdHapus As New MySqlCommand(tsql, cnnv)
                cmdHapus.Parameters.AddWithValue("@KodePT", Ps_comID)
                cmdHapus.Parameters.AddWithValue("@NoProduk", NoProdukAktif)
                cmdHapus.Parameters.AddWithValue("@NoUrut", NoUrutAktif)
                cmdHapus.ExecuteNonQuery()
            Else
                Dim cmdSimpan As New MySqlCommand("", cnnv)
                If CmnIsBaru = True Then

                    Dim iuv As Integer = 0
                    Dim rowsx As DataRow()
                    ' Finds the highest existing NoUrut for this product in the loaded units.
                    ' Doubling quotes keeps a product number containing ' valid in the filter
                    ' expression.
                    rowsx = DtUnit.Select("NoProduk='" + NoProdukAktif.Replace("'", "''") + "'", "NoUrut DESC")
                    Dim iu1 As Integer = 0
                    ' The loop takes only the first, highest row. For example, existing numbers 1,
                    ' 2 and 3 give 4, and no rows give 1.
                    While iu1 < rowsx.Length
                        iuv = rowsx(iu1).Item("NoUrut")
                        Exit While
                    End While
                    iuv = iuv + 1
                    tsql = "Insert into produk_unit(TglUser,UserID,KodePT,NoProduk,Unit,Faktor,NoUrut)"
                    tsql = tsql + " VALUES(@TglUser,@UserID,@KodePT,@NoProduk,@Unit,@Faktor,@NoUrut)"
                    cmdSimpan.Parameters.AddWithValue("@TglUser", Now)
                    cmdSimpan.Parameters.AddWithValue("@UserID", Ps_ID)
                    cmdSimpan.Parameters.AddWithValue("@KodePT", Ps_comID)
                    cmdSimpan.Parameters.AddWithValue("@NoProduk", NoProdukAktif)
                    cmdSimpan.Parameters.AddWithValue("@Unit", TBoxUnit.Text)
                    cmdSimpan.Parameters.AddWithValue("@Faktor", deha)
                    cmdSimpan.Parameters.AddWithValue("@NoUrut", iuv)
                Else
                    'Kalo ganti unit
                    If TBoxUnit.Text <> UnitAwal Then
                        If tsql.Trim = "" Then
                            tsql = "Unit=@Unit"
                        Else
                            tsql = tsql & ",Unit=@Unit"
                        End If
                        cmdSimpan.Parameters.AddWithValue("@Unit", TBoxUnit.Text)
                    End If

                    'Kalo ganti faktor
                    If deha <> FaktorAwal Then
                        If tsql.Trim = "" Then
                            tsql = "Faktor=@Faktor"
                        Else
                            tsql = tsql & ",Faktor=@Faktor"
                        End If
                        cmdSimpan.Parameters.AddWithValue("@Faktor", deha)
                    End If

                    If tsql.Trim <> "" Then
                        'Tambahan informasi penggantian
                        tsql = tsql & ",TglGanti=@TglGanti,StaffGanti=@StaffGanti"
                        tsql = "UPDATE produk_unit SET " & tsql & " WHERE KodePT=@KodePT AND NoProduk=@NoProduk AND NoUrut=@NoUrut"
                        cmdSimpan.Parameters.AddWithValue("@TglGanti", Now)
                        cmdSimpan.Parameters.AddWithValue("@StaffGanti", Ps_ID)
                        cmdSimpan.Parameters.AddWithValue("@KodePT", Ps_comID)
                        cmdSimpan.Parameters.AddWithValue("@NoProduk", NoProdukAktif)
                        cmdSimpan.Parameters.AddWithValue("@NoUrut", NoUrutAktif)
                    End If
                End If
                ' When neither field changed, tsql is empty and no statement runs, but the grid
                ' refresh below still happens.
                If tsql.Trim <> "" Then
                    cmdSimpan.CommandText = tsql
                    cmdSimpan.ExecuteNonQuery()
                End If
            End If
            msAktif = ""
            If cfv = "HAPUS" Then
                ' No confirmation appears because BeforeRowsDeleted turns the grid's prompt off.
                GridProduk.ActiveRow.Delete()
                MessageBox.Show(TBoxUnit.Text + " Data Telah Dihapus")
            Else
                ' For an update, the old unit row is removed from the grid and re-added below with
                ' the new values, so the display matches without a full reload.
                If CmnIsBaru = False Then
                    GridProduk.ActiveRow.Delete()
                End If
                Dim rs As MySqlDataReader
                Dim i As Integer = 0
                ' Reads back the NoUrut stored for this product and trimmed unit, using the first
                ' match. A null becomes 1, and no match leaves i at 0.
                tsql = "select*from produk_unit WHERE KodePT=@KodePT AND NoProduk=@NoProduk AND Unit=@Unit ORDER BY NoProduk"
                Dim cmdCari As New MySqlCommand(tsql, cnnv)
                cmdCari.Parameters.AddWithValue("@KodePT", Ps_comID)
                cmdCari.Parameters.AddWithValue("@NoProduk", NoProdukAktif)
                cmdCari.Parameters.AddWithValue("@Unit", TBoxUnit.Text.Trim)
                rs = cmdCari.ExecuteReader
                While rs.Read
                    i = CInt(IIf(IsDBNull(rs("NoUrut")) = True, 1, rs("NoUrut")))
                    Exit While
                End While
                rs.Close()

                ' The appended row carries the untrimmed unit text, while the lookup above used
                ' the trimmed text.
                Dim r As DataRow = DtUnit.NewRow
                r.Item("Unit") = TBoxUnit.Text
                r.Item("Faktor") = deha
                r.Item("NoProduk") = NoProdukAktif
                r.Item("NoUrut") = i
                DtUnit.Rows.Add(r)
                MessageBox.Show(TBoxUnit.Text + " Data Telah Diperbaiki")
            End If

        Catch ex As Exception
            ' Database errors appear in a message box, and the connection is still closed
            ' afterwards.
            MessageBox.Show(("Catch " + ex.Message))
        End Try
        cnnv.Close()
        Cursor = Cursors.Default
        ' The entry fields are cleared after any save that passed validation, but the active-row
        ' state is kept.
        TBoxUnit.Text = ""
        TBoxFaktor.Value = 0
        GridProduk.UpdateData()

    End Sub
    ''' <summary>
    ''' Switches to new-unit mode for the product last activated, since NoProdukAktif is kept. Both
    ''' tools stay disabled until typing in a field enables save through KeyUp.
    ''' </summary>
    Private Sub BtnPNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnPNew.Click

        CmnIsBaru = True
        TBoxUnit.Text = ""
        TBoxFaktor.Value = 0
        UnitAwal = ""
        FaktorAwal = 0
        TBarMgr.Tools(1).SharedProps.Enabled = False
        TBarMgr.Tools(2).SharedProps.Enabled = False
        ErrProv.Clear()

        TBoxUnit.Focus()
    End Sub


    ''' <summary>
    ''' The band of the activated row chooses the mode. A product row prepares an empty new unit,
    ''' and a unit row loads that unit for editing. "GP" is stripped from the product number text.
    ''' Save is enabled only with Kedit rights in both modes, and errors such as a null Faktor are
    ''' shown in a message box.
    ''' </summary>
    Private Sub GridProduk_AfterRowActivate(sender As Object, e As System.EventArgs) Handles GridProduk.AfterRowActivate
        Try

            TBarMgr.Tools(1).SharedProps.Enabled = False
            TBarMgr.Tools(2).SharedProps.Enabled = False

            Select Case GridProduk.ActiveRow.Band.ToString.Trim.ToLower

                Case "produk"
                    UnitAwal = ""
                    FaktorAwal = 0
                    NoProdukAktif = GridProduk.ActiveRow.Cells("NoProduk").Text.Replace("GP", "")
                    NoUrutAktif = 0
                    TBoxUnit.Text = UnitAwal
                    TBoxFaktor.Value = 0
                    CmnIsBaru = True
                    If RightsVar.Kedit Then
                        TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If

                Case "produk_unit"

                    UnitAwal = GridProduk.ActiveRow.Cells("Unit").Text
                    ' FaktorAwal and UnitAwal hold the loaded values. Save and the KeyUp handlers
                    ' compare against them to detect changes.
                    FaktorAwal = CDec(GridProduk.ActiveRow.Cells("Faktor").Value)
                    NoProdukAktif = GridProduk.ActiveRow.Cells("NoProduk").Text.Replace("GP", "")
                    ' NoUrutAktif together with NoProdukAktif identifies the unit row for UPDATE and DELETE.
                    NoUrutAktif = CInt(GridProduk.ActiveRow.Cells("NoUrut").Value)
                    TBoxUnit.Text = UnitAwal
                    TBoxFaktor.Value = FaktorAwal
                    CmnIsBaru = False

                    If RightsVar.Kedit Then
                        TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Compares trimmed text against the loaded unit. In new mode it enables tool 1 when Kadd is
    ''' set; otherwise it enables tool 2 when Kedit is set. Typing back the original value does not
    ''' disable the tool again.
    ''' </summary>
    Private Sub TBoxUnit_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxUnit.KeyUp
        Select Case e.KeyValue

            ' Enter moves focus between the unit and factor fields.
            Case Keys.Enter
                TBoxFaktor.Focus()
            Case Else
                If TBoxUnit.Text.Trim <> UnitAwal.Trim Then
                    If CmnIsBaru = True Then
                        If RightsVar.Kadd Then
                            TBarMgr.Tools(1).SharedProps.Enabled = True
                            Exit Sub
                        End If
                    Else
                        If RightsVar.Kedit Then
                            TBarMgr.Tools(2).SharedProps.Enabled = True
                            Exit Sub
                        End If
                    End If


                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same enabling rule as the unit field, based on the factor value. The Try absorbs failures
    ''' reading or comparing the numeric editor's value.
    ''' </summary>
    Private Sub TBoxFaktor_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxFaktor.KeyUp
        Select Case e.KeyValue

            Case Keys.Enter
                TBoxUnit.Focus()
            Case Else
                Try
                    If TBoxFaktor.Value <> FaktorAwal Then
                        If CmnIsBaru = True Then
                            If RightsVar.Kadd Then
                                TBarMgr.Tools(1).SharedProps.Enabled = True
                                Exit Sub
                            End If
                        Else
                            If RightsVar.Kedit Then
                                TBarMgr.Tools(2).SharedProps.Enabled = True
                                Exit Sub
                            End If
                        End If

                    End If

                Catch ex As Exception

                End Try

        End Select
    End Sub


    ''' <summary>
    ''' Suppresses the grid's own delete confirmation so SaveDataProduk can remove rows silently.
    ''' </summary>
    Private Sub GridProduk_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridProduk.BeforeRowsDeleted
        e.DisplayPromptMsg = False
    End Sub


    ''' <summary>
    ''' Activates the first row in GridProduk.Rows whose third cell starts with the typed text,
    ''' ignoring case. That fires AfterRowActivate and loads the row. For example, "ba" matches
    ''' "Baut". Empty text matches the first row, because a zero-length prefix equals "".
    ''' </summary>
    Private Sub TBoxCari_TextChanged(sender As Object, e As System.EventArgs) Handles TBoxCari.TextChanged
        Try
            If GridProduk.Rows.Count > 0 Then
                For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In GridProduk.Rows
                    If TBoxCari.Text.Trim.ToUpper = Strings.Left(r.Cells(2).Text.ToUpper, TBoxCari.Text.Trim.Length) Then
                        r.Activate()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
