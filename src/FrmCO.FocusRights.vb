Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

#Region "Variabel"
    ''' <summary>
    ''' GotFocus reads cUser, so it must be assigned before the form can receive focus.
    ''' </summary>
    Dim cUser As New WELTEVIKUser
    Dim MenuAktif As String = ""
#End Region
    ''' <summary>
    ''' Activated fires each time the form becomes active again, so the cursor goes back to the
    ''' order number on every return.
    ''' </summary>
    Private Sub FrmCO_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo.Select()
    End Sub

    Private Sub FrmCO_ActivatedRights(sender As Object, e As EventArgs) Handles Me.Activated
        ' Rights are re-applied on every focus gain, not once at load, so switching back to this
        ' form picks up the group's current rights.
        cUser.F_frmrights(Ps_Group, Me.Name)

        ' This reads RightsVar.Kview after the F_frmrights call, so Print copies whatever
        ' view right that call has just set.
        TBarMgr.Tools("Print").SharedProps.Enabled = RightsVar.Kview

        ' Only an empty MenuAktif enables New_, and any other value disables it. In Visual
        ' Basic, Nothing = "" is True, so an unset MenuAktif also enables it.
        If MenuAktif = "" Then
            TBarMgr.Tools("New_").SharedProps.Enabled = True
        Else
            TBarMgr.Tools("New_").SharedProps.Enabled = False

        End If

    End Sub

End Class
