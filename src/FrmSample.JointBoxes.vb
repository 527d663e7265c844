' Switches the toolbar's "PO" tool in response to the flute box and the five joint check boxes.
' Each handler turns Checked into 0 or 1 and compares it with a stored integer for that box, and
' it acts only when the two differ. The flute box can only enable the tool, and only when an ID
' matches gstrCD. The joint boxes can only disable it, by one of two level rules chosen by
' bPross6. Pressing Enter in a joint box skips the test and moves focus down the chain J1, J2, J3,
' J4, J5 and then TBoxWarna.
Option Compare Text

Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Chooses the joint-box rule: True tests the user level against HANSIP, and False tests the
	''' access against SALES together with StrGblLvlLokasi6.
	''' </summary>
	Private bPross6 As Boolean
    ''' <summary>
    ''' Compared with StrGblLvlEdit; when it differs from EDIT, SALES access disables the PO tool.
    ''' </summary>
    Private StrGblLvlLokasi6 As String
    ' The user's level and access, and the levels and edit mark that lock the command.
    Private StrGblLvlUser As String = "", StrGblLvlAkses As String = "", StrGblLvlEdit As String = "EDIT"
    ''' <summary>
    ''' Level names that the joint-box handlers match against StrGblLvlUser and StrGblLvlAkses.
    ''' </summary>
    Private Const LvlHansip As String = "HANSIP", LvlSales As String = "SALES"
	Private Prevflute6 As Integer
	''' <summary>
	''' PrevJ1 to PrevJ5 hold the 0 or 1 baseline for ChkBoxJ1 to ChkBoxJ5. As Integers they start
	''' at 0, so ticking a box before any baseline is set counts as a change.
	''' </summary>
	Private PrevJ1 As Integer
    Private PrevJ2 As Integer
	Private PrevJ3 As Integer
    Private PrevJ4 As Integer
	Private PrevJ5 As Integer

	''' <summary>
	''' Click is raised after the box has toggled, so Checked already holds the new state. The test
	''' compares against the loaded record's value, not the previous click, and is the same as the
	''' non-Enter branch of the KeyUp handler: a change enables Save, and nothing here disables it.
	''' </summary>
	Private Sub ChkBoxFlute6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxFlute6.Click
        Dim bCekChange As Integer = 0
		If ChkBoxFlute6.Checked Then
			bCekChange = 1
		End If
		' With MintFlute6 = 0, ticking gives 1 <> 0 and may enable the tool. Unticking again gives
		' 0 = 0 and leaves the tool as it was.
		If bCekChange <> MintFlute6 Then
			If MblnAddState Then
                ' Option Compare Text makes these string tests ignore case, so codes differing
                ' only in case count as equal.
                If Ps_ID10 = gstrCD Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            ElseIf Ps_ID = gstrCD And MstrCommand <> mNoDataCheck Then
                TBarMgr.Tools("PO").SharedProps.Enabled = True
            End If
		End If
	End Sub

	''' <summary>
	''' Runs for every released key. Any key other than Enter repeats the Click handler's test, so
	''' running both for one toggle just sets Enabled to False twice.
	''' </summary>
	Private Sub ChkBoxJ1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxJ1.KeyUp
		Dim KeyNum As Keys = e.KeyCode
        If KeyNum = Keys.Enter Then
            ChkBoxJ2.Focus()
            Exit Sub
        End If
		Dim bCekChange As Integer = 0
		If ChkBoxJ1.Checked Then
			bCekChange = 1
		End If
		' With PrevJ1 = 0, ticking gives 1 <> 0 and the rule runs. Unticking gives 0 = 0 and
		' nothing happens, and no joint handler re-enables the tool.
		If bCekChange <> PrevJ1 Then
			' When bPross6 is set, only the HANSIP user level is blocked, and the access and
			' location values are not consulted.
			If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
		End If
	End Sub

	''' <summary>
	''' The mouse path for ChkBoxJ1, with the same baseline and rule as its KeyUp handler.
	''' </summary>
	Private Sub ChkBoxJ1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxJ1.Click
        Dim bCekChange As Integer = 0
		If ChkBoxJ1.Checked Then
			bCekChange = 1
		End If
		If bCekChange <> PrevJ1 Then
			If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
		End If
	End Sub

	''' <summary>
	''' Enter passes focus to ChkBoxJ3; any other key tests ChkBoxJ2 against PrevJ2.
	''' </summary>
	Private Sub ChkBoxJ2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxJ2.KeyUp
		Dim KeyNum As Keys = e.KeyCode
        If KeyNum = Keys.Enter Then
            ChkBoxJ3.Focus()
            Exit Sub
        End If
        Dim bCekChange As Integer = 0
		If ChkBoxJ2.Checked Then
			bCekChange = 1
		End If
		If bCekChange <> PrevJ2 Then
			If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
		End If
	End Sub

	''' <summary>
	''' Click counterpart of the ChkBoxJ2 key handler, compared against PrevJ2.
	''' </summary>
	Private Sub ChkBoxJ2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxJ2.Click
        Dim bCekChange As Integer = 0
        If ChkBoxJ2.Checked Then
            bCekChange = 1
		End If
		If bCekChange <> PrevJ2 Then
			If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
		End If
	End Sub

	''' <summary>
	''' Enter passes focus to ChkBoxJ4; any other key tests ChkBoxJ3 against PrevJ3.
	''' </summary>
	Private Sub ChkBoxJ3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxJ3.KeyUp
        Dim KeyNum As Keys = e.KeyCode
		If KeyNum = Keys.Enter Then
            ChkBoxJ4.Focus()
            Exit Sub
        End If
        Dim bCekChange As Integer = 0
		If ChkBoxJ3.Checked Then
			bCekChange = 1
		End If
		If bCekChange <> PrevJ3 Then
			If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
		End If
	End Sub

	''' <summary>
	''' Click counterpart for ChkBoxJ3, using the PrevJ3 baseline.
	''' </summary>
	Private Sub ChkBoxJ3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxJ3.Click
        Dim bCekChange As Integer = 0
		If ChkBoxJ3.Checked Then
			bCekChange = 1
		End If
		If bCekChange <> PrevJ3 Then
			If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
		End If
	End Sub

	''' <summary>
	''' Enter passes focus to ChkBoxJ5; any other key tests ChkBoxJ4 against PrevJ4.
	''' </summary>
	Private Sub ChkBoxJ4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxJ4.KeyUp
		Dim KeyNum As Keys = e.KeyCode
        If KeyNum = Keys.Enter Then
            ChkBoxJ5.Focus()
            Exit Sub
        End If
		Dim bCekChange As Integer = 0
		If ChkBoxJ4.Checked Then
			bCekChange = 1
		End If
		If bCekChange <> PrevJ4 Then
			If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
		End If
	End Sub

	''' <summary>
	''' Click counterpart for ChkBoxJ4, using the PrevJ4 baseline.
	''' </summary>
	Private Sub ChkBoxJ4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxJ4.Click
        Dim bCekChange As Integer = 0
        If ChkBoxJ4.Checked Then
            bCekChange = 1
        End If
        If bCekChange <> PrevJ4 Then
            If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
        End If
	End Sub

	''' <summary>
	''' Last box in the chain: Enter leaves the joint boxes for TBoxWarna instead of testing
	''' ChkBoxJ5.
	''' </summary>
	Private Sub ChkBoxJ5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxJ5.KeyUp
		Dim KeyNum As Keys = e.KeyCode
        If KeyNum = Keys.Enter Then
            TBoxWarna.Focus()
            Exit Sub
        End If
		Dim bCekChange As Integer = 0
        If ChkBoxJ5.Checked Then
            bCekChange = 1
		End If
		If bCekChange <> PrevJ5 Then
			If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
		End If
	End Sub

	''' <summary>
	''' Click counterpart for ChkBoxJ5. Like the other joint handlers it only ever disables the
	''' tool, so restoring the box to PrevJ5 does not undo an earlier disable.
	''' </summary>
	Private Sub ChkBoxJ5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxJ5.Click
        Dim bCekChange As Integer = 0
        If ChkBoxJ5.Checked Then
            bCekChange = 1
        End If
        If bCekChange <> PrevJ5 Then
            If bPross6 Then
                If StrGblLvlUser = LvlHansip Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            ElseIf StrGblLvlAkses = LvlSales And StrGblLvlLokasi6 <> StrGblLvlEdit Then
                TBarMgr.Tools("PO").SharedProps.Enabled = False
            End If
        End If
	End Sub
End Class
