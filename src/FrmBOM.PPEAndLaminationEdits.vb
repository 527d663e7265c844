' Tracks edits to the PPE and lamination fields of the BOM form and turns on the toolbar Save
' button once an edit is seen and the user holds the right permission. Text boxes compare their
' trimmed text with a baseline in the matching X field on each key release, while check boxes
' enable Save on any click without a comparison. Enter in a text box moves the cursor along a
' fixed chain: LF to LS to LSheet to LDuplex, with LSF also joining at LSheet. Enter in PPE or
' LDuplex activates the second tab of TabC. UseProductionDashboardRight is read fresh at every
' event to pick the permission that is checked.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Shared


Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

#Region "TEXTBOX VALIDATION"
    ''' <summary>
    ''' Read at every event rather than cached, so changing it between events changes which
    ''' FrmDashBoard flag later edits are checked against. Its default of False means MasterPlanning
    ''' is checked until something sets it.
    ''' </summary>
    Private UseProductionDashboardRight As Boolean
    ''' <summary>
    ''' Each X field holds the value its text box is compared with (XPPE for TBoxPPE). A trimmed
    ''' text equal to it counts as unchanged.
    ''' </summary>
    Private XPPE As String
    ''' <summary>
    ''' Baselines for the other boxes: XLF for TBoxLF, XLS for TBoxLS, XLSheet for TboxLSheet,
    ''' XLDuplex for TboxLDuplex and XLSF for TboxLSF. A baseline left as Nothing compares equal to
    ''' an empty string under VB's = operator, so an empty box then counts as unchanged.
    ''' </summary>
    Private XLF As String
    Private XLS As String
    Private XLSheet As String
    Private XLDuplex As String
    Private XLSF As String
