' Loads the group detail and related tabs of the group form and shades alternate grid rows. When
' the active tab changes, the toolbar buttons are reset from the rights flags, errors are cleared,
' and the active GridGroup row drives what loads. Tab "1" copies that row into the edit fields and
' FGroupCode, while tabs "2" to "4" pass the row's Group text to p_GroupRights, p_GroupStore or
' p_GroupUser.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Drawing
Partial Public Class FrmGroup
    Inherits System.Windows.Forms.Form

    Dim FAdd As Boolean
    Dim FNm As String
    Dim FGroupCode As Integer

    Private Sub TabSCtl_ActiveTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) Handles TabSCtl.ActiveTabChanged
        TBarMgr.Tools(Pk_Save).SharedProps.Enabled = AddGRight
        TBarMgr.Tools(Pk_Delete).SharedProps.Enabled = DelGRight
        ' Reset to False whenever the active tab changes.
        FAdd = False
        ErrProv.Clear()

        ' New is only set when Ps_ap11 equals Su_Level; otherwise it keeps its previous state.
        If Ps_ap11 = Su_Level Then
            TBarMgr.Tools(Pk_New).SharedProps.Enabled = AddGRight
        End If
        Try
            Select Case e.Tab.Key
                Case "1"
                    FNm = GridGroup.ActiveRow.Cells("Group").Text
                    TBoxGGroup.Text = GridGroup.ActiveRow.Cells("Group").Text
                    TBoxGnm.Text = GridGroup.ActiveRow.Cells("Nama").Text
                    ' CInt throws on a non-numeric or empty Kd, which ends in the Catch.
                    FGroupCode = CInt(GridGroup.ActiveRow.Cells("Kd").Value)
                    ' Clearing first means any Akses value other than cYes leaves the box
                    ' unchecked.
                    ChkBoxGAccess.Checked = False
                    If (GridGroup.ActiveRow.Cells("Akses").Value = cYes) Then
                        ChkBoxGAccess.Checked = True
                    End If
                Case "2"
                    p_GroupRights(GridGroup.ActiveRow.Cells("Group").Text)
                Case "3"
                    p_GroupStore(GridGroup.ActiveRow.Cells("Group").Text)
                Case "4"
                    p_GroupUser(GridGroup.ActiveRow.Cells("Group").Text)
            End Select
        Catch ex As Exception
            ' Any exception, such as no active row, ends the handler silently, possibly after only
            ' some fields were filled.
            Return
        End Try
    End Sub

    Private Sub GridBra_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridBra.InitializeRow
        ' Index is zero-based, so rows 0, 2 and 4 (the first, third and fifth) turn Khaki and
        ' odd-indexed rows keep the default colour.
        If e.Row.Index Mod 2 = 0 Then e.Row.CellAppearance.BackColor = System.Drawing.Color.Khaki

    End Sub

    Private Sub GridGroup_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridGroup.InitializeRow
        If e.Row.Index Mod 2 = 0 Then e.Row.CellAppearance.BackColor = System.Drawing.Color.Khaki

    End Sub

    Private Sub GridUser_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridUser.InitializeRow
        If e.Row.Index Mod 2 = 0 Then e.Row.CellAppearance.BackColor = System.Drawing.Color.Khaki

    End Sub

    ''' <summary>
    ''' Same shading as the handlers above but with no Handles clause, so it runs only where
    ''' attached with AddHandler.
    ''' </summary>
    Private Sub Grid_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        If e.Row.Index Mod 2 = 0 Then e.Row.CellAppearance.BackColor = System.Drawing.Color.Khaki

    End Sub
End Class
