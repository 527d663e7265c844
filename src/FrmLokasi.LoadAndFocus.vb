' Window for locations that, on load, clears the add and cancel-print flags, disables save and
' delete, and calls PTampil; each time it gets focus, it sets the toolbar and new buttons from
' RightsVar for the user's group.
Partial Public Class FrmLokasi
    Inherits System.Windows.Forms.Form

    Dim cls As New WELTEVIKUser
    Dim tambah As Boolean
    Dim Batalprint As Boolean

    Private Sub FrmLokasi_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        TBoxKode.Focus()
    End Sub

    Private Sub FrmLokasi_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        ' Runs before any RightsVar flag below is read, on every focus.
        cls.F_frmrights(Ps_Group, Me.Text)

        TBarM.Tools("BSave").SharedProps.Enabled = RightsVar.Kadd
        ' Staff never get delete, whatever Kdel holds.
        If Ps_Group = "Staff" Then
            TBarM.Tools("BDel").SharedProps.Enabled = False
        Else
            TBarM.Tools("BDel").SharedProps.Enabled = RightsVar.Kdel
        End If


        ' Other groups leave these three buttons in whatever state they already have.
        If Ps_Group = "Direksi" Then
            BtnUNew.Enabled = RightsVar.Kadd
            BtnTNew.Enabled = RightsVar.Kadd
            BtnKNew.Enabled = RightsVar.Kadd
        End If
    End Sub

    Private Sub FrmLokasi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cls.F_frmrights(Ps_Group, Me.Text)

        tambah = False

        ' Save and delete start disabled and change only in the focus handler.
        TBarM.Tools("BSave").SharedProps.Enabled = False
        TBarM.Tools("BDel").SharedProps.Enabled = False
        Batalprint = False
        PTampil()
    End Sub
End Class