#End Region

    ''' <summary>
    ''' Runs on every key release, so non-editing keys such as the arrows or Shift also trigger the
    ''' comparison, but with the text still equal to the baseline they enable nothing.
    ''' </summary>
    Private Sub TBoxPPE_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPPE.KeyUp
        Dim keycode As Integer
        keycode = e.KeyValue
        ' Enter (KeyValue 13) only navigates and skips the comparison, so pressing Enter never
        ' enables Save by itself.
        If keycode = Keys.Enter Then
            ' Tabs is indexed from zero, so index 1 activates the second tab of TabC.
            TabC.Tabs(1).Active = True
        Else
            ' Example: with XPPE set to "12", the text " 12 " trims to "12" and counts as
            ' unchanged, while "120" differs and goes on to the permission check.
            If Not (TBoxPPE.Text.Trim = XPPE) Then
                ' UseProductionDashboardRight picks which permission applies: True checks
                ' ProductionDashboard, False checks MasterPlanning. Only the exact string "yes"
                ' grants it. Save is only ever switched on here, never off.
                If UseProductionDashboardRight = True Then
                    If (FrmDashBoard.ProductionDashboard = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                Else
                    If (FrmDashBoard.MasterPlanning = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click counts as an edit without comparing the checked state with any baseline, so clicking
    ''' twice to restore the original state still leaves Save enabled when the user is permitted.
    ''' </summary>
    Private Sub ChkBoxLF1_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLF1.MouseClick
        ' Any exception raised in the block is caught and discarded, so a failed click leaves the
        ' Save button as it was.
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as ChkBoxLF1. The handlers for LF1 through LF5 and for LS1, LS2, LS3 and LS5 each
    ''' repeat it, so a change to the permission rule must be made in every one of them.
    ''' </summary>
    Private Sub ChkBoxLF2_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLF2.MouseClick
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxLF3_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLF3.MouseClick
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxLF4_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLF4.MouseClick
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same check as the other LF check boxes, then moves the cursor to TBoxLF so
    ''' typing can continue there.
    ''' </summary>
    Private Sub ChkBoxLF5_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLF5.MouseClick
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
            ' Runs after the permission check whatever its outcome, and because it sits inside the
            ' Try, a failure here is also discarded.
            TBoxLF.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Compares the text with XLF. Enter passes the cursor to TBoxLS, the next box in the
    ''' lamination chain.
    ''' </summary>
    Private Sub TBoxLF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxLF.KeyUp
        Dim keycode As Integer
        keycode = e.KeyValue
        If keycode = Keys.Enter Then
            TBoxLS.Focus()
        Else
            If Not (TBoxLF.Text.Trim = XLF) Then
                If UseProductionDashboardRight = True Then
                    If (FrmDashBoard.ProductionDashboard = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                Else
                    If (FrmDashBoard.MasterPlanning = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same rule as the LF check boxes, here for the LS group.
    ''' </summary>
    Private Sub ChkBoxLS1_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLS1.MouseClick
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkBoxLS2_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLS2.MouseClick
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ChkBoxLS3_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLS3.MouseClick
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same check as the other LS boxes, then moves the cursor to TBoxLS.
    ''' </summary>
    Private Sub ChkBoxLS5_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxLS5.MouseClick
        Try
            If (UseProductionDashboardRight = True) Then
                If (FrmDashBoard.ProductionDashboard = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            Else
                If (FrmDashBoard.MasterPlanning = "yes") Then
                    TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                End If
            End If
            ' Focus does nothing when the box cannot take focus, for example when it is hidden or
            ' disabled.
            TBoxLS.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Compares the text with XLS. Enter moves the cursor on to TboxLSheet.
    ''' </summary>
    Private Sub TBoxLS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxLS.KeyUp
        Dim keycode As Integer
        keycode = e.KeyValue
        If keycode = Keys.Enter Then
            ' When TboxLSheet cannot take focus, the cursor stays in TBoxLS.
            TboxLSheet.Focus()
        Else
            If Not (TBoxLS.Text.Trim = XLS) Then
                If UseProductionDashboardRight = True Then
                    If (FrmDashBoard.ProductionDashboard = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                Else
                    If (FrmDashBoard.MasterPlanning = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares the text with XLSF. Enter jumps to TboxLSheet, the same target as TBoxLS, so the
    ''' chain after either box continues through TboxLSheet and then TboxLDuplex.
    ''' </summary>
    Private Sub TboxLSF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxLSF.KeyUp
        Dim keycode As Integer
        keycode = e.KeyValue
        If keycode = Keys.Enter Then
            TboxLSheet.Focus()
        Else
            If Not (TboxLSF.Text.Trim = XLSF) Then
                If UseProductionDashboardRight = True Then
                    If (FrmDashBoard.ProductionDashboard = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                Else
                    If (FrmDashBoard.MasterPlanning = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Compares the text with XLSheet. Enter moves the cursor to TboxLDuplex.
    ''' </summary>
    Private Sub TboxLSheet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxLSheet.KeyUp
        Dim keycode As Integer
        keycode = e.KeyValue
        If keycode = Keys.Enter Then
            TboxLDuplex.Focus()
        Else
            If Not (TboxLSheet.Text.Trim = XLSheet) Then
                If UseProductionDashboardRight = True Then
                    If (FrmDashBoard.ProductionDashboard = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                Else
                    If (FrmDashBoard.MasterPlanning = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Last box in the chain: Enter leaves the lamination fields by activating the second tab, the
    ''' same target as TBoxPPE.
    ''' </summary>
    Private Sub TboxLDuplex_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TboxLDuplex.KeyUp
        Dim keycode As Integer
        keycode = e.KeyValue
        If keycode = Keys.Enter Then
            TabC.Tabs(1).Active = True
        Else
            ' As in the other boxes, only the trimmed text is compared, so adding or removing
            ' surrounding spaces alone never enables Save.
            If Not (TboxLDuplex.Text.Trim = XLDuplex) Then
                If UseProductionDashboardRight = True Then
                    If (FrmDashBoard.ProductionDashboard = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                Else
                    If (FrmDashBoard.MasterPlanning = "yes") Then
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

End Class
