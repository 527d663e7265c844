#Region "Imports"
Imports MySql.Data.MySqlClient
#End Region

Partial Public Class FrmCab
    Inherits System.Windows.Forms.Form

#Region "Deklarasi - Layout Set & Parameter"
    ''' <summary>
    ''' Kpgn supplies the connection that GridAddr_BeforeRowsDeleted opens for its delete statement.
    ''' </summary>
    Dim Kpgn As New WELTEVIK
    Dim er As Boolean
    Dim seabut As String
    ''' <summary>
    ''' These fields hold copies of the active GridStore row. GridStore_AfterRowActivate fills them
    ''' and then pushes each one into its matching control.
    ''' </summary>
    Dim KODE As String
    Dim KACAB As String
    Dim NPWP As String
    Dim NOFPKP As String
    Dim TGLFPKP As Date
    Dim ALAMAT As String
    Dim KOTA As String
    Dim KODEPOS As String
    Dim PHONE As String
    Dim FAX As String
    Dim WEBSITE As String
    Dim EMAIL As String
    Dim MEMO As String
    Dim TGLDIB As Date
#End Region

#Region "Event Control"

    ''' <summary>
    ''' Rows with an empty Branch cell are ignored. On the PBAddr tab the row is copied into the
    ''' fields and the edit boxes. On the PBSubSbu tab only the addresses for the row's CbgInit are
    ''' loaded, through PtampilAddr.
    ''' </summary>
    Private Sub GridStore_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridStore.AfterRowActivate
        If Not GridStore.ActiveRow.Cells("Branch").Text = "" Then
            Select Case TabCtrl.ActiveTab.Key
                Case PBAddr
                    Dim sparsi As String
                    sparsi = GridStore.ActiveRow.Cells("CbgInit").Text
                    TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = True
                    TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = True
                    KODE = GridStore.ActiveRow.Cells("CbgInit").Text
                    TBoxNama.Text = GridStore.ActiveRow.Cells("Branch").Text
                    TBoxKode.Text = KODE
                    seabut = TBoxNama.Text
                    ' TGLDIB and TGLFPKP are assigned straight from the cells' values, so these
                    ' cells must hold dates for the Date fields to accept them.
                    TGLDIB = GridStore.ActiveRow.Cells("CbgCreateDt").Value
                    KACAB = GridStore.ActiveRow.Cells("CbgPKP").Text
                    NPWP = GridStore.ActiveRow.Cells("CbgNPWP").Text
                    ' Fields are matched to columns by explicit name, and the names differ. For
                    ' example, NOFPKP is read from Region and PHONE from CbgClosing.
                    NOFPKP = GridStore.ActiveRow.Cells("Region").Text
                    TGLFPKP = GridStore.ActiveRow.Cells("CbgTgl").Value
                    ALAMAT = GridStore.ActiveRow.Cells("Alamat").Text
                    KOTA = GridStore.ActiveRow.Cells("KOTA").Text
                    KODEPOS = GridStore.ActiveRow.Cells("CbgPosKota").Text
                    PHONE = GridStore.ActiveRow.Cells("CbgClosing").Text
                    FAX = GridStore.ActiveRow.Cells("Fax").Text
                    WEBSITE = GridStore.ActiveRow.Cells("CbgPaper").Text
                    EMAIL = GridStore.ActiveRow.Cells("e-mail").Text
                    MEMO = GridStore.ActiveRow.Cells("CbgRem").Text
                    DTPtgl.Value = TGLDIB
                    TBoxKacab.Text = KACAB
                    TBoxNpwp.Text = NPWP
                    TBoxPKP.Text = NOFPKP
                    DTPpkp.Value = TGLFPKP
                    TBoxalamat.Text = ALAMAT
                    TBoxKota.Text = KOTA
                    TBoxPos.Text = KODEPOS
                    TBoxTlp.Text = PHONE
                    TBoxFax.Text = FAX
                    TBoxWeb.Text = WEBSITE
                    TBoxEmail.Text = EMAIL
                    TBoxRem.Text = MEMO

                    ' Clearing er and the error marks means a newly chosen row starts with no
                    ' errors left over from the last one.
                    er = False
                    ErrProv.Clear()
                    ' Rollback is enabled only when KacabEdt equals ModeSave; in any other mode
                    ' its state is left as it was.
                    If KacabEdt = ModeSave Then
                        TBarMgr.Tools("RollbackToolbar").SharedProps.Enabled = True
                        Exit Sub
                    Else
                    End If
                Case PBSubSbu
                    PtampilAddr(GridStore.ActiveRow.Cells("CbgInit").Text)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The grid's own prompt is turned off, so this handler decides. When KacabEdt is 0 the delete
    ''' is cancelled at once. In any other mode the user must answer Yes, and No cancels. The prompt
    ''' and the database step both read the active row.
    ''' </summary>
    Private Sub GridAddr_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridAddr.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        Dim Ans As DialogResult
        If KacabEdt = 0 Then
            e.Cancel = True
            Exit Sub
        Else
        End If
        'Look At The Answer.
        Ans = MessageBox.Show(StrRes.GetText(37389) & GridAddr.ActiveRow.Cells("Index").Value & StrRes.GetText(37412), StrRes.GetText(37437), MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If Ans = DialogResult.No Then
            e.Cancel = True
            Exit Sub
        Else
        End If

        ' A database statement runs only when the active row's Index is 1. Its text is built from
        ' resource strings around the branch code and that index. Any other row leaves the grid
        ' without a database call.
        If GridAddr.ActiveRow.Cells("Index").Value = 1 Then
            Dim hapus As Integer
            Dim conhps As New MySqlConnection
            Dim wot As String
            wot = GridStore.ActiveRow.Cells("CbgInit").Text
            hapus = GridAddr.ActiveRow.Cells("Index").Value

            conhps = Kpgn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
            Try
                conhps.Open()
                qry = StrRes.GetText(148890) & wot & StrRes.GetText(35433) & hapus
                sqlcom = New MySqlCommand(qry, conhps)
                sqlcom.ExecuteNonQuery()
            Catch ex As Exception
                ' The error is shown and not rethrown, so the grid delete still goes ahead and the
                ' connection below is closed either way.
                Dim mes As DialogResult = MessageBox.Show(StrRes.GetText(2316) & ex.Message)
            End Try
            conhps.Close()
        End If
    End Sub

    ''' <summary>
    ''' A click on an empty grid adds one blank row. It then activates row MmDefRow and that row's
    ''' VALID cell, and queues the resource key text to it. A grid that already has rows is left
    ''' alone.
    ''' </summary>
    Private Sub GridAddr_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAddr.MouseClick
        If GridAddr.Rows.Count = 0 Then
            Dim _data As System.Data.DataRow
            _data = DtAddr.NewRow()
            _data("INDEX") = ""
            _data("ALAMAT") = ""
            _data("VALID") = ""

            DtAddr.Rows.Add(_data)
            GridAddr.Refresh()
            Dim sukses As Boolean

            sukses = GridAddr.Rows(MmDefRow).Activate()
            sukses = GridAddr.ActiveRow.Cells("VALID").Activate
            SendKeys.Send(StrRes.GetText(37156))
        Else
        End If
    End Sub

    ''' <summary>
    ''' Only real data changes count. A row whose VALID already equals DefEmp enables Rollback only
    ''' when FrmAddrEdt is ModeSave. In ModeNew, VALID is first set to DefEmp, so later edits on the
    ''' same row take the first branch.
    ''' </summary>
    Private Sub GridAddr_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridAddr.CellChange
        If e.Cell.DataChanged Then
            If GridAddr.ActiveRow.Cells("VALID").Value = DefEmp Then
                If FrmAddrEdt = ModeSave Then
                    TBarMgr.Tools("RollbackToolbar").SharedProps.Enabled = True
                    Exit Sub
                Else
                End If
            ElseIf FrmAddrStat = ModeNew Then
                GridAddr.ActiveRow.Cells("VALID").Value = DefEmp
                TBarMgr.Tools("RollbackToolbar").SharedProps.Enabled = True
            Else
            End If
        Else
        End If
    End Sub
#End Region
End Class
