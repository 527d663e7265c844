Imports MySql.Data.MySqlClient
Public Class FrmSales
    ''' <summary>
    ''' Supplies the connection through F_con, which each database method here calls with the same
    ''' server, user, password and database globals before opening it.
    ''' </summary>
    Dim KlsKoneksi As New WELTEVIK
    Dim KlsUser As New WELTEVIKUser
    Dim KlsTra As New WELTEVIKTra
    ''' <summary>
    ''' True while the fields hold a record not yet stored. Only ptampil2 sets it False, and Pclear
    ''' and BtnUNew set it back to True. It decides between insert and update in Psimpan, whether
    ''' Kadd or Kedit enables Save, and whether the code box is locked.
    ''' </summary>
    Dim Baru As Boolean
    Dim Conn As New MySqlConnection
    ''' <summary>
    ''' Only Gridsls_CellChange uses this form-level S; the other methods declare their own local S.
    ''' </summary>
    Dim S As String
    Dim Sr As String
    Dim Cmd As MySqlCommand
    ''' <summary>
    ''' Snapshot of the code, name, address, phone and remark as ptampil2 loaded them. The KeyUp
    ''' handlers and Psimpan compare the boxes against these to detect edits and to list only the
    ''' changed columns in an update.
    ''' </summary>
    Dim Scl, Sn, Salmt, Stlp, Srem As String
    ''' <summary>
    ''' Snapshot of the loaded sts date; Pclear and BtnUNew reset it to the current time.
    ''' </summary>
    Dim Ssts As Date
    Private Sub FrmSales_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Puts the cursor in the code box each time the form is activated.
        TBoxKode.Focus()
    End Sub

    Private Sub FrmSales_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' Runs the same setup as Load. Save (tool 1) starts disabled, and Delete (tool 2) is
        ' enabled only when Ps_ap11 is nonzero.
        KlsUser.F_frmrights(Ps_Group, cn(176))
        TBarMgr.Tools(1).SharedProps.Enabled = False
        If Ps_ap11 = 0 Then
            TBarMgr.Tools(2).SharedProps.Enabled = False
        Else
            TBarMgr.Tools(2).SharedProps.Enabled = True
        End If
    End Sub

    Private Sub FrmSales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        KlsUser.F_frmrights(Ps_Group, cn(176))
        TBarMgr.Tools(1).SharedProps.Enabled = False
        If Ps_ap11 = 0 Then
            TBarMgr.Tools(2).SharedProps.Enabled = False
        Else
            TBarMgr.Tools(2).SharedProps.Enabled = True
        End If
        ' Starts in new-record mode. The New button is enabled only when RightsVar.Kadd is set
        ' after F_frmrights has run.
        Baru = True
        If RightsVar.Kadd Then
            BtnUNew.Enabled = True
        End If
        ErrProv.Clear()
        Ptampil()
    End Sub

    Private Sub TBarMgr_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Tool 0 clears the form and tool 1 saves. Tool 2 passes cn(186), which Psimpan treats as
        ' a delete. Tool 3 opens the print form under the same MDI parent, and tool 4 closes this
        ' form. The Ptampil after each Psimpan reloads the grid even when Psimpan returned early
        ' on a failed check or an error.
        Select Case e.Tool.Index
            Case 0
                Pclear()
            Case 1
                Psimpan("")
                Ptampil()
            Case 2
                Psimpan(cn(186))
                Ptampil()
            Case 3
                Dim FN As New FrmSalesPrint
                Dim chForm As FrmMain = Me.MdiParent
                ' The same Ps_ap11 flag that gates Delete is handed to the print form as
                ' intfprint.
                FN.intfprint = Ps_ap11
                FN.MdiParent = chForm
                FN.Show()
            Case 4
                Me.Close()
        End Select
    End Sub

    Sub Ptampil()
        ' Rebuilds DTSls from scratch from every sls row of company Ps_comID. Rows are numbered
        ' from 1 in column 0, in reader order.
        Me.Cursor = Cursors.WaitCursor
        Dim Conn As New MySqlConnection
        Conn = KlsKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        DTSls.Rows.Clear()
        Dim S As String
        Dim dtreader As MySqlDataReader
        Dim i As Integer
        Try
            Conn.Open()
            S = "Select * from sls where scomp=@scomp"
            Dim CmdTampil As New MySqlCommand(S, Conn)
            CmdTampil.Parameters.AddWithValue("@scomp", Ps_comID)
            dtreader = CmdTampil.ExecuteReader
            While dtreader.Read
                ' This Ssts is a local String, separate from the Date field of the same name, and
                ' holds the raw ssts value.
                Dim Ssts As String = IIf(IsDBNull(dtreader.Item("ssts")), cn(161), dtreader.Item("ssts"))
                Dim r As DataRow
                r = DTSls.NewRow
                i = i + 1
                r(0) = i
                ' NULL text columns become empty strings, while sts in column 5 is copied as read
                ' with no NULL check.
                r(1) = IIf(IsDBNull(dtreader.Item("scd")) = True, "", dtreader.Item("scd"))
                r(2) = IIf(IsDBNull(dtreader.Item("snm")) = True, "", dtreader.Item("snm"))
                r(3) = IIf(IsDBNull(dtreader.Item("salmt1")) = True, "", dtreader.Item("salmt1"))
                r(4) = IIf(IsDBNull(dtreader.Item("stlp")) = True, "", dtreader.Item("stlp"))
                r(5) = dtreader.Item("sts")
                ' Status is 1 unless ssts reads "N" or "0"; a NULL ssts is first replaced by cn(161).
                r(6) = 1
                If Ssts = "N" OrElse Ssts = "0" Then
                    r(6) = 0
                End If
                DTSls.Rows.Add(r)
            End While
            dtreader.Close()
        Catch ex As Exception
            ' On a read error the message is shown and the rows added so far stay in the grid.
            MessageBox.Show(cn(123) & ex.Message)
        End Try
        Conn.Close()
        Me.Cursor = Cursors.Default
    End Sub
    Sub Pclear()
        ' Resets to an empty new record with Save and Delete both disabled and the errors cleared.
        TBarMgr.Tools(1).SharedProps.Enabled = False
        TBarMgr.Tools(2).SharedProps.Enabled = False
        ErrProv.Clear()
        ' Baru must become True before TBoxKode is emptied. Otherwise TBoxKode_TextChanged would
        ' see a locked code that differs from Scl and put it back.
        Baru = True

        TBoxKode.Text = ""
        TBoxNama.Text = ""
        TBoxalamat.Text = ""
        TBoxTlp.Text = ""
        TBoxrem.Text = ""
        DtpTgl.Value = Now
        Scl = ""
        Sn = ""
        Salmt = ""
        Stlp = ""
        Srem = ""
        ' With the snapshot set to this moment, DtpTgl_KeyUp flags the date as changed once the
        ' picker differs from it.
        Ssts = Now
        ' Reloads the grid so it shows the save or delete just done.
        Ptampil()
        TBoxKode.Focus()
    End Sub
    Private Sub BtnUNew_Click(sender As Object, e As EventArgs) Handles BtnUNew.Click
        ' If a record is loaded, Baru is still False here, so TBoxKode_TextChanged restores Scl
        ' and sets the error. The second clear below, which runs after Baru is True and the errors
        ' are cleared, is what empties the code box. Unlike Pclear, this does not reload the grid.
        TBoxKode.Text = ""
        TBoxNama.Text = ""
        TBoxalamat.Text = ""
        TBoxTlp.Text = ""
        TBoxrem.Text = ""
        DtpTgl.Value = Now
        Scl = ""
        Sn = ""
        Salmt = ""
        Stlp = ""
        Srem = ""
        Ssts = Now
        Baru = True
        TBarMgr.Tools(1).SharedProps.Enabled = False
        TBarMgr.Tools(2).SharedProps.Enabled = False
        ErrProv.Clear()
        TBoxKode.Text = ""
        TBoxKode.Focus()
    End Sub

    Private Sub TBoxKode_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxKode.KeyUp
        ' Enter moves to the name box; the code itself gets no change tracking.
        If e.KeyCode = Keys.Enter Then
            TBoxNama.Focus()
        End If
    End Sub

    Private Sub TBoxNama_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxNama.KeyUp
        ' Enter moves forward and Escape moves back through the chain code, name, address, phone,
        ' date, remark and back to name. Exit Sub keeps these keys from counting as edits.
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxalamat.Focus()
                Exit Sub
            Case Keys.Escape
                TBoxKode.Focus()
                Exit Sub
        End Select
        ' Enables Save when the name differs from the snapshot, which needs Kadd for a new record
        ' and Kedit for a loaded one. Save stays enabled even if the text is typed back to its old
        ' value. The address, phone, date and remark handlers follow the same rule.
        If TBoxNama.Text <> Sn Then
            If Baru = True Then
                If RightsVar.Kadd Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            ElseIf RightsVar.Kedit Then
                TBarMgr.Tools(1).SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub TBoxalamat_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxalamat.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxTlp.Focus()
                Exit Sub
            Case Keys.Escape
                TBoxNama.Focus()
                Exit Sub
        End Select
        If TBoxalamat.Text <> Salmt Then
            If Baru = True Then
                If RightsVar.Kadd Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            ElseIf RightsVar.Kedit Then
                TBarMgr.Tools(1).SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub TBoxTlp_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxTlp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                DtpTgl.Focus()
                Exit Sub
            Case Keys.Escape
                TBoxalamat.Focus()
                Exit Sub
        End Select
        If TBoxTlp.Text <> Stlp Then
            If Baru = True Then
                If RightsVar.Kadd Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            ElseIf RightsVar.Kedit Then
                TBarMgr.Tools(1).SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(sender As Object, e As KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxrem.Focus()
                Exit Sub
            Case Keys.Escape
                TBoxTlp.Focus()
                Exit Sub
        End Select
        ' Compares the full picker value, time part included, with the snapshot Ssts.
        If DtpTgl.Value <> Ssts Then
            If Baru = True Then
                If RightsVar.Kadd Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            ElseIf RightsVar.Kedit Then
                TBarMgr.Tools(1).SharedProps.Enabled = True
            End If
        End If
    End Sub
    Private Sub DtpTgl_ValueChanged(sender As Object, e As EventArgs) Handles DtpTgl.ValueChanged
        ' Compares against Ssts.Date, the midnight of the snapshot day, and applies the same
        ' rights rule as the KeyUp handlers.
        If DtpTgl.Value <> Ssts.Date Then
            If Baru = True Then
                If RightsVar.Kadd Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            ElseIf RightsVar.Kedit Then
                TBarMgr.Tools(1).SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub TBoxrem_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxrem.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxNama.Focus()
                Exit Sub
            Case Keys.Escape
                DtpTgl.Focus()
                Exit Sub
        End Select
        ' Remark edits are compared with Srem, which maps to the drem column.
        If TBoxrem.Text <> Srem Then
            If Baru = True Then
                If RightsVar.Kadd Then
                    TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            ElseIf RightsVar.Kedit Then
                TBarMgr.Tools(1).SharedProps.Enabled = True
            End If
        End If
    End Sub
    Private Sub Psimpan(ByVal Cf As String)
        Me.Cursor = Cursors.WaitCursor
        Dim Bsimpan As Boolean = False
        ' Both checks run before the method returns, so an empty code and an empty name are marked
        ' together.
        If TBoxKode.Text.Trim = "" Then
            ErrProv.SetError(TBoxKode, cn(191))
            Bsimpan = True
        End If
        If TBoxNama.Text.Trim = "" Then
            ErrProv.SetError(TBoxNama, cn(238))
            Bsimpan = True
        End If
        ' And binds tighter than Or, so this reads Bsimpan Or (Baru And deleting). It stops on a
        ' missing code or name, and it stops a delete while no row is loaded from the grid.
        If Bsimpan Or Baru And Cf = cn(186) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Every parameter is added up front, whatever statement follows; each statement uses only
        ' the ones it names.
        Dim Conn As New MySqlConnection
        Dim Cmd As New MySqlCommand
        Conn = KlsKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim S As String = ""
        Try
            Conn.Open()
            Cmd.Connection = Conn
            Cmd.Parameters.AddWithValue("@scomp", Ps_comID)
            Cmd.Parameters.AddWithValue("@scd", TBoxKode.Text)
            Cmd.Parameters.AddWithValue("@snm", TBoxNama.Text)
            Cmd.Parameters.AddWithValue("@salmt1", TBoxalamat.Text)
            Cmd.Parameters.AddWithValue("@stlp", TBoxTlp.Text)
            ' The date is sent as yyyy-MM-dd text, so a picker value that carries a time of day is
            ' stored as that day alone.
            Cmd.Parameters.AddWithValue("@sts", DtpTgl.Value.ToString("yyyy-MM-dd"))
            Cmd.Parameters.AddWithValue("@drem", TBoxrem.Text)
            ' One timestamp and one user serve as the creation stamp (wtbuat, wbuat) on insert and
            ' as the change stamp (wtubah, wubah) on update.
            Cmd.Parameters.AddWithValue("@waktu", Now)
            Cmd.Parameters.AddWithValue("@wuser", Ps_User)
            If Cf = cn(186) Then
                ' A delete matches on code and company only; the other fields play no part.
                S = "delete from sls where scd=@scd and scomp=@scomp"
                Cmd.CommandText = S
                Cmd.ExecuteNonQuery()
            Else
                If Baru Then
                    ' An insert writes the typed values directly and ignores the snapshots.
                    S = "insert into sls(wtbuat,wbuat,scomp,scd,snm,salmt1,stlp,sts,drem) "
                    S = S & "values(@waktu,@wuser,@scomp,@scd,@snm,@salmt1,@stlp,@sts,@drem)"
                Else
                    ' For a loaded record the SET list holds only the changed columns, in the
                    ' order name, address, phone, remark, date. For example, if only the name and
                    ' phone changed, S becomes snm=@snm,stlp=@stlp. It then gets the change stamp
                    ' and becomes update sls set snm=@snm,stlp=@stlp,wtubah=@waktu,wubah=@wuser
                    ' where scd=@scd and scomp=@scomp.
                    If TBoxNama.Text <> Sn Then
                        If S.Trim = "" Then
                            S = "snm=@snm"
                        Else
                            S = S & ",snm=@snm"
                        End If
                    End If
                    If TBoxalamat.Text <> Salmt Then
                        If S.Trim = "" Then
                            S = "salmt1=@salmt1"
                        Else
                            S = S & ",salmt1=@salmt1"
                        End If
                    End If
                    If TBoxTlp.Text <> Stlp Then
                        If S.Trim = "" Then
                            S = "stlp=@stlp"
                        Else
                            S = S & ",stlp=@stlp"
                        End If
                    End If
                    If TBoxrem.Text <> Srem Then
                        If S.Trim = "" Then
                            S = "drem=@drem"
                        Else
                            S = S & ",drem=@drem"
                        End If
                    End If
                    If DtpTgl.Value <> Ssts Then
                        If S.Trim = "" Then
                            S = "sts=@sts"
                        Else
                            S = S & ",sts=@sts"
                        End If
                    End If
                    If S.Trim <> "" Then
                        S = S & ",wtubah=@waktu,wubah=@wuser"
                        ' TBoxKode_TextChanged reverts any edit to the code while a record is
                        ' loaded, so the where clause names the loaded code.
                        S = "update sls set " & S & " where scd=@scd and scomp=@scomp"
                    End If
                End If
                ' If nothing changed, S stays empty and no statement runs, but the success message
                ' and Pclear still follow.
                If S.Trim <> "" Then
                    Cmd.CommandText = S
                    Cmd.ExecuteNonQuery()
                End If
            End If
            Sr = ""
            If Cf = cn(186) Then
                ' Both messages start with the name in the box; the suffix is cn(218) for a delete
                ' and cn(239) for a save.
                MessageBox.Show(TBoxNama.Text & cn(218))
            Else
                MessageBox.Show(TBoxNama.Text & cn(239))
            End If
        Catch ex As Exception
            ' On failure the connection is closed and the method returns before Pclear.
            MessageBox.Show(cn(75) & ex.Message)
            Conn.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Conn.Close()
        Me.Cursor = Cursors.Default
        ' Pclear runs only after the statement succeeded, so a failed save keeps the typed fields.
        Pclear()
    End Sub

    Private Sub Gridsls_AfterRowActivate(sender As Object, e As EventArgs) Handles Gridsls.AfterRowActivate
        ' Column 1 holds the code that Ptampil put in r(1); a row with an empty code loads
        ' nothing.
        If Gridsls.ActiveRow.Cells(1).Text <> "" Then
            ptampil2(Gridsls.ActiveRow.Cells(1).Text)
        End If
    End Sub

    Sub ptampil2(strkey As String)
        Me.Cursor = Cursors.WaitCursor
        Dim Conn As New MySqlConnection
        Conn = KlsKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' Save and Delete are disabled first. If no sls row matches, they stay off and the fields
        ' and Baru keep their values.
        TBarMgr.Tools(1).SharedProps.Enabled = False
        TBarMgr.Tools(2).SharedProps.Enabled = False
        Try
            Conn.Open()
            Dim ql As String = "Select * from sls where scd=@scd and scomp=@scomp"
            Dim CmdTampil As New MySqlCommand(ql, Conn)
            CmdTampil.Parameters.AddWithValue("@scd", strkey)
            CmdTampil.Parameters.AddWithValue("@scomp", Ps_comID)
            Dim dtreader As MySqlDataReader = CmdTampil.ExecuteReader
            While dtreader.Read
                ' Each matching row overwrites the snapshots and the boxes, so if several rows
                ' share this code and company, the last one read wins.
                Scl = strkey
                TBoxNama.Text = IIf(IsDBNull(dtreader.Item("snm")), "", dtreader.Item("snm"))
                Sn = TBoxNama.Text
                Salmt = IIf(IsDBNull(dtreader.Item("salmt1")), "", dtreader.Item("salmt1"))
                Stlp = IIf(IsDBNull(dtreader.Item("stlp")), "", dtreader.Item("stlp"))
                Srem = IIf(IsDBNull(dtreader.Item("drem")), "", dtreader.Item("drem"))
                ' sts is assigned to the Date field with no NULL check.
                Ssts = dtreader.Item("sts")

                ' Scl is assigned before this line. When Baru is already False from a previous
                ' row, TBoxKode_TextChanged then sees the same value and neither reverts nor flags
                ' it.
                TBoxKode.Text = Scl
                TBoxalamat.Text = Salmt
                TBoxTlp.Text = Stlp
                TBoxrem.Text = Srem
                DtpTgl.Value = Ssts
                ' From here the record counts as loaded: the code box is locked and Save updates
                ' rather than inserts. Delete is enabled only with RightsVar.Kdel.
                Baru = False
                If RightsVar.Kdel Then
                    TBarMgr.Tools(2).SharedProps.Enabled = True
                End If
            End While
            dtreader.Close()
        Catch ex As Exception
            MessageBox.Show(cn(123) & ex.Message)
        End Try
        Conn.Close()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TBoxKode_TextChanged(sender As Object, e As EventArgs) Handles TBoxKode.TextChanged
        ' While a record is loaded, any edit to the code is undone and marked with cn(190).
        ' Setting Text back to Scl fires this handler again, which then finds the values equal and
        ' stops.
        If Baru = False And TBoxKode.Text <> Scl Then
            ErrProv.SetError(TBoxKode, cn(190))
            TBoxKode.Text = Scl
            TBoxKode.Focus()
        End If
    End Sub

    Private Sub Gridsls_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles Gridsls.CellChange
        If e.Cell.DataChanged Then
            ' The key is lowercased before matching, so the column key matches whatever its case.
            Select Case e.Cell.Column.Key.ToLower
                Case "datacolumn7"
                    Dim Conn As New MySqlConnection
                    Dim Cmd As New MySqlCommand
                    Conn = KlsKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    Try
                        Conn.Open()
                        ' A cell value of 1 writes ssts=1 and any other value writes 0, for the
                        ' code in column 1 of the active row. Ptampil reads that 1 or 0 back as
                        ' the status.
                        S = "update sls set ssts=" & If(e.Cell.Value = 1, 1, 0) & " where scd=@scd and scomp=@scomp"
                        Cmd.Connection = Conn
                        Cmd.CommandText = S
                        Cmd.Parameters.AddWithValue("@scd", Gridsls.ActiveRow.Cells(1).Text.Trim)
                        Cmd.Parameters.AddWithValue("@scomp", Ps_comID)
                        Cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' CancelUpdate reverts the cell so the grid does not show a status the
                        ' database refused.
                        e.Cell.CancelUpdate()
                        MessageBox.Show(cn(75) & ex.Message)
                    End Try
                    Conn.Close()
            End Select
        End If
    End Sub

    ' Hidden lookup: these texts are named only by number; they are read by name from the
    ' program's resources, none of which is shipped here, so each reads as Nothing.
    Private Function cn(ByVal n As Integer) As String
        ' Builds the key from cn and the number, so cn(176) asks the resource manager for the
        ' entry named cn176.
        Return My.Resources.ResourceManager.GetString("cn" & n)
    End Function
End Class
