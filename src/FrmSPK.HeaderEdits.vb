' Handles header-entry events on the SPK form: the job-type radio buttons, the customer and
' product lookups, and the quantity and text fields. Most handlers share one rule for enabling the
' Save toolbar tool. When UseNewEntryRule is True, Save turns on only if TTahap equals TahapBaru.
' Otherwise it turns on only if TAkses equals AksesEdit and strKodeData differs from KodeAwal.
' Pressing Enter moves focus along a fixed chain (TBoxCO or TBoxProduct, then TBoxJlh, TBoxSFJ,
' TBoxUJ1 and TBoxKet), while the lookup fields open FBrw on a left click or a function key.
Imports Infragistics.Win.UltraWinToolbars
Imports MySql.Data.MySqlClient

Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which Save rule the handlers apply: True checks only the stage (TTahap), False
    ''' checks edit access plus a changed code.
    ''' </summary>
    Private UseNewEntryRule As Boolean
    ''' <summary>
    ''' Baselines the KeyUp handlers compare against. Save is enabled only once a field's text
    ''' differs from its own baseline: TBoxSFJ uses strSFJData, TBoxUJ1 uses strUJ1Data and
    ''' TBoxKDesign uses strKDesignData.
    ''' </summary>
    Private strKodeData, strSFJData, strUJ1Data, strKDesignData As String
    ''' <summary>
    ''' Baseline for TBoxJlh.Value; TBoxJlh_KeyUp considers the quantity changed only when the value
    ''' differs from this.
    ''' </summary>
    Private IntJumSatuan As Decimal

#Region "Toolbars Setup"
    ''' <summary>
    ''' Besides the shared Save rule, this unlocks and highlights TBoxProduct, shows Label6,
    ''' TBoxCons1 and TBoxCO, enables TBoxCO, and then focuses DtpKirim.
    ''' </summary>
    Private Sub RBtnJ2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtnJ2.Click
        If UseNewEntryRule = True Then
            If TTahap = TahapBaru Then
                TBarMgr.Tools(TbSave).SharedProps.Enabled = True
            End If
        ElseIf TAkses = AksesEdit And strKodeData <> KodeAwal Then
            TBarMgr.Tools(TbSave).SharedProps.Enabled = True
        End If
        '-----------------------------------------------------------------------------------
        TBoxProduct.Enabled = True
        TBoxProduct.BackColor = Color.Honeydew
        Label6.Visible = True
        TBoxCons1.Visible = True
        TBoxCO.Visible = True
        TBoxCO.Enabled = True
        '-----------------------------------------------------------------------------------
        DtpKirim.Focus()
    End Sub

    ''' <summary>
    ''' Applies only the shared Save rule and changes no field visibility.
    ''' </summary>
    Private Sub RBtn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn1.Click
        If UseNewEntryRule = True Then
            If TTahap = TahapBaru Then
                TBarMgr.Tools(TbSave).SharedProps.Enabled = True
            End If
        ElseIf TAkses = AksesEdit And strKodeData <> KodeAwal Then
            TBarMgr.Tools(TbSave).SharedProps.Enabled = True
        End If
    End Sub

    Private Sub RBtn2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBtn2.Click
        If UseNewEntryRule = True Then
            If TTahap = TahapBaru Then
                TBarMgr.Tools(TbSave).SharedProps.Enabled = True
            End If
        ElseIf TAkses = AksesEdit And strKodeData <> KodeAwal Then
            TBarMgr.Tools(TbSave).SharedProps.Enabled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Opens FrmSPKClose as a sibling child window under this form's MDI parent, which is read as
    ''' FrmMain.
    ''' </summary>
    Private Sub BtnCLose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCLose.Click
        Dim FrmSPKClose As New FrmSPKClose
        Dim MDI As FrmMain = Me.MdiParent
        FrmSPKClose.MdiParent = MDI
        FrmSPKClose.Show()
    End Sub

    ''' <summary>
    ''' Needs a product code in TBoxProduk1; the code goes to strprod, and the display text joins
    ''' code and name, e.g. "P01" and "Box" give "P01-Box". An empty code shows a message instead.
    ''' </summary>
    Private Sub BtnCek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCek.Click
        If TBoxProduk1.Text <> "" Then
            Dim F As New FrmSPKkertas
            F.MdiParent = Me.ParentForm
            F.strprod = TBoxProduk1.Text
            F.TboxProduk.Text = TBoxProduk1.Text & "-" & TBoxNama1.Text
            F.Show()
        Else
            Dim strpesan As String
            strpesan = "Produk belum dipilih"
            MessageBox.Show(strpesan)
        End If

    End Sub

    Private Sub TBoxCO_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxCO.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' FBrw browses ConAkses starting from the current text, and its return value replaces
            ' the field's text.
            TBoxCO.Text = FBrw(ConAkses, TBoxCO.Text)
        End If
    End Sub

    Private Sub TBoxCO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxCO.KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.F2 Then
            TBoxCO.Text = FBrw(ConAkses, TBoxCO.Text)
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' For non-blank text under the new rule, an FTampilCO failure sets an error, calls
            ' PClear and keeps focus here. Blank text in the new stage enables Save instead. A
            ' successful lookup, or UseNewEntryRule False, just moves on to TBoxJlh.
            If TBoxCO.Text.Trim <> "" And UseNewEntryRule = True Then
                If FTampilCO(TBoxCO.Text) = False Then
                    ErrProv.SetError(TBoxCO, "Costumer belum baku")
                    Call PClear()
                    TBoxCO.Focus()
                    Exit Sub
                End If
            ElseIf TTahap = TahapBaru And UseNewEntryRule = True Then
                TBarMgr.Tools(TbSave).SharedProps.Enabled = True
            End If
            TBoxJlh.Focus()
        End If
    End Sub

    Private Sub DtpKirim_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpKirim.KeyUp
        ' Enter routes focus by job type: RBtnJ1 goes to TBoxJlh and RBtnJ2 goes to TBoxProduct.
        ' If neither is checked, focus stays.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If RBtnJ1.Checked = True Then
                TBoxJlh.Focus()
            End If
            If RBtnJ2.Checked = True Then
                TBoxProduct.Focus()
            End If
        End If
    End Sub

    Private Sub TBoxProduct_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxProduct.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The browse source depends on job type: ProdCpl for RBtnJ1 and ProdCpl2 for RBtnJ2.
            ' If neither radio is checked, the text is left untouched.
            If RBtnJ1.Checked = True Then
                TBoxProduct.Text = FBrw(ProdCpl, TBoxProduct.Text)
            End If
            If RBtnJ2.Checked = True Then
                TBoxProduct.Text = FBrw(ProdCpl2, TBoxProduct.Text)
            End If
        End If
    End Sub

    Private Sub TBoxProduct_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxProduct.KeyUp
        Select Case e.KeyCode
            Case Keys.F7
                If RBtnJ1.Checked = True Then
                    TBoxProduct.Text = FBrw(ProdCpl, TBoxProduct.Text)
                End If
                If RBtnJ2.Checked = True Then
                    TBoxProduct.Text = FBrw(ProdCpl2, TBoxProduct.Text)
                End If
                Exit Sub
            Case Keys.Enter
                Dim Prod As String
                Prod = TBoxProduct.Text
                ' An unknown product clears both the code and the name, so the pair never shows a
                ' stale name.
                If FTampilProd(Prod) = False Then
                    TBoxProduct.Text = ""
                    TBoxNama.Text = ""
                Else
                    TBoxJlh.Focus()
                End If
                Exit Sub
        End Select
        ' Unlike the other fields, this has no edit branch: save turns on only for TahapBaru with
        ' UseNewEntryRule True. F7 and Enter exit before reaching it.
        If TTahap = TahapBaru And UseNewEntryRule = True Then
            TBarMgr.Tools(TbSave).SharedProps.Enabled = True
        End If
    End Sub

    Private Sub TBoxJlh_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxJlh.KeyUp
        ' Enter only moves focus and skips the change check; any other key compares the current
        ' quantity with IntJumSatuan.
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxSFJ.Focus()
                Exit Sub
        End Select
        ' Any exception during the comparison is caught and ignored, leaving Save in its current
        ' state.
        Try
            If TBoxJlh.Value <> IntJumSatuan Then
                If UseNewEntryRule = True Then
                    If TTahap = TahapBaru Then
                        TBarMgr.Tools(TbSave).SharedProps.Enabled = True
                    End If
                ElseIf TAkses = AksesEdit And strKodeData <> KodeAwal Then
                    TBarMgr.Tools(TbSave).SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TBoxSFJ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxSFJ.KeyUp
        ' Enter advances to TBoxUJ1; other keys compare the text with strSFJData before applying
        ' the Save rule.
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxUJ1.Focus()
                Exit Sub
        End Select
        Try
            If TBoxSFJ.Text <> strSFJData Then
                If UseNewEntryRule = True Then
                    If TTahap = TahapBaru Then
                        TBarMgr.Tools(TbSave).SharedProps.Enabled = True
                    End If
                ElseIf TAkses = AksesEdit And strKodeData <> KodeAwal Then
                    TBarMgr.Tools(TbSave).SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TBoxUJ1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxUJ1.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxKet.Focus()
                Exit Sub
        End Select
        Try
            ' The amount is recalculated only when TBoxUJ1 differs from its baseline, so an
            ' unchanged value leaves TBoxJP as loaded.
            If TBoxUJ1.Text <> strUJ1Data Then
                Try
                    ' Both strings are converted implicitly and multiplied, e.g. "3" times "2500"
                    ' gives "7500". A non-numeric operand, or a conversion failure caught below,
                    ' blanks TBoxJP.
                    If IsNumeric(TBoxUJ1.Text) = True And IsNumeric(TBoxUP1.Text) = True Then
                        TBoxJP.Text = TBoxUJ1.Text * TBoxUP1.Text
                    Else
                        TBoxJP.Text = ""
                    End If
                Catch ex As Exception
                    TBoxJP.Text = ""
                End Try
                If UseNewEntryRule = True Then
                    If TTahap = TahapBaru Then
                        TBarMgr.Tools(TbSave).SharedProps.Enabled = True
                    End If
                ElseIf TAkses = AksesEdit And strKodeData <> KodeAwal Then
                    TBarMgr.Tools(TbSave).SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TBoxKDesign_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKDesign.KeyUp
        ' Enter advances to TBoxKFilm; other keys compare the text with strKDesignData before
        ' applying the shared Save rule.
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxKFilm.Focus()
                Exit Sub
        End Select
        Try
            If TBoxKDesign.Text <> strKDesignData Then
                If UseNewEntryRule = True Then
                    If TTahap = TahapBaru Then
                        TBarMgr.Tools(TbSave).SharedProps.Enabled = True
                    End If
                ElseIf TAkses = AksesEdit And strKodeData <> KodeAwal Then
                    TBarMgr.Tools(TbSave).SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


End Class
