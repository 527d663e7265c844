' Runs a maintenance screen with three tabs for locations, operators and machines. One toolbar
' serves all three tabs: each click is routed by the tool's index and by the active tab's key.
' Pclear and the three New buttons reset the inputs together with the remembered earlier values.
' Ptampil fills the location table, and RefreshOpr and RefreshMsn fill the operator and machine
' lists; each query is scoped to the current company ID. Ptampil reuses the form-level connection
' field, while the two list loaders open their own connection on each call.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class FrmLokasi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the connection, through F_con, for every load on this form.
    ''' </summary>
    Dim Fgen As New WELTEVIK
    ''' <summary>
    ''' Handed unchanged to the print form when the print tool is clicked.
    ''' </summary>
    Dim JenisPrint As Integer
    Dim Sqlstr As String
    Dim Aksi As Boolean 'true = new false=edit
    ''' <summary>
    ''' Used only by Ptampil and replaced with a fresh connection on each call.
    ''' </summary>
    Dim Con As MySqlConnection
    ''' <summary>
    ''' These hold the earlier location values and each tab's earlier category. The reset paths
    ''' clear them together with the inputs, so the stored values and the screen start out equal.
    ''' </summary>
    Dim KodeTmp, NamaTmp, Remtmp, KatLamaLokasi, KatLamaOpr, KatLamaMsn As String

    Private Sub TBarM_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarM.ToolClick
        ' The action is chosen by the tool's position, not its key, so reordering the toolbar's
        ' tools changes what each one does.
        Dim Fil As Integer = e.Tool.Index
        Select Case Fil
            Case 0
                Call Pclear()
                Call Ptampil()
            Case 1
                ' The tabs are told apart only by comparing the active tab's key with looked-up
                ' keys; a tab matching none of them does nothing.
                Dim Tabac As String = TabCtrl.ActiveTab.Key
                If Tabac = Keterangan(77) Then 'Lokasi 
                    Call Prefsh("")
                    Call Ptampil()
                ElseIf Tabac = Keterangan(162) Then 'Operator 
                    Call Prefshopr("")
                    Call RefreshOpr()
                ElseIf Tabac = Keterangan(166) Then 'Machine 
                    Call Prefshmsn("")
                    Call RefreshMsn()
                End If
            Case 2
                Dim Tabac As String = TabCtrl.ActiveTab.Key
                If Tabac = Keterangan(77) Then 'Lokasi 
                    ' This is the same per-tab dispatch as case 1, but it passes "Newdata" instead
                    ' of an empty string.
                    Call Prefsh("Newdata")
                    Call Ptampil()
                ElseIf Tabac = Keterangan(162) Then 'Operator 
                    Call Prefshopr("Newdata")
                    Call RefreshOpr()
                ElseIf Tabac = Keterangan(166) Then 'Machine 
                    Call Prefshmsn("Newdata")
                    Call RefreshMsn()
                End If
            Case 3
                Dim Frprint As New FrmLokasiPrint
                Dim Main As FrmMain
                ' The print form is made a child of the same MDI parent, so it opens as a sibling
                ' window rather than a modal dialog.
                Main = Me.MdiParent
                Frprint.intfprint = JenisPrint
                Frprint.MdiParent = Main
                Frprint.Show()
            Case 4
                Me.Close()
        End Select
    End Sub

    Public Sub Pclear()
        TBarM.Tools(Keterangan(250)).SharedProps.Enabled = False
        TBarM.Tools(Keterangan(243)).SharedProps.Enabled = True
        ErrProv.Clear()

        'ini lokasi
        TBoxKode.Text = ""
        TBoxNama.Text = ""
        TBoxRem.Text = ""
        ' The category combo and KatLamaLokasi are reset to the same looked-up text, so the
        ' category starts out unchanged.
        CBoxPKat.Text = Keterangan(91)

        KodeTmp = ""
        NamaTmp = ""
        Remtmp = ""
        KatLamaLokasi = Keterangan(91)

        '-----ini operator

        TBoxOperator.Text = ""
        KatLamaOpr = ""

        '-----ini masin
        TBoxMEsin.Text = ""
        KatLamaMsn = ""


        'Aktifkan textbox yang pertama
        Dim Tabac As String = TabCtrl.ActiveTab.Key
        If Tabac = Keterangan(77) Then 'Lokasi 
            TBoxKode.Focus()
        ElseIf Tabac = Keterangan(162) Then 'Operator 
            TBoxOperator.Focus()
        ElseIf Tabac = Keterangan(166) Then 'Machine 
            TBoxMEsin.Focus()
        End If

    End Sub

    Private Sub BtnTNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTNew.Click

        ' Switches to new-record mode, but clears only the machine input; the location and
        ' operator fields keep their contents.
        AKSI = True
        TBoxMEsin.Text = ""
        KatLamaMsn = ""
        TBarM.Tools(Keterangan(3)).SharedProps.Enabled = True 'Save
        TBarM.Tools(Keterangan(251)).SharedProps.Enabled = True 'Batal
        ErrProv.Clear()
        TBoxMEsin.Focus()

    End Sub

    ''' <summary>
    ''' Repeats the location part of Pclear without touching the other tabs or the toolbar tools
    ''' that Pclear toggles.
    ''' </summary>
    Private Sub BtnUNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUNew.Click
        TBoxKode.Text = ""
        TBoxNama.Text = ""
        TBoxRem.Text = ""
        CBoxPKat.Text = Keterangan(91)

        KodeTmp = ""
        NamaTmp = ""
        Remtmp = ""
        KatLamaLokasi = Keterangan(91)
        AKSI = True
        TBarM.Tools(Keterangan(3)).SharedProps.Enabled = True 'Save
        TBarM.Tools(Keterangan(251)).SharedProps.Enabled = True 'Batal
        ErrProv.Clear()
        TBoxKode.Focus()
    End Sub

    Private Sub BtnKNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnKNew.Click
        ' Same pattern as the machine button, but it clears only the operator input.
        AKSI = True
        TBoxOperator.Text = ""
        KatLamaOpr = ""
        TBarM.Tools(Keterangan(3)).SharedProps.Enabled = True 'Save
        TBarM.Tools(Keterangan(251)).SharedProps.Enabled = True 'Batal
        ErrProv.Clear()
        TBoxOperator.Focus()

    End Sub

    Public Sub Ptampil()
        Dim ktmp As Integer
        ' Save and Batal are enabled before loading, so they stay enabled even if the query fails.
        TBarM.Tools(Keterangan(3)).SharedProps.Enabled = True 'Save
        TBarM.Tools(Keterangan(251)).SharedProps.Enabled = True 'Batal
        Me.Cursor = Cursors.WaitCursor
        Con = Fgen.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        'ini lokasi
        Sqlstr = Keterangan(1729) & Ps_comID & Keterangan(1699)

        ktmp = Keterangan(94)
        ' The table is emptied before the query runs, so a failed load leaves it empty rather than
        ' showing stale rows.
        DTLokasi.Rows.Clear()
        Try
            Con.Open()
            Cmd = New MySqlCommand(Sqlstr, Con)
            Dim Dread As MySqlDataReader
            Dread = Cmd.ExecuteReader
            Do While Dread.Read
                Dim Kdlok As String = IIf(IsDBNull(Dread(Keterangan(94))), "", Dread(Keterangan(94)))
                Dim NaLok As String = IIf(IsDBNull(Dread(Keterangan(1674))), "", Dread(Keterangan(1674)))
                Dim Jeniz As String = IIf(IsDBNull(Dread(Keterangan(1678))), "", Dread(Keterangan(1678)))
                Dim Remar As String = IIf(IsDBNull(Dread(Keterangan(1684))), "", Dread(Keterangan(1684)))
                ' The remark is compared after trimming and upper-casing, so " abc " matches as
                ' "ABC". A value matching none of the four cases keeps its original text.
                Dim mmm As String = Remar.Trim.ToUpper
                Select Case mmm
                    Case Keterangan(1686)
                        Remar = Keterangan(91)
                    Case Keterangan(1687)
                        Remar = Keterangan(1161)
                    Case Keterangan(1689)
                        Remar = Keterangan(1157)
                    Case Keterangan(1690)
                        Remar = Keterangan(1075)
                End Select

                ' Rows with a blank code are dropped and do not advance the counter. For example,
                ' with codes "A", "", "B", the two kept rows get start+step and start+2×step in
                ' column 0.
                If Not Kdlok.Trim = "" Then
                    ktmp = ktmp + Keterangan(96)
                    Dim Newrow As DataRow = DTLokasi.NewRow()
                    Newrow(0) = ktmp
                    Newrow(1) = Kdlok
                    Newrow(2) = NaLok
                    Newrow(3) = Jeniz
                    Newrow(4) = Remar
                    DTLokasi.Rows.Add(Newrow)
                End If
            Loop
            Dread.Close()
        Catch ex As Exception
            Dim Mboxs As DialogResult
            Mboxs = MessageBox.Show(Keterangan(1691) & ex.Message.ToString)
        End Try
        ' Closing after the Try means the connection is closed and the cursor restored even when
        ' the query raised an error.
        Con.Close()
        Me.Cursor = Cursors.Default

    End Sub

    Public Sub RefreshOpr()
        Dim Conopr As New MySqlConnection
        ' A new local connection is opened here, so this load does not disturb the shared Con
        ' field.
        Conopr = Fgen.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Conopr.Open()
            Dim SqlEmp As String = Keterangan(1692) & Ps_comID & Keterangan(1693)
            Dim Cmdemp As New MySqlCommand(SqlEmp, Conopr)
            Dim DreadEmp As MySqlDataReader
            DreadEmp = Cmdemp.ExecuteReader
            ' The list is cleared only once the reader is open, so a failed query leaves the
            ' previous names in place.
            LBoxOperator.Items.Clear()
            Dim Operatortmp As String
            Do While DreadEmp.Read
                ' A null name becomes an empty entry, so the list still holds one line per row
                ' returned.
                Operatortmp = IIf(IsDBNull(DreadEmp(Keterangan(323))), "", DreadEmp(Keterangan(323)))
                LBoxOperator.Items.Add(Operatortmp)
            Loop
            DreadEmp.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
        Conopr.Close()
    End Sub

    Public Sub RefreshMsn()

        Dim Conmachine As New MySqlConnection
        Conmachine = Fgen.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Conmachine.Open()
            ' Uses the same query suffix and name column as the operator list; only the opening
            ' fragment differs.
            Dim SqlMsn As String = Keterangan(1694) & Ps_comID & Keterangan(1693)
            Dim Cmdmsn As New MySqlCommand(SqlMsn, Conmachine)
            Dim DreadMsn As MySqlDataReader
            DreadMsn = Cmdmsn.ExecuteReader
            LBoxMesin.Items.Clear()
            Dim MsnTmp As String
            Do While DreadMsn.Read

                MsnTmp = IIf(IsDBNull(DreadMsn(Keterangan(323))), "", DreadMsn(Keterangan(323)))
                LBoxMesin.Items.Add(MsnTmp)

            Loop
            DreadMsn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
        Conmachine.Close()

    End Sub

    ' Hidden lookup: these texts and numbers (SQL, tool and tab keys, column names, counters) are
    ' named only by number; they are read by name from the program's resources, none of which is
    ' shipped here, so each reads as 0.
    Private Function Keterangan(ByVal n As Integer) As Integer
        ' The resource name is "Keterangan" followed by the number, so 77 reads "Keterangan77".
        ' Val reads only the leading numeric part of the text, and CInt rounds the result to an
        ' Integer.
        Return CInt(Val(My.Resources.ResourceManager.GetString("Keterangan" & n)))
    End Function
End Class
