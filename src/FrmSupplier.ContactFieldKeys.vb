' Handles key releases in five supplier contact boxes: the Up and Down arrows move focus along a
' fixed chain (TBoxKode, Email, Web, Negara, Person, Fax, TBoxTlp), and any other key compares the
' box text with a stored value. When the text differs, the TBSave toolbar tool is enabled,
' provided the user holds the right that fits the mode. VisInputData picks that right: Kadd when
' False, Kedit when True. These handlers only ever enable the tool. Retyping the original value
' leaves it enabled.
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolBars
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.SqlClient

Partial Public Class FrmSupplier
    Inherits System.Windows.Forms.Form

    Private IsNew As Boolean
    Private ffaxBeforeEdit As String
    Private fwebBeforeEdit As String
    Private femailBeforeEdit As String
    ''' <summary>
    ''' Unlike the other boxes, which compare against shared values such as Fax or Email, the person
    ''' box compares against this field.
    ''' </summary>
    Private fpersonBeforeEdit As String

    ''' <summary>
    ''' Up goes to TBoxPerson and Down to TBoxTlp, so the fax box sits between person and telephone
    ''' in the arrow chain.
    ''' </summary>
    Private Sub TBoxFax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxFax.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                TBoxPerson.Focus()
            Case Keys.Down
                TBoxTlp.Focus()
            Case Else
                ' For example, if Fax holds "021" and the user types "1", the box reads "0211".
                ' That differs, so with VisInputData False and Kadd True, TBSave becomes enabled.
                If TBoxFax.Text <> Fax Then
                    ' If the mode's right is missing, nothing changes and TBSave keeps whatever
                    ' state it already had.
                    If Not VisInputData Then
                        If RightsVar.Kadd Then
                            TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                            Return
                        End If
                    ElseIf RightsVar.Kedit Then
                        TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Up goes to TBoxNegara and Down to TBoxFax.
    ''' </summary>
    Private Sub TBoxPerson_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPerson.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                TBoxNegara.Focus()
            Case Keys.Down
                TBoxFax.Focus()
            Case Else
                ' Any key that leaves the text unchanged, such as Shift alone, fails this test and
                ' does nothing.
                If TBoxPerson.Text <> fpersonBeforeEdit Then
                    If Not VisInputData Then
                        If RightsVar.Kadd Then
                            TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                            Return
                        End If
                    ElseIf RightsVar.Kedit Then
                        TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Up goes to TBoxWeb and Down to TBoxPerson.
    ''' </summary>
    Private Sub TBoxNegara_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNegara.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                TBoxWeb.Focus()
            Case Keys.Down
                TBoxPerson.Focus()
            Case Else
                ' Country is the reference value for this box.
                If TBoxNegara.Text <> Country Then
                    If Not VisInputData Then
                        If RightsVar.Kadd Then
                            TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                            Return
                        End If
                    ElseIf RightsVar.Kedit Then
                        TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Up goes to TBoxEmail and Down to TBoxNegara.
    ''' </summary>
    Private Sub TBoxWeb_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxWeb.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                TBoxEmail.Focus()
            Case Keys.Down
                TBoxNegara.Focus()
            Case Else
                ' WebSpplr is the reference value for this box.
                If TBoxWeb.Text <> WebSpplr Then
                    If Not VisInputData Then
                        If RightsVar.Kadd Then
                            TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                            Return
                        End If
                    ElseIf RightsVar.Kedit Then
                        TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Up leaves the contact chain for TBoxKode, and Down goes to TBoxWeb.
    ''' </summary>
    Private Sub TBoxEmail_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxEmail.KeyUp
        Select Case e.KeyCode
            Case Keys.Up
                TBoxKode.Focus()
            Case Keys.Down
                TBoxWeb.Focus()
            Case Else
                ' Email is the reference value for this box.
                If TBoxEmail.Text <> Email Then
                    If Not VisInputData Then
                        If RightsVar.Kadd Then
                            TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                            Return
                        End If
                    ElseIf RightsVar.Kedit Then
                        TBarMgr.Tools("TBSave").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

End Class
