' These handlers watch the header fields (job type, duration, delivery date, sales and customer)
' and enable the toolbar's Save tool once a field differs from its stored value in MJenis,
' MCBOSerial, MDate, MSales or MCus. In insert mode (MInsert True) only SetModules 3 enables Save;
' otherwise 1 or 3 does. Nothing here disables Save again. Pressing Enter moves focus along a
' fixed chain: CBoJenis to TBoxPO, and NUDLama to DtpDel, CBoSales, CboCus and TBoxKet. Choosing a
' customer also copies its Diskon_Lama cell into NUDLama.
Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ' The module setting that decides when a change enables Save (3: insert and edit).
    Private Class MSet
        ''' <summary>
        ''' Because the field is Shared, changing it affects every FrmCO instance; values other than
        ''' 1 and 3 leave Save untouched in both modes.
        ''' </summary>
        Public Shared SetModules As Integer = 3
    End Class

    ''' <summary>
    ''' Selects which SetModules rule the handlers apply: True needs 3, False accepts 1 or 3.
    ''' </summary>
    Dim MInsert As Boolean
    Dim MKategori As String 'untuk kategori Insert/Edit/Hapus
    Dim MJenis As String
    Dim MSales As String
    Dim MCus As String 'kode customer terpilih
    Dim MDate As Date
    ''' <summary>
    ''' This is the stored value that NUDLama.Value is compared against to detect a change.
    ''' </summary>
    Dim MCBOSerial As Integer

    ''' <summary>
    ''' Runs only when the selected text differs from MJenis, so reselecting the stored type leaves
    ''' NUDLama and Save as they are.
    ''' </summary>
    Private Sub CBoJenis_SelectedValueChanged(sender As Object, e As EventArgs) Handles CBoJenis.SelectedValueChanged
        Try
            If CBoJenis.Text <> MJenis Then
                '============ Cek Jenis Ada Jasa ===========================================

                Select Case CBoJenis.Text.ToLower()
                    ' The match ignores case because of ToLower: "Jasa" or "JASA" resets NUDLama
                    ' to 1 and lets the user edit it.
                    Case "jasa"
                        NUDLama.Value = 1
                        NUDLama.Enabled = True

                    Case "transportasi"
                        NUDLama.Value = 1
                        NUDLama.Enabled = True

                    Case Else
                        ' Other types only lock NUDLama and keep whatever value it already holds.
                        NUDLama.Enabled = False
                End Select

                ' Example: with MInsert False and SetModules 1, Save turns on; with MInsert True
                ' and SetModules 1, it stays as it was.
                If MInsert = True Then

                    If MSet.SetModules = 3 Then TBarMgr.Tools("Save").SharedProps.Enabled = True

                ElseIf MSet.SetModules = 1 Or MSet.SetModules = 3 Then

                    TBarMgr.Tools("Save").SharedProps.Enabled = True

                End If
                TBoxPO.Focus()
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the type check on every key release without comparing against MJenis, so typing a
    ''' type name updates NUDLama immediately.
    ''' </summary>
    Private Sub CBoJenis_KeyUp(sender As Object, e As KeyEventArgs) Handles CBoJenis.KeyUp

        Try

            '============ Cek Jenis Ada Jasa ===========================================

            Select Case CBoJenis.Text.ToLower()
                Case "jasa"
                    NUDLama.Value = 1
                    NUDLama.Enabled = True

                Case "transportasi"
                    NUDLama.Value = 1
                    NUDLama.Enabled = True

                Case Else
                    NUDLama.Enabled = False
            End Select


        Catch ex As Exception
        End Try

        ' Sits outside the Try, so an error here is not swallowed. Enter only moves focus and
        ' never touches Save.
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxPO.Focus()
            Case Else
                If CBoJenis.Text <> MJenis Then
                    If MInsert = True Then
                        If MSet.SetModules = 3 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
                    ElseIf MSet.SetModules = 1 Or MSet.SetModules = 3 Then

                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub
    Private Sub NUDLama_KeyUp(sender As Object, e As KeyEventArgs) Handles NUDLama.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                DtpDel.Focus()
            Case Else
                ' Any difference from MCBOSerial counts as a change, including a value typed and
                ' then put back differently.
                If NUDLama.Value <> MCBOSerial Then
                    If MInsert = True Then
                        If MSet.SetModules = 3 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
                    ElseIf MSet.SetModules = 1 Or MSet.SetModules = 3 Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub DtpDel_KeyUp(sender As Object, e As KeyEventArgs) Handles DtpDel.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CBoSales.Focus()
            Case Else
                ' Compares the text forms of the two dates, so a difference in the time part also
                ' counts as a change.
                If DtpDel.Value.ToString <> MDate.ToString Then
                    If MInsert = True Then
                        If MSet.SetModules = 3 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
                    ElseIf MSet.SetModules = 1 Or MSet.SetModules = 3 Then

                        TBarMgr.Tools("Save").SharedProps.Enabled = True

                    End If
                End If
        End Select
    End Sub

    Private Sub BtnCLose_Click(sender As Object, e As EventArgs) Handles BtnCLose.Click
        Dim FrmBA As New FrmCOClose
        ' CType fails with an exception if the current MDI parent is not a FrmMain.
        FrmBA.MdiParent = CType(Me.MdiParent, FrmMain)
        FrmBA.Show()
    End Sub

    ''' <summary>
    ''' The same check also runs in CBoSales_KeyUp, so a typed change enables Save before the value
    ''' is committed.
    ''' </summary>
    Private Sub CBoSales_ValueChanged(sender As Object, e As EventArgs) Handles CBoSales.ValueChanged
        If CBoSales.Text <> MSales Then
            If MInsert = True Then
                If MSet.SetModules = 3 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
            ElseIf MSet.SetModules = 1 Or MSet.SetModules = 3 Then

                TBarMgr.Tools("Save").SharedProps.Enabled = True
            End If
        End If

    End Sub
    Private Sub CBoSales_KeyUp(sender As Object, e As KeyEventArgs) Handles CBoSales.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CboCus.Focus()
            Case Else
                If CBoSales.Text <> MSales Then
                    If MInsert = True Then
                        If MSet.SetModules = 3 Then TBarMgr.Tools("Save").SharedProps.Enabled = True

                    ElseIf MSet.SetModules = 1 Or MSet.SetModules = 3 Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub CboCus_ValueChanged(sender As Object, e As EventArgs) Handles CboCus.ValueChanged
        If CboCus.Text <> MCus Then
            If MInsert = True Then
                If MSet.SetModules = 3 Then TBarMgr.Tools("Save").SharedProps.Enabled = True
            ElseIf MSet.SetModules = 1 Or MSet.SetModules = 3 Then

                TBarMgr.Tools("Save").SharedProps.Enabled = True
            End If

            ' Takes the customer's duration only when text is present and a row is active. A
            ' numeric cell such as 2 sets NUDLama to 2. A value outside NUDLama's Minimum–Maximum
            ' range makes the NumericUpDown throw.
            If CboCus.Text <> "" AndAlso CboCus.ActiveRow IsNot Nothing Then

                If IsNumeric(CboCus.ActiveRow.Cells("Diskon_Lama").Value) Then

                    NUDLama.Value = CDec(CboCus.ActiveRow.Cells("Diskon_Lama").Value)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CboCus_ValueChanged for typed input. Enter skips the change check and moves focus to
    ''' TBoxKet.
    ''' </summary>
    Private Sub CboCus_KeyUp(sender As Object, e As KeyEventArgs) Handles CboCus.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxKet.Focus()
            Case Else
                If CboCus.Text <> MCus Then
                    If MInsert = True Then
                        If MSet.SetModules = 3 Then TBarMgr.Tools("Save").SharedProps.Enabled = True

                    ElseIf MSet.SetModules = 1 Or MSet.SetModules = 3 Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If

                    If CboCus.Text <> "" AndAlso CboCus.ActiveRow IsNot Nothing Then

                        If IsNumeric(CboCus.ActiveRow.Cells("Diskon_Lama").Value) Then

                            NUDLama.Value = CDec(CboCus.ActiveRow.Cells("Diskon_Lama").Value)
                        End If
                    End If
                End If
        End Select

    End Sub

End Class
