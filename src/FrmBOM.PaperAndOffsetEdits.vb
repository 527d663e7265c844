' These handlers react to keys and clicks in the paper and offset fields of the form by moving
' focus along a fixed Enter chain and by switching the shared Tool_Delete toolbar tool on or off.
' The Enter chain runs TboxPUPotong, TboxPCruise, TboxPSerat, TboxPUp, TboxPPlano, TboxPPotong,
' TboxPKertas (which first checks its code with FTampilProduk), TboxPProses, then tab index 1 with
' TBoxOFilm and TBoxOMesin, where the chain stops. Other keys compare the trimmed box text with
' that box's X baseline, and EditEnablesDelete with RightsVar picks the tool state. These handlers
' only read the baselines and EditEnablesDelete, so both must be set before the user starts
' editing.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler below reads EditEnablesDelete to decide whether an edit may enable the delete
    ''' tool (True) or may disable it (False).
    ''' </summary>
    Dim EditEnablesDelete As Boolean

    ''' <summary>
    ''' These are the baselines each box's trimmed text is compared against, one per box, named X
    ''' and the box's name without TBox (XPUp for TboxPUp). VB string comparison treats Nothing as
    ''' "", so an empty box matches a baseline that was never assigned.
    ''' </summary>
    Dim XPUp As String
    Dim XPProses As String
    Dim XPSerat As String
    Dim XPPlano As String
    Dim XPPotong As String
    Dim XPKertas As String
    ''' <summary>
    ''' XOFilm and XOMesin are the baselines for the two boxes reached after TboxPProses switches to
    ''' tab index 1.
    ''' </summary>
    Dim XOFilm As String
    Dim XPUPotong As String
    Dim XPCruise As String
    Dim XOMesin As String

    Private Sub TboxPUPotong_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TboxPUPotong.KeyUp
        Dim kode As Integer = e.KeyValue

        ' Enter only moves focus and returns before the rights check, so pressing Enter alone
        ' never changes the delete tool.
        If kode = Keys.Enter Then
            TboxPCruise.Focus()
            Exit Sub
        End If

        ' KeyUp fires for every key, including arrows and Tab, but the tool changes only while the
        ' trimmed text differs from the baseline. When EditEnablesDelete is True, only users with
        ' RightsVar.Kdel get the tool enabled. When it is False, only users with RightsVar.Kedit
        ' get it disabled. Everyone else keeps the current state.
        If TboxPUPotong.Text.Trim <> XPUPotong Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter passes focus to TboxPSerat, and the rights check is the same as in TboxPUPotong_KeyUp,
    ''' with XPCruise as the baseline.
    ''' </summary>
    Private Sub TboxPCruise_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TboxPCruise.KeyUp
        Dim kode As Integer = e.KeyValue

        If kode = Keys.Enter Then
            TboxPSerat.Focus()
            Exit Sub
        End If

        ' Trimming means trailing spaces never count as an edit. With a baseline of "A4", typing
        ' "A4 " trims to "A4", which matches, so the tool keeps its state, while "A5" differs and
        ' the tool changes.
        If TboxPCruise.Text.Trim <> XPCruise Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Enter passes focus to TboxPUp, and any other key compares the box against XPSerat.
    ''' </summary>
    Private Sub TboxPSerat_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TboxPSerat.KeyUp
        Dim kode As Integer = e.KeyValue

        If kode = Keys.Enter Then
            TboxPUp.Focus()
            Exit Sub
        End If

        If TboxPSerat.Text.Trim <> XPSerat Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter passes focus to TboxPPlano, and any other key compares the box against XPUp.
    ''' </summary>
    Private Sub TboxPUp_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TboxPUp.KeyUp
        Dim kode As Integer = e.KeyValue

        If kode = Keys.Enter Then
            TboxPPlano.Focus()
            Exit Sub
        End If

        If TboxPUp.Text.Trim <> XPUp Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Enter passes focus to TboxPPotong, and any other key compares the box against XPPlano.
    ''' </summary>
    Private Sub TboxPPlano_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TboxPPlano.KeyUp
        Dim kode As Integer = e.KeyValue

        If kode = Keys.Enter Then
            TboxPPotong.Focus()
            Exit Sub
        End If

        If TboxPPlano.Text.Trim <> XPPlano Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Enter passes focus to TboxPKertas, and any other key compares the box against XPPotong.
    ''' </summary>
    Private Sub TboxPPotong_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TboxPPotong.KeyUp
        Dim kode As Integer = e.KeyValue

        If kode = Keys.Enter Then
            TboxPKertas.Focus()
            Exit Sub
        End If

        If TboxPPotong.Text.Trim <> XPPotong Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' A right click replaces the text with whatever FBrw returns for lookup "224" and the current
    ''' text. No rights check runs here, so the delete tool stays as it is until a key is released
    ''' in the box.
    ''' </summary>
    Private Sub TboxPKertas_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TboxPKertas.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TboxPKertas.Text = FBrw("224", TboxPKertas.Text)
        End If
    End Sub
    ''' <summary>
    ''' This is the only box where Enter checks the code before moving on, and the only one where
    ''' Enter can also change the delete tool.
    ''' </summary>
    Private Sub TboxPKertas_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TboxPKertas.KeyUp
        Dim kode As Integer = e.KeyValue
        Dim Nama As String
        If kode = Keys.Enter Then
            Nama = FTampilProduk(TboxPKertas.Text)
            ' An empty name means FTampilProduk did not find the code. The message is shown, focus
            ' stays in the box, and TboxPKertasNm keeps its previous text.
            If Nama = "" Then
                MessageBox.Show("Kode tidak didaftarkan")
                TboxPKertas.Focus()
            Else
                TboxPKertasNm.Text = Nama
                ' The rights check runs only after a name was found. Focus then moves to
                ' TboxPProses whatever the rights are.
                If TboxPKertas.Text.Trim <> XPKertas Then
                    If EditEnablesDelete = True Then
                        If RightsVar.Kdel Then
                            TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kedit Then
                            TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                        End If
                    End If

                End If
                TboxPProses.Focus()
            End If
            ' Returning here keeps the general baseline check below from running a second time for
            ' the same Enter key.
            Exit Sub
        End If
        ' F2 returns before the rights check, so choosing a code from the lookup does not
        ' change the delete tool until another key is released.
        If kode = Keys.F2 Then
            TboxPKertas.Text = FBrw("224", TboxPKertas.Text)
            Exit Sub
        End If
        If TboxPKertas.Text.Trim <> XPKertas Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter leaves the paper fields: it switches the tab and then focuses the first offset box.
    ''' Other keys are compared against XPProses.
    ''' </summary>
    Private Sub TboxPProses_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TboxPProses.KeyUp
        Dim kode As Integer = e.KeyValue

        If kode = Keys.Enter Then
            ' The tab is activated before the Focus call because WinForms cannot focus a control
            ' on a hidden tab page. Reversing these two lines would leave focus where it was.
            TabC.Tabs.Item(1).Active = True
            TBoxOFilm.Focus()
            Exit Sub
        End If

        If TboxPProses.Text.Trim <> XPProses Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' A checkbox has no baseline, so every mouse click applies the rights rule, even a second
    ''' click that restores the original state. MouseClick does not fire when the box is toggled
    ''' with the Space key. The empty Catch means a failure in the tool lookup leaves the tool
    ''' unchanged without any message.
    ''' </summary>
    Private Sub ChkBoxOW1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ChkBoxOW1.MouseClick
        Try
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Works like ChkBoxOW1_MouseClick. The Exit Sub inside the Kdel branch ends the handler where
    ''' it would end anyway.
    ''' </summary>
    Private Sub ChkBoxOW2_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ChkBoxOW2.MouseClick
        Try
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Enter passes focus to TBoxOMesin, and any other key compares the box against XOFilm.
    ''' </summary>
    Private Sub TBoxOFilm_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TBoxOFilm.KeyUp
        Dim kode As Integer = e.KeyValue

        If kode = Keys.Enter Then
            TBoxOMesin.Focus()
            Exit Sub
        End If

        If TBoxOFilm.Text.Trim <> XOFilm Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub
    Private Sub TBoxOMesin_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TBoxOMesin.KeyUp
        Dim kode As Integer = e.KeyValue

        ' Enter here ends the chain: focus does not move and no rights check runs, so only other
        ' keys can change the delete tool.
        If kode = Keys.Enter Then

            Exit Sub
        End If

        If TBoxOMesin.Text.Trim <> XOMesin Then
            If EditEnablesDelete = True Then
                If RightsVar.Kdel Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = True
                End If
                Exit Sub
            Else
                If RightsVar.Kedit Then
                    TBarMgr.Tools("Tool_Delete").SharedProps.Enabled = False
                End If
            End If

        End If
    End Sub

End Class
