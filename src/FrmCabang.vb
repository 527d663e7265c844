' Drives a record maintenance form. On load and on focus it reads the user's rights and uses them
' to enable the delete toolbar tool and the New button, and the load also fills the list through
' Ptampil. Toolbar clicks are routed by tool index and, for save and edit, by the active tab key
' to either the main record routines or the address routines, and each of these is followed by a
' reload. Pclear and the New button both blank the input boxes, reset both date pickers to now and
' empty the class-level Temp fields.
#Region "Imports"

Imports Infragistics.Win.UltraWinToolbars

#End Region

Partial Public Class FrmCab
    Inherits System.Windows.Forms.Form

#Region "Sub"

    Private Sub FrmCab_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TBoxKode.Focus()
    End Sub

    Private Sub FrmCab_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' RightsVar is read right after ClssUser.F_frmrights is called with Ps_ID10 and this
        ' form's Name, so the call must come first.
        ClssUser.F_frmrights(Ps_ID10, Me.Name)
        TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = RightsVar.Kedit
        If UserLevel = "SYSTEM" Then
            TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = RightsVar.Kdel
        Else
            TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = RightsVar.Kdel
        End If

        ' The New button follows the Add right only when AuthRead is "Y". Otherwise it keeps
        ' whatever state it already had.
        If AuthRead = "Y" Then
            BtnUNew.Enabled = RightsVar.Kadd
        End If
    End Sub

    Private Sub FrmCab_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs before the form is first activated, so the same rights setup is done here too,
        ' and Ptampil then fills the list.
        ClssUser.F_frmrights(Ps_ID10, Me.Name)
        TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = RightsVar.Kedit

        If UserLevel = "SYSTEM" Then
            TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = RightsVar.Kdel
        Else
            TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = RightsVar.Kdel
        End If

        If AuthRead = "Y" Then
            BtnUNew.Enabled = RightsVar.Kadd
        End If
        Ptampil()
    End Sub

    Private Sub TBarMgr_ToolClick(sender As Object, e As ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' The index is the tool's position in the toolbar manager. 0 clears and reloads, 1 and 2
        ' dispatch by tab, and 4 closes. Any other index, such as 3, does nothing.
        Select Case e.Tool.Index
            Case 0
                Pclear()
                Ptampil()
            Case 1
                ' Tab key "First" works on the main record and "Second" on the addresses. Any
                ' other tab key does nothing.
                Select Case TabCtrl.ActiveTab.Key
                    Case "First"
                        ' An empty argument saves (inserts or updates) the record and "Edit" deletes it.
                        ' The list is reloaded afterwards to show the result.
                        SimpanSaveAdd("")
                        Ptampil()
                    Case "Second"
                        PsaveAddr("")
                        ' The address list reloads using the Kode of the active address row, or
                        ' the branch code box when GridAddr has no active row.
                        PtampilAddr(If(GridAddr.ActiveRow IsNot Nothing, GridAddr.ActiveRow.Cells("Kode").Text, TBoxKode.Text))
                End Select
            Case 2
                Select Case TabCtrl.ActiveTab.Key
                    Case "First"
                        SimpanSaveAdd("Edit")
                        Ptampil()
                    Case "Second"
                        ' The address list reloads the same way as in the save case, this time
                        ' after PsaveAddr is called with "Edit".
                        PsaveAddr("Edit")
                        PtampilAddr(If(GridAddr.ActiveRow IsNot Nothing, GridAddr.ActiveRow.Cells("Kode").Text, TBoxKode.Text))
                End Select
            Case 4
                Close()
        End Select
    End Sub

    ''' <summary>
    ''' Prepares the form for fresh entry without touching AddAbl. It also re-enables the exit tool
    ''' and disables the rollback tool, which the New button does not do.
    ''' </summary>
    Public Sub Pclear()
        TBarMgr.Tools("KeluarToolbar").SharedProps.Enabled = True
        TBarMgr.Tools("RollbackToolbar").SharedProps.Enabled = False
        ErrProv.Clear()
        TBoxKode.Text = ""
        TBoxNama.Text = ""
        DTPtgl.Value = Now

        TBoxKacab.Text = ""

        TBoxNpwp.Text = ""
        TBoxPKP.Text = ""
        DTPpkp.Value = Now

        TBoxalamat.Text = ""
        TBoxKota.Text = ""
        TBoxPos.Text = ""
        TBoxTlp.Text = ""
        TBoxFax.Text = ""
        TBoxWeb.Text = ""
        TBoxEmail.Text = ""
        TBoxRem.Text = ""

        ' The Temp values are class fields, so they keep their contents between records unless
        ' they are cleared here along with the boxes.
        Tempcdper = ""
        Tempcpem = ""
        Tempdper = Now
        TempCket = ""

        TempcdperKeu = ""
        TempcpemKeu = ""
        Tempdper2 = Now
        TempCketKeu = ""

        TempcdperBank = ""
        TempcpemBank = ""
        TempCketBank = ""
        TempNPWPBank = ""
        TempAdmBank = ""

        TempJbtSales = ""
        TempCketSales = ""

        TBoxKode.Focus()
    End Sub

    ''' <summary>
    ''' Blanks the same boxes and Temp fields as Pclear but leaves the exit and rollback tools as
    ''' they are.
    ''' </summary>
    Private Sub BtnUNew_Click(sender As Object, e As EventArgs) Handles BtnUNew.Click
        TBoxKode.Text = ""
        TBoxNama.Text = ""
        DTPtgl.Value = Now

        TBoxKacab.Text = ""

        TBoxNpwp.Text = ""
        TBoxPKP.Text = ""
        DTPpkp.Value = Now

        TBoxalamat.Text = ""
        TBoxKota.Text = ""
        TBoxPos.Text = ""
        TBoxTlp.Text = ""
        TBoxFax.Text = ""
        TBoxWeb.Text = ""
        TBoxEmail.Text = ""
        TBoxRem.Text = ""

        Tempcdper = ""
        Tempcpem = ""
        Tempdper = Now
        TempCket = ""

        TempcdperKeu = ""
        TempcpemKeu = ""
        Tempdper2 = Now
        TempCketKeu = ""

        TempcdperBank = ""
        TempcpemBank = ""
        TempCketBank = ""
        TempNPWPBank = ""
        TempAdmBank = ""

        TempJbtSales = ""
        TempCketSales = ""

        ' Sets AddAbl and turns off the delete tool, and Pclear does neither of these.
        AddAbl = True
        TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = False
        TBarMgr.Tools("HapusToolbar").SharedProps.Enabled = False
        ErrProv.Clear()
        TBoxKode.Focus()

    End Sub
#End Region

End Class
