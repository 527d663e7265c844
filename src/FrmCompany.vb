''' <summary>
''' Shows and edits a single company record, row ID=1 of the Company table in a MySQL database. On
''' load, ptampil reads that row into the text boxes and date pickers, then psalin copies every
''' shown value into the T-prefixed fields, which serve as the baseline for change detection. The
''' KeyUp and ValueChanged handlers compare each control with its baseline and enable toolbar tool 1
''' when the value differs and the rights flag allows it. Clicking tool 1 runs psimpan, which builds
''' an UPDATE from only the changed columns, runs it, and resets the baseline through psalin.
''' </summary>
Public Class FrmCompany

    Dim P As New WELTEVIK
    Dim User As New WELTEVIKUser
    ''' <summary>
    ''' psimpan and ptampil declare local variables named con and CMD, so those methods work with
    ''' their locals and never touch this field or CMD below.
    ''' </summary>
    Dim con As New MySql.Data.MySqlClient.MySqlConnection
    Dim msg As String
    Dim sql As String
    Dim CMD As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' Decides which right gates the save tool in the two date pickers' ValueChanged handlers: Kadd
    ''' when True, Kedit otherwise.
    ''' </summary>
    Public Boobaru As Boolean
    ''' <summary>
    ''' TNama through Tpkp hold the values the controls showed after the last load or save. Every
    ''' change check compares against them, so psalin must refresh them whenever the form and the
    ''' database agree again.
    ''' </summary>
    Dim TNama As String
    Dim Ttgl As Date
    Dim TEmail As String
    Dim TNpwp As String
    Dim TPos As String
    Dim Ttlp As String
    Dim TFax As String
    Dim TWeb As String
    Dim Talamat As String
    Dim TKota As String
    Dim TPerson As String
    Dim TNPKP As String
    Dim Tpkp As Date

    ''' <summary>
    ''' Puts the caret in the name box each time the form becomes active.
    ''' </summary>
    Private Sub FrmCompany_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        TBoxNama.Focus()
    End Sub
    ''' <summary>
    ''' Also handles every activation. It reapplies the rights, disables tool 0 and hides tool 2,
    ''' but leaves tool 1 as it is, so a pending save stays available after switching windows.
    ''' </summary>
    Private Sub FrmCompany_ActivatedRights(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Form Rights
        User.F_frmrights(Ps_ID10, Me.Name)
        ' These settings follow the F_frmrights call, so they hold whatever that call does to the
        ' toolbar.
        Me.TBarMgr.Tools(0).SharedProps.Enabled = False
        Me.TBarMgr.Tools(2).SharedProps.Visible = False
        'End Create Form Rights
    End Sub
    ''' <summary>
    ''' Applies the rights, starts with tools 0 and 1 disabled and tool 2 hidden, then loads the
    ''' record through ptampil.
    ''' </summary>
    Private Sub FrmCompany_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Form Rights
        User.F_frmrights(Ps_ID10, Me.Name)
        Me.TBarMgr.Tools(1).SharedProps.Enabled = False
        Me.TBarMgr.Tools(0).SharedProps.Enabled = False
        Me.TBarMgr.Tools(2).SharedProps.Visible = False
        'End Create Form Rights

        Call ptampil()
    End Sub
    ''' <summary>
    ''' Dispatches on tool index: 1 saves and 4 closes the form. Indexes 0, 2 and 3 are matched but
    ''' do nothing.
    ''' </summary>
    Private Sub TBarMgr_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        Select Case e.Tool.Index
            Case 1
                Call psimpan()
            Case 2, 3, 0
            Case 4
                Me.Close()
        End Select
    End Sub
    Private Sub psimpan()
        Dim Sqlstr As String
        Dim con As New MySql.Data.MySqlClient.MySqlConnection
        Dim CMD As New MySql.Data.MySqlClient.MySqlCommand

        Me.Cursor = Cursors.WaitCursor
        ' A blank or whitespace-only name stops the save before any connection is made. The error
        ' icon stays on the box until a later save passes this check.
        If TBoxNama.Text.Trim = "" Then
            ErrProv.SetError(TBoxNama, "Company name must be filled")
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ErrProv.SetError(TBoxNama, "")
        End If

        ' The connection comes from P.F_con with the shared server settings. It is opened inside
        ' the Try, so a failure to open is reported by the Catch below.
        con = P.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Sqlstr = ""

        Try
            con.Open()

            ' The comparison is exact and case-sensitive, so adding only a trailing space counts
            ' as a change, even though the emptiness check above used Trim.
            If TBoxNama.Text <> TNama Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "GZN=@GZN"
                Else
                    Sqlstr = Sqlstr & ", GZN=@GZN"
                End If
                CMD.Parameters.AddWithValue("@GZN", TBoxNama.Text)
            End If
            ' Dates compare on the day only, so a difference in time of day alone does not count
            ' as a change. The value is sent as a "yyyy/MM/dd" string.
            If DTPtgl.Value.Date <> Ttgl.Date Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "StartEfective=@StartEfective"
                Else
                    Sqlstr = Sqlstr & ", StartEfective=@StartEfective"
                End If
                CMD.Parameters.AddWithValue("@StartEfective", DTPtgl.Value.ToString("yyyy/MM/dd"))
            End If
            If TBoxNpwp.Text <> TNpwp Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "NPWP=@NPWP"
                Else
                    Sqlstr = Sqlstr & ", NPWP=@NPWP"
                End If
                CMD.Parameters.AddWithValue("@NPWP", TBoxNpwp.Text)
            End If
            If TBoxPKP.Text <> TNPKP Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "NPKP=@NPKP"
                Else
                    Sqlstr = Sqlstr & ", NPKP=@NPKP"
                End If
                CMD.Parameters.AddWithValue("@NPKP", TBoxPKP.Text)
            End If
            If DTPpkp.Value.Date <> Tpkp.Date Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "PKP=@PKP"
                Else
                    Sqlstr = Sqlstr & ", PKP=@PKP"
                End If
                CMD.Parameters.AddWithValue("@PKP", DTPpkp.Value.ToString("yyyy/MM/dd"))
            End If
            If TBoxalamat.Text <> Talamat Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "Alamat=@Alamat"
                Else
                    Sqlstr = Sqlstr & ", Alamat=@Alamat"
                End If
                CMD.Parameters.AddWithValue("@Alamat", TBoxalamat.Text)
            End If
            ' Controls and columns are not named alike: TBoxKota writes Alamat2 and, below,
            ' TBoxPos writes Print2. These are the same columns ptampil reads into those boxes.
            If TBoxKota.Text <> TKota Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "Alamat2=@Alamat2"
                Else
                    Sqlstr = Sqlstr & ", Alamat2=@Alamat2"
                End If
                CMD.Parameters.AddWithValue("@Alamat2", TBoxKota.Text)
            End If
            If TBoxPos.Text <> TPos Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "Print2=@Print2"
                Else
                    Sqlstr = Sqlstr & ", Print2=@Print2"
                End If
                CMD.Parameters.AddWithValue("@Print2", TBoxPos.Text)
            End If
            If TBoxTlp.Text <> Ttlp Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "Phone=@Phone"
                Else
                    Sqlstr = Sqlstr & ", Phone=@Phone"
                End If
                CMD.Parameters.AddWithValue("@Phone", TBoxTlp.Text)
            End If
            If TBoxFax.Text <> TFax Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "Fax=@Fax"
                Else
                    Sqlstr = Sqlstr & ", Fax=@Fax"
                End If
                CMD.Parameters.AddWithValue("@Fax", TBoxFax.Text)
            End If
            If TBoxWeb.Text <> TWeb Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "Website=@Website"
                Else
                    Sqlstr = Sqlstr & ", Website=@Website"
                End If
                CMD.Parameters.AddWithValue("@Website", TBoxWeb.Text)
            End If
            If TBoxEmail.Text <> TEmail Then
                If Sqlstr.Trim = "" Then
                    Sqlstr = "Email=@Email"
                Else
                    Sqlstr = Sqlstr & ", Email=@Email"
                End If
                CMD.Parameters.AddWithValue("@Email", TBoxEmail.Text)
            End If

            ' The audit columns ComputerName (the local machine name) and UserUpdate (Ps_User) are
            ' added only when at least one field changed. Only then is the list wrapped into the
            ' UPDATE for row ID=1.
            If Sqlstr.Trim <> "" Then
                Sqlstr = Sqlstr & ", ComputerName=@ComputerName, UserUpdate=@UserUpdate"
                CMD.Parameters.AddWithValue("@ComputerName", My.Computer.Name)
                CMD.Parameters.AddWithValue("@UserUpdate", Ps_User)
                Sqlstr = "Update Company set " & Sqlstr & " Where ID=1"
            End If

            ' With nothing changed, no statement runs. After a successful update, psalin resets
            ' the baseline to the saved values, so the same edit is not sent again.
            If Sqlstr.Trim <> "" Then
                CMD.Connection = con
                CMD.CommandText = Sqlstr
                CMD.ExecuteNonQuery()
                Call psalin()
            End If

            ' Shown after any pass without an exception, including one where no field differed and
            ' nothing was written.
            MessageBox.Show(TBoxNama.Text & " saved successfully")

        Catch ex As Exception
            ' Any exception, from opening the connection through running the update, lands here.
            ' The baseline is not refreshed, so the unsaved edits still count as changes.
            MessageBox.Show("Failed to save data : " & ex.Message)
        End Try

        ' Reached after both success and failure, because the Catch handles the exception.
        con.Close()
        con.Dispose()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads row ID=1 into the controls. A NULL text column becomes an empty string and a NULL date
    ''' becomes the current date and time. psalin inside the loop makes the baseline equal what is
    ''' shown. If no row comes back, the controls keep their previous contents and the baseline is
    ''' left unchanged.
    ''' </summary>
    Public Sub ptampil()
        Dim con As New MySql.Data.MySqlClient.MySqlConnection
        con = P.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim dtreader As MySql.Data.MySqlClient.MySqlDataReader
        ' Save and tool 0 are switched off before reading, so a reload starts with no save
        ' pending.
        Me.TBarMgr.Tools(1).SharedProps.Enabled = False
        Me.TBarMgr.Tools(0).SharedProps.Enabled = False
        Try
            con.Open()
            Dim sql As String = "Select * From Company Where ID=1"
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, con)
            dtreader = cmd.ExecuteReader
            While dtreader.Read
                ' IIf evaluates both of its arguments, so the column is read either way; only the
                ' IsDBNull test chooses which value is assigned.
                TBoxNama.Text = IIf(IsDBNull(dtreader!GZN), "", dtreader!GZN)
                ' Assigning the date pickers raises their ValueChanged handlers while the baseline
                ' still holds the older values, which can enable tool 1 partway through the load.
                DTPtgl.Value = IIf(IsDBNull(dtreader!StartEfective), Now, dtreader!StartEfective)
                TBoxNpwp.Text = IIf(IsDBNull(dtreader!NPWP), "", dtreader!NPWP)
                TBoxPKP.Text = IIf(IsDBNull(dtreader!NPKP), "", dtreader!NPKP)
                DTPpkp.Value = IIf(IsDBNull(dtreader!PKP), Now, dtreader!PKP)
                TBoxalamat.Text = IIf(IsDBNull(dtreader!Alamat), "", dtreader!Alamat)
                TBoxKota.Text = IIf(IsDBNull(dtreader!Alamat2), "", dtreader!Alamat2)
                TBoxPos.Text = IIf(IsDBNull(dtreader!Print2), "", dtreader!Print2)
                TBoxTlp.Text = IIf(IsDBNull(dtreader!Phone), "", dtreader!Phone)
                TBoxFax.Text = IIf(IsDBNull(dtreader!Fax), "", dtreader!Fax)
                TBoxWeb.Text = IIf(IsDBNull(dtreader!Website), "", dtreader!Website)
                TBoxEmail.Text = IIf(IsDBNull(dtreader!Email), "", dtreader!Email)

                Call psalin()
            End While
            dtreader.Close()
            ' Disables tool 1 again, undoing anything the ValueChanged handlers enabled during the
            ' fill above.
            Me.TBarMgr.Tools(1).SharedProps.Enabled = False
        Catch ex As Exception
            MessageBox.Show("Failed to load data : " & ex.Message)
        End Try
        con.Close()
        con.Dispose()
    End Sub

    ''' <summary>Keeps a copy of what the boxes show, which the change handlers compare with.</summary>
    Private Sub psalin()
        ' Called after each loaded row and after each successful update. The dates are stored with
        ' their time, but the change checks use only the date part.
        TNama = TBoxNama.Text
        Ttgl = DTPtgl.Value
        TNpwp = TBoxNpwp.Text
        TNPKP = TBoxPKP.Text
        Tpkp = DTPpkp.Value
        Talamat = TBoxalamat.Text
        TKota = TBoxKota.Text
        TPos = TBoxPos.Text
        Ttlp = TBoxTlp.Text
        TFax = TBoxFax.Text
        TWeb = TBoxWeb.Text
        TEmail = TBoxEmail.Text
    End Sub

    ''' <summary>
    ''' Each KeyUp handler pairs navigation with a change check. Enter moves focus to the next
    ''' field. Any other key enables tool 1 when the text differs from its baseline and
    ''' RightsVar.Kedit is set. Tool 1 is never disabled here, so typing a value back to its
    ''' original leaves save enabled.
    ''' </summary>
    Private Sub TBoxNama_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNama.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                DTPtgl.Focus()
            Case Else
                If TBoxNama.Text <> TNama Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' From here on, Backspace moves focus to the previous field in the same order. Because it is
    ''' matched before Case Else, it skips the change check.
    ''' </summary>
    Private Sub DTPtgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPtgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxNpwp.Focus()
            Case Keys.Back
                TBoxNama.Focus()
            Case Else
                If DTPtgl.Value.Date <> Ttgl.Date Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Fires for keyboard, mouse and code-driven changes, including the load in ptampil. The
    ''' comparison ignores the time of day.
    ''' </summary>
    Private Sub DTPtgl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPtgl.ValueChanged
        If DTPtgl.Value.Date <> Ttgl.Date Then
            If Boobaru = True Then
                If RightsVar.Kadd Then
                    Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If RightsVar.Kedit Then
                    Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                End If

            End If
        End If
    End Sub

    Private Sub TBoxNpwp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNpwp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxPKP.Focus()
            Case Keys.Back
                DTPtgl.Focus()
            Case Else
                If TBoxNpwp.Text <> TNpwp Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub TBoxPKP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPKP.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                DTPpkp.Focus()
            Case Keys.Back
                TBoxNpwp.Focus()
            Case Else
                If TBoxPKP.Text <> TNPKP Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub DTPpkp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPpkp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxalamat.Focus()
            Case Keys.Back
                TBoxPKP.Focus()
            Case Else
                If DTPpkp.Value.Date <> Tpkp.Date Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same rule as DTPtgl_ValueChanged, applied to the second date picker against Tpkp.
    ''' </summary>
    Private Sub DTPpkp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPpkp.ValueChanged
        If DTPpkp.Value.Date <> Tpkp.Date Then
            If Boobaru = True Then
                If RightsVar.Kadd Then
                    Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If RightsVar.Kedit Then
                    Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub TBoxalamat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxalamat.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxKota.Focus()
            Case Keys.Back
                DTPpkp.Focus()
            Case Else
                If TBoxalamat.Text <> Talamat Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxKota_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKota.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxPos.Focus()
            Case Keys.Back
                TBoxalamat.Focus()
            Case Else
                If TBoxKota.Text <> TKota Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub TBoxPos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPos.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxTlp.Focus()
            Case Keys.Back
                TBoxKota.Focus()
            Case Else
                If TBoxPos.Text <> TPos Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub TBoxTlp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxTlp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxFax.Focus()
            Case Keys.Back
                TBoxPos.Focus()
            Case Else
                If TBoxTlp.Text <> Ttlp Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter from TBoxFax goes to TBoxPerson before TBoxWeb, so the focus order differs from the
    ''' column order used in psimpan.
    ''' </summary>
    Private Sub TBoxFax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxFax.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxPerson.Focus()
            Case Keys.Back
                TBoxTlp.Focus()
            Case Else
                If TBoxFax.Text <> TFax Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub TBoxPerson_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPerson.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxWeb.Focus()
            Case Keys.Back
                TBoxFax.Focus()
            Case Else
                If TBoxPerson.Text <> TPerson Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub TBoxWeb_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxWeb.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxEmail.Focus()
            Case Keys.Back
                TBoxPerson.Focus()
            Case Else
                If TBoxWeb.Text <> TWeb Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter on the last box wraps around to the name box, which closes the navigation loop.
    ''' </summary>
    Private Sub TBoxEmail_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxEmail.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxNama.Focus()
            Case Keys.Back
                TBoxWeb.Focus()
            Case Else
                If TBoxEmail.Text <> TEmail Then
                    If RightsVar.Kedit Then
                        Me.TBarMgr.Tools(1).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
End Class
