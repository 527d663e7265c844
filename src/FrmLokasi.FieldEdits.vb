Imports WELTEVIK.DML
Partial Public Class FrmLokasi
    Inherits System.Windows.Forms.Form

    Dim TDrag As Boolean
    Dim BornTxt As String
    Dim BornCmb As String
    Dim BornCmbPKat As String
    ''' <summary>
    ''' Enter only moves focus and never enables Save. Any other key enables Save when the name
    ''' differs from LNama. Nothing here disables Save, so typing the original name back leaves it
    ''' enabled.
    ''' </summary>
    Private Sub TBoxNama_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNama.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxRem.Focus()
            Case Else
                If TBoxNama.Text <> LNama Then
                    ' Either way (TDrag set or not) the check reads TabCtrl.ActiveTab.Key. Save is
                    ' enabled only when that value equals "P1".
                    If TDrag Then
                        If TabCtrl.ActiveTab.Key = "P1" Then
                            TBarM.Tools("BSave").SharedProps.Enabled = True
                        End If
                    Else
                        If TabCtrl.ActiveTab.Key = "P1" Then
                            TBarM.Tools("BSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
    Private Sub TBoxRem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxRem.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter in remarks sends focus back to the code field.
                TBoxKode.Focus()

            Case Else

                ' The remarks baseline is LRem.
                If TBoxRem.Text <> LRem Then
                    If TDrag Then

                        If TabCtrl.ActiveTab.Key = "P1" Then
                            TBarM.Tools("BSave").SharedProps.Enabled = True
                        End If
                    Else

                        If TabCtrl.ActiveTab.Key = "P1" Then
                            TBarM.Tools("BSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
    Private Sub CBoxPKat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBoxPKat.SelectedIndexChanged
        Try
            ' This compares the shown text, so picking another item with identical text does not
            ' enable Save.
            If CBoxPKat.Text <> PKatLama Then

                If TDrag Then

                    If TabCtrl.ActiveTab.Key = "P1" Then
                        TBarM.Tools("BSave").SharedProps.Enabled = True
                    End If
                Else

                    If TabCtrl.ActiveTab.Key = "P1" Then
                        TBarM.Tools("BSave").SharedProps.Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
