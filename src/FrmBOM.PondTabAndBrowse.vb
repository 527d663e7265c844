' Connects key and mouse handlers on FrmBOM's entry fields to the toolbar's cmdSave tool. Text
' boxes enable it when their trimmed text differs from a stored baseline field, and check boxes
' enable it on any mouse click. Nothing in this code ever disables it. Every save path checks
' XUsrLvl = "Admin" in both branches of hapus, so the user level alone decides the outcome.
' Right-clicking the path boxes or the layer box, or opening CMnProduk on grid column 0, calls
' FBrw with RePath and writes its result back into that control.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

#Region "Deklarasi Variabel"
    ''' <summary>
    ''' XPond, XPisau, XPJumlah, xPl and xLayer are the values the matching text boxes are
    ''' compared with. A field enables saving only when its trimmed text differs from its value.
    ''' </summary>
    Private hapus As Boolean
    Private XPond As String
    Private XPisau As String
    Private XPJumlah As String
    Private xPl As String
    Private xLayer As String
#End Region

#Region "Kontrol Ponding"

    ''' <summary>
    ''' Enter only moves focus to the knife field and never enables saving. Any other
    ''' key compares the trimmed text with XPond, so adding only leading or trailing spaces leaves
    ''' saving off. VB treats a Nothing string as "", so an empty field matches an unset XPond.
    ''' </summary>
    Private Sub TBoxPPond_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPPond.KeyUp
        ' KeyUp fires for every released key, including Tab, Shift and arrows, so moving through
        ' the field without typing also re-runs the comparison. It only enables Save if the text
        ' already differs.
        Select Case e.KeyValue
            Case Keys.Enter
                TBoxPpisau.Focus()
            Case Else
                If TBoxPPond.Text.Trim <> XPond Then
                    ' Both branches of hapus run the same Admin check. A non-Admin user leaves
                    ' Save as it was, and an Admin gets it enabled as soon as the trimmed text
                    ' differs.
                    If hapus = True Then
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    Else
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter is ignored here, so the Enter chain stops in this field. Any other key enables Save
    ''' for an Admin when the trimmed text differs from XPisau.
    ''' </summary>
    Private Sub TBoxPpisau_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPpisau.KeyUp
        Select Case e.KeyValue
            Case Keys.Enter
            Case Else
                If TBoxPpisau.Text.Trim <> XPisau Then
                    If hapus = True Then
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    Else
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

#End Region

#Region "Penomoran P Lipat"
    ''' <summary>
    ''' A click counts as an edit without comparing the check state to any stored value, so ticking
    ''' and unticking back to the original state still leaves Save enabled. MouseClick is not raised
    ''' by toggling with the Space key, so keyboard toggles do not enable Save. Any exception inside
    ''' the Try, such as a failed Tools lookup, is swallowed.
    ''' </summary>
    Private Sub ChkBoxPL1_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPL1.MouseClick
        Try
            If hapus = True Then
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            Else
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Behaves exactly like ChkBoxPL1: any mouse click enables Save for an Admin, with no state
    ''' comparison.
    ''' </summary>
    Private Sub ChkBoxPL2_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPL2.MouseClick
        Try
            If hapus = True Then
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            Else
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ChkBoxPL3_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPL3.MouseClick
        Try
            If hapus = True Then
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            Else
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same as the other PL check boxes, plus a focus move to the PL text box afterwards.
    ''' </summary>
    Private Sub ChkBoxPL4_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPL4.MouseClick
        Try
            If hapus = True Then
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            Else
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
        ' Sits after the Try block, so focus moves to TBoxPL even when enabling Save threw and the
        ' exception was swallowed.
        TBoxPL.Focus()
    End Sub
    ''' <summary>
    ''' Enter does nothing here. Other keys compare the trimmed text with xPl, so an unchanged value
    ''' with only added spaces keeps Save as it was.
    ''' </summary>
    Private Sub TBoxPL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPL.KeyUp
        Select Case e.KeyValue
            Case Keys.Enter
            Case Else
                If TBoxPL.Text.Trim <> xPl Then
                    If hapus = True Then
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    Else
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "Penomoran P Button"
    ''' <summary>
    ''' The PB check boxes follow the same rule as the PL ones: any mouse click enables Save for an
    ''' Admin, and exceptions are swallowed.
    ''' </summary>
    Private Sub ChkBoxPB1_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPB1.MouseClick
        Try
            If hapus = True Then
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            Else
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ChkBoxPB2_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPB2.MouseClick
        Try
            If hapus = True Then
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            Else
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ChkBoxPB3_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPB3.MouseClick
        Try
            If hapus = True Then
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            Else
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Works like the other PB boxes, then passes focus to the TBoxPJumlah field.
    ''' </summary>
    Private Sub ChkBoxPB4_MouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxPB4.MouseClick
        Try
            If hapus = True Then
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            Else
                If XUsrLvl = "Admin" Then
                    Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
        ' Runs after the Try block, so the focus move happens whether or not the Save update
        ' succeeded.
        TBoxPJumlah.Focus()
    End Sub
    Private Sub TBoxPJumlah_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPJumlah.KeyUp
        Select Case e.KeyValue
            ' Enter continues the focus chain to the layer box, which is the end of the chain.
            Case Keys.Enter
                TBoxPLayer.Focus()
            Case Else
                If TBoxPJumlah.Text.Trim <> XPJumlah Then
                    If hapus = True Then
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    Else
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "Penomoran Bagian Akhir"
    Private Sub TBoxPLayer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxPLayer.KeyUp

        Select Case e.KeyValue
            Case Keys.Enter
            Case Else
                ' Trim also strips line breaks, which matters because browsing appends CRLF to
                ' this box. For example, "a.txt" plus CRLF trims to "a.txt", which compares equal
                ' to an xLayer of "a.txt".
                If TBoxPLayer.Text.Trim <> xLayer Then
                    If hapus = True Then
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    Else
                        If XUsrLvl = "Admin" Then
                            Me.TBarMgr.Tools("cmdSave").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
#End Region

#Region "Browse"

    ''' <summary>
    ''' Right-click passes the current text to FBrw and overwrites the box with whatever it returns,
    ''' and left-click is a no-op. Setting Text in code raises no KeyUp, so a browse alone never
    ''' enables Save.
    ''' </summary>
    Private Sub TboxLSF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TboxLSF.MouseDown
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                TboxLSF.Text = FBrw(RePath, TboxLSF.Text)
            Case Windows.Forms.MouseButtons.Left
        End Select
    End Sub
    ''' <summary>
    ''' Same right-click browse as TboxLSF, applied to the sheet path box.
    ''' </summary>
    Private Sub TboxLSheet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TboxLSheet.MouseDown
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                TboxLSheet.Text = FBrw(RePath, TboxLSheet.Text)
            Case Windows.Forms.MouseButtons.Left
        End Select
    End Sub
    ''' <summary>
    ''' Same right-click browse, applied to the duplex path box.
    ''' </summary>
    Private Sub TboxLDuplex_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TboxLDuplex.MouseDown
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                TboxLDuplex.Text = FBrw(RePath, TboxLDuplex.Text)
            Case Windows.Forms.MouseButtons.Left
        End Select
    End Sub

    Private Sub TBoxPLayer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxPLayer.MouseDown
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                ' Passes "" instead of the current text because the box collects one entry per
                ' line rather than holding a single value.
                Dim namaFile As String = FBrw(RePath, "")
                ' An empty result adds nothing, so no blank line appears. Two non-empty picks, a
                ' then b, leave "a", CRLF, "b", CRLF in the box.
                If namaFile <> "" Then
                    ' AppendText raises no KeyUp, so appended lines do not enable Save until a key
                    ' is released in the box.
                    TBoxPLayer.AppendText(namaFile & Chr(13) & Chr(10))
                End If

            Case Windows.Forms.MouseButtons.Left
        End Select
    End Sub
#End Region

#Region "Cell Browse"

    ''' <summary>
    ''' Runs each time the context menu opens. If no cell is active, ActiveCell is Nothing and the
    ''' resulting exception is swallowed. e.Cancel is never set, so the menu still opens.
    ''' </summary>
    Private Sub CMnProduk_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMnProduk.Opening
        Try
            ' Column is chosen by position: only the first column's cell is replaced by the FBrw
            ' result, and every other column is left unchanged.
            Dim col As Integer = GrdOffsetW.ActiveCell.Column.Index
            Select Case col
                Case 0
                    GrdOffsetW.ActiveCell.Value = FBrw(RePath, GrdOffsetW.ActiveCell.Text)
                Case Else

            End Select
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
