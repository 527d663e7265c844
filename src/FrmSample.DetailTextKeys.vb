' Moves the cursor through four detail text boxes in a fixed chain on Enter, and turns on the "PO"
' toolbar tool once any box differs from its stored starting text. Each KeyUp handler reads the
' shared addMode, recordStatus and per-box original fields. In add mode only the add right
' decides; otherwise the edit right decides, together with a record status that must differ from
' resource text 27802. The handlers only ever set the tool to enabled, so in this code it never
' turns back off.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Microsoft.Win32
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True selects the add-right check in every handler; False selects the edit-right check plus
    ''' the record status test.
    ''' </summary>
    Private addMode As Boolean
    ''' <summary>
    ''' Compared against resource text 27802 in edit mode; VB's &lt;&gt; treats Nothing as an empty
    ''' string, so if both are Nothing or empty the tool stays off.
    ''' </summary>
    Private recordStatus As String
    ''' <summary>
    ''' Baselines for the matching boxes; a box counts as changed only when its text differs, with
    ''' Nothing treated as equal to an empty box.
    ''' </summary>
    Private originalWarna As String
    Private originalKelengkapan As String
    Private originalMasalah As String
    Private originalPeraturan As String
    Private originalKeterangan As String
    ' The add and edit rights (RightsVar) and their allowed mark.
    Private Class ModAccess
        Public Shared ReadOnly Property AddRight As String
            Get
                Return If(RightsVar.Kadd, "Y", "N")
            End Get
        End Property
        Public Shared ReadOnly Property EditRight As String
            Get
                Return If(RightsVar.Kedit, "Y", "N")
            End Get
        End Property
    End Class
    Private Class AccessConst
        ''' <summary>
        ''' Both marks are "Y", so a right passes only when its RightsVar flag is True; ToUpper on
        ''' "Y" or "N" changes nothing.
        ''' </summary>
        Public Const AddAllowed As String = "Y", EditAllowed As String = "Y"
    End Class
    ' Hidden lookup: the record status is named only by number. It is read by name from the
    ' program's resources, the way My.Resources does; none is shipped here, so it reads as Nothing.
    Private Class StringStore
        ''' <summary>
        ''' GetString returns Nothing when no resource has that name; for example, nomor 27802 looks
        ''' up the name StringStore27802.
        ''' </summary>
        Public Shared Function GetText(ByVal nomor As Integer) As String
            Return My.Resources.ResourceManager.GetString("StringStore" & nomor)
        End Function
    End Class

    Private Sub TBoxWarna_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxWarna.KeyUp
        Dim keyCode As System.Windows.Forms.Keys = e.KeyCode
        ' Enter only moves focus and never enables the tool, even for a changed box; any other
        ' key, including arrows or Shift, reruns the change test.
        Select Case keyCode
            Case System.Windows.Forms.Keys.Enter
                Call TBoxKelengkapan.Focus()
            Case Else
                If TBoxWarna.Text <> originalWarna Then
                    If addMode = True Then
                        If ModAccess.AddRight.ToUpper = AccessConst.AddAllowed Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        ' And evaluates both sides, so GetText runs even when the edit right is
                        ' "N". With EditRight "Y", recordStatus "X" and GetText returning Nothing,
                        ' "X" <> Nothing is True and the tool is enabled.
                        If ModAccess.EditRight.ToUpper = AccessConst.EditAllowed And recordStatus <> StringStore.GetText(27802) Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Second link in the Enter chain, with the same enable rule as TBoxWarna_KeyUp applied against
    ''' its own baseline.
    ''' </summary>
    Private Sub TBoxKelengkapan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKelengkapan.KeyUp
        Dim keyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case keyCode
            Case System.Windows.Forms.Keys.Enter
                Call TboxMasalah.Focus()
            Case Else
                If TBoxKelengkapan.Text <> originalKelengkapan Then
                    If addMode = True Then
                        If ModAccess.AddRight.ToUpper = AccessConst.AddAllowed Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If ModAccess.EditRight.ToUpper = AccessConst.EditAllowed And recordStatus <> StringStore.GetText(27802) Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Third link in the Enter chain; a change counts only against originalMasalah, whatever the
    ''' other boxes hold.
    ''' </summary>
    Private Sub TboxMasalah_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxMasalah.KeyUp
        Dim keyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case keyCode
            Case System.Windows.Forms.Keys.Enter
                Call TboxPeraturan.Focus()
            Case Else
                If TboxMasalah.Text <> originalMasalah Then
                    If addMode = True Then
                        If ModAccess.AddRight.ToUpper = AccessConst.AddAllowed Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If ModAccess.EditRight.ToUpper = AccessConst.EditAllowed And recordStatus <> StringStore.GetText(27802) Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Last link of the chain; its rule matches the other three handlers, checked against
    ''' originalPeraturan.
    ''' </summary>
    Private Sub TboxPeraturan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxPeraturan.KeyUp
        Dim keyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case keyCode
            Case System.Windows.Forms.Keys.Enter
                Call TBoxKeterangan.Focus()
            Case Else
                If TboxPeraturan.Text <> originalPeraturan Then
                    If addMode = True Then
                        If ModAccess.AddRight.ToUpper = AccessConst.AddAllowed Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If ModAccess.EditRight.ToUpper = AccessConst.EditAllowed And recordStatus <> StringStore.GetText(27802) Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

End Class
