' These handlers watch a product code box and five checkboxes, and switch on the "PO" toolbar tool
' as soon as the user's input differs from the baseline values held in sKode, iDimensi1 to
' iDimensi3, iBerat1 and iBerat2. Those baselines and bBaru and sStatus are only read here, so
' they must be loaded before the user edits. New records need the add right. Existing records need
' the edit right and a status other than "POSTING". The handlers only ever enable the tool and
' never disable it.
#Region "Imports"

Imports Infragistics.Win.UltraWinGrid
#End Region

Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

#Region "Deklarasi Variabel"
    ''' <summary>
    ''' Chooses which right applies: True checks the add right alone, False checks the edit right
    ''' together with sStatus.
    ''' </summary>
    Private bBaru As Boolean
    ''' <summary>
    ''' When this equals "POSTING", the edit path can never enable the tool, whatever rights the
    ''' user holds.
    ''' </summary>
    Private sStatus As String
    ''' <summary>
    ''' Baseline product code; any key other than Enter or F4 in TBoxProduk compares the box text
    ''' against it.
    ''' </summary>
    Private sKode As String
    ''' <summary>
    ''' Baselines of 0 or 1 compared with ChkBoxD1 to ChkBoxD3; for example, 0 with the box ticked
    ''' counts as a change.
    ''' </summary>
    Private iDimensi1 As Integer
    Private iDimensi2 As Integer
    Private iDimensi3 As Integer
    ''' <summary>
    ''' Baselines of 0 or 1 compared with ChkBoxD4 and ChkBoxD5 respectively.
    ''' </summary>
    Private iBerat1 As Integer
    Private iBerat2 As Integer
    ' The add and edit rights, as 1 or 0.
    Private ReadOnly Property iHakTambah As Integer
        Get
            ' The right is read on every access, so a change to RightsVar takes effect on the next
            ' key or click.
            Return If(RightsVar.Kadd, 1, 0)
        End Get
    End Property
    Private ReadOnly Property iHakUbah As Integer
        Get
            Return If(RightsVar.Kedit, 1, 0)
        End Get
    End Property

#End Region

#Region "Mouse Down Buka Lookup"

    ''' <summary>
    ''' Left-click opens the "PRODUK" lookup seeded with the current text, and the returned value
    ''' overwrites the box. This path neither refreshes TBoxProdukNama nor enables the tool.
    ''' </summary>
    Private Sub TBoxProduk_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TBoxProduk.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TBoxProduk.Text = FBrw("PRODUK", TBoxProduk.Text)

        End If
    End Sub
#End Region

#Region "KeyUp"

    Private Sub TBoxProduk_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxProduk.KeyUp
        '//enter/ F4
        Select Case e.KeyCode
            Case Keys.Enter
                ' An unchanged code skips the lookup and only moves focus on.
                If TBoxProduk.Text <> sKode Then
                    Dim sNama As String = FTampilProduk(TBoxProduk.Text)
                    ' An empty name means the code was not found. The box is cleared and the
                    ' handler exits, so focus stays here for another try.
                    If sNama = "" Then
                        TBoxProduk.Text = ""
                        MessageBox.Show("Kode Tidak Terdapat Dalam Database")
                        Exit Sub
                    Else
                        TBoxProdukNama.Text = sNama
                    End If
                End If
                ' Reached for a valid new code or an unchanged one; the Focus return value is not
                ' used further.
                Dim bValidasi As Boolean = TBoxMaterial.Focus()
            ' F4 opens the same lookup as a left-click.
            Case Keys.F4
                TBoxProduk.Text = FBrw("PRODUK", TBoxProduk.Text)
            ' Every other key, typed characters included, is checked for a change. For example,
            ' with sKode "A01", typing "A012" differs and can enable the tool.
            Case Else
                If TBoxProduk.Text <> sKode Then
                    If bBaru = True Then
                        If iHakTambah = 1 Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        ' "And" evaluates both sides. An existing record with the edit right but
                        ' status "POSTING" leaves the tool as it was.
                        If iHakUbah = 1 And sStatus <> "POSTING" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Escape moves focus to the material box without a change check. Any other key, such as Space
    ''' toggling the box, turns Checked into 0 or 1 and compares it with iDimensi1.
    ''' </summary>
    Private Sub ChkBoxD1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxD1.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Dim bValid1 As Boolean = TBoxMaterial.Focus()
            Case Else
                Dim iTemp As Integer = 0
                If ChkBoxD1.Checked = True Then iTemp = 1
                ' With iDimensi1 = 1 and the box now unticked, iTemp 0 differs, so the rights test
                ' runs.
                If iTemp <> iDimensi1 Then
                    If bBaru = True Then
                        If iHakTambah = 1 Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If iHakUbah = 1 And sStatus <> "POSTING" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Catches mouse toggles with the same test. If a key toggle raises both Click and KeyUp, the
    ''' second run only sets Enabled to True again.
    ''' </summary>
    Private Sub ChkBoxD1_Click(sender As System.Object, e As System.EventArgs) Handles ChkBoxD1.Click
        Dim iTemp As Integer = 0
        If ChkBoxD1.Checked = True Then iTemp = 1
        If iTemp <> iDimensi1 Then
            If bBaru = True Then
                If iHakTambah = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            Else
                If iHakUbah = 1 And sStatus <> "POSTING" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Escape and change logic as ChkBoxD1, compared against iDimensi2.
    ''' </summary>
    Private Sub ChkBoxD2_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxD2.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Dim bValid1 As Boolean = TBoxMaterial.Focus()
            Case Else
                Dim iTemp As Integer = 0
                If ChkBoxD2.Checked = True Then iTemp = 1
                If iTemp <> iDimensi2 Then
                    If bBaru = True Then
                        If iHakTambah = 1 Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If iHakUbah = 1 And sStatus <> "POSTING" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Mouse toggle check for ChkBoxD2 against iDimensi2.
    ''' </summary>
    Private Sub ChkBoxD2_Click(sender As System.Object, e As System.EventArgs) Handles ChkBoxD2.Click
        Dim iTemp As Integer = 0
        If ChkBoxD2.Checked = True Then iTemp = 1
        If iTemp <> iDimensi2 Then
            If bBaru = True Then
                If iHakTambah = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            Else
                If iHakUbah = 1 And sStatus <> "POSTING" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Escape and change logic, compared against iDimensi3.
    ''' </summary>
    Private Sub ChkBoxD3_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxD3.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Dim bValid1 As Boolean = TBoxMaterial.Focus()
            Case Else
                Dim iTemp As Integer = 0
                If ChkBoxD3.Checked = True Then iTemp = 1
                If iTemp <> iDimensi3 Then
                    If bBaru = True Then
                        If iHakTambah = 1 Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If iHakUbah = 1 And sStatus <> "POSTING" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mouse toggle check for ChkBoxD3 against iDimensi3.
    ''' </summary>
    Private Sub ChkBoxD3_Click(sender As System.Object, e As System.EventArgs) Handles ChkBoxD3.Click
        Dim iTemp As Integer = 0
        If ChkBoxD3.Checked = True Then iTemp = 1
        If iTemp <> iDimensi3 Then
            If bBaru = True Then
                If iHakTambah = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            Else
                If iHakUbah = 1 And sStatus <> "POSTING" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Escape and change logic, but ChkBoxD4 is compared against iBerat1 rather than a
    ''' dimension baseline.
    ''' </summary>
    Private Sub ChkBoxD4_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxD4.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Dim bValid1 As Boolean = TBoxMaterial.Focus()
            Case Else
                Dim iTemp As Integer = 0
                If ChkBoxD4.Checked = True Then iTemp = 1
                If iTemp <> iBerat1 Then
                    If bBaru = True Then
                        If iHakTambah = 1 Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If iHakUbah = 1 And sStatus <> "POSTING" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mouse toggle check for ChkBoxD4 against iBerat1.
    ''' </summary>
    Private Sub ChkBoxD4_Click(sender As System.Object, e As System.EventArgs) Handles ChkBoxD4.Click
        Dim iTemp As Integer = 0
        If ChkBoxD4.Checked = True Then iTemp = 1
        If iTemp <> iBerat1 Then
            If bBaru = True Then
                If iHakTambah = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            Else
                If iHakUbah = 1 And sStatus <> "POSTING" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Key handling for ChkBoxD5 against iBerat2. Only keyboard changes reach this check in this
    ''' file, so a mouse toggle of this box enables nothing here.
    ''' </summary>
    Private Sub ChkBoxD5_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxD5.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Dim bValid1 As Boolean = TBoxMaterial.Focus()
            Case Else
                Dim iTemp As Integer = 0
                If ChkBoxD5.Checked = True Then iTemp = 1
                If iTemp <> iBerat2 Then
                    If bBaru = True Then
                        If iHakTambah = 1 Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If iHakUbah = 1 And sStatus <> "POSTING" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub


#End Region


End Class
