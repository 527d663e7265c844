' Handles keyboard and mouse input on the form's header fields: Enter moves focus along a fixed
' chain, and the toolbar's "PO" tool is switched on once a field differs from its baseline. Each
' header control has a matching baseline field (NoBukti, Jenis, Cus, Jumlah, Tgl1, Tgl2, Jmlr1,
' Jmlr2), and the change checks compare the control against it, so these must hold the loaded
' values before editing starts. Every check uses the same gate: with CekSimpan True, only an
' evTool of "New" qualifies, and otherwise only an evStatus of "Edit" with a non-empty NoBukti.
' Nothing in these handlers disables the tool again.
Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks which gate applies: True means only evTool "New" can enable the tool, and False means
    ''' only evStatus "Edit" with a non-empty NoBukti can.
    ''' </summary>
    Dim CekSimpan As Boolean
    ''' <summary>
    ''' Baseline document number. In the Edit branch an empty value blocks enabling, and so does
    ''' Nothing, because VB compares a Nothing string as equal to "".
    ''' </summary>
    Dim NoBukti As String
    Dim Jenis As String
    Dim Cus As String
    Dim Jumlah As String
    ''' <summary>
    ''' Baselines for DtpTgl and DtpDel. They are compared through ToString, so the culture's full
    ''' date-and-time text must match for no change to be seen.
    ''' </summary>
    Dim Tgl1 As Date
    Dim Tgl2 As Date
    ''' <summary>
    ''' Baselines for the two check boxes, held as 0 for unchecked and 1 for checked to match the i
    ''' value the handlers compute.
    ''' </summary>
    Dim Jmlr1 As Integer
    Dim Jmlr2 As Integer
    ' The toolbar's and the record's state (none set: no mode).
    Dim evTool As String = "", evStatus As String = ""

    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F3 Then
            ' F3 here and a right-click in TBoxNo_MouseDown both overwrite the text with whatever
            ' FBrw returns for the current text. The result is only checked when Enter is pressed.
            TBoxNo.Text = FBrw("Faktur Penjualan", TBoxNo.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' A non-blank number for which FTampil1 returns True is rejected: the box is
                ' flagged, PClear runs, and focus returns here. The Exit Sub stops focus from
                ' moving on to DtpTgl.
                If FTampil1(TBoxNo.Text) = True Then
                    ErrProv.SetError(TBoxNo, "Nomor Bukti Sudah Ada!")
                    PClear()
                    '!: Mengembalikan Fokus Ketika Terjadi Error
                    TBoxNo.Focus()
                    Exit Sub
                End If
            ElseIf evTool = "New" And CekSimpan = True Then
                '!: Pencegahan Baris Baru Sebelum Save
                TBarMgr.Tools("PO").SharedProps.Enabled = True
            End If
            DtpTgl.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo.Text = FBrw("Faktur Penjualan", TBoxNo.Text)
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        ' Enter advances focus. Any other key release, including arrows that change the date,
        ' rechecks the value against Tgl1.
        Select Case e.KeyCode
            Case Is = Keys.Enter
                DtpDel.Focus()
            Case Else
                ' For example, with CekSimpan False, evStatus "Edit", NoBukti non-empty and Tgl1
                ' one day before the picker value, the strings differ and the tool is enabled.
                ' With NoBukti empty, nothing happens.
                If DtpTgl.Value.ToString <> Tgl1.ToString Then
                    '!: Pencegahan Baris Baru sebelum Save
                    If CekSimpan = True Then
                        If evTool = "New" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If evStatus = "Edit" And NoBukti <> "" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub DtpDel_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpDel.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                CBoJenis.Focus()
            Case Else
                ' Same gate as DtpTgl_KeyUp, compared against Tgl2.
                If DtpDel.Value.ToString <> Tgl2.ToString Then
                    '!: Pencegahan Baris Baru Sebelum Save
                    If CekSimpan = True Then
                        If evTool = "New" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If evStatus = "Edit" And NoBukti <> "" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub CBoJenis_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoJenis.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                TBoxJlh.Focus()
            Case Else
                ' Compared as text, so selecting an item with the same text as Jenis counts as no
                ' change.
                If CBoJenis.Text <> Jenis Then
                    '!: Pencegahan Baris Baru Sebelum Save
                    If CekSimpan = True Then
                        If evTool = "New" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If evStatus = "Edit" And NoBukti <> "" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxJlh_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxJlh.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                CboCus.Focus()
            Case Else
                ' Plain text comparison: "100" against a baseline of "100.00" counts as a change,
                ' even though the amounts are equal.
                If TBoxJlh.Text <> Jumlah Then
                    '!: Pencegahan Baris Baru Sebelum Save
                    If CekSimpan = True Then
                        If evTool = "New" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If evStatus = "Edit" And NoBukti <> "" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs alongside CboCus_KeyUp with the same check. Setting Enabled to True a second time has
    ''' no further effect.
    ''' </summary>
    Private Sub CboCus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboCus.ValueChanged
        If CboCus.Text <> Cus Then
            '!: Pencegahan Baris Baru Sebelum Save
            If CekSimpan = True Then
                If evTool = "New" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            Else
                If evStatus = "Edit" And NoBukti <> "" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub CboCus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboCus.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                ' The Enter chain goes from the customer box to ChkBoxT2, not to ChkBoxT1.
                ChkBoxT2.Focus()
            Case Else
                If CboCus.Text <> Cus Then
                    '!: Pencegahan Baris Baru Sebelum Save
                    If CekSimpan = True Then
                        If evTool = "New" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If evStatus = "Edit" And NoBukti <> "" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub ChkBoxT1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxT1.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                TBoxProduk.Focus()
            Case Else
                ' i maps the checked state to 0 or 1. For example, with Jmlr1 = 1, unchecking
                ' gives i = 0, which differs, so the gate is tested.
                Dim i As Integer = 0
                If ChkBoxT1.Checked = True Then i = 1
                If i <> Jmlr1 Then
                    '!: Pencegahan Baris Baru Sebelum Save
                    If CekSimpan = True Then
                        If evTool = "New" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If evStatus = "Edit" And NoBukti <> "" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Covers mouse toggles, which KeyUp does not see. Checked already holds the new state when
    ''' Click is raised, so i reflects the toggle just made.
    ''' </summary>
    Private Sub ChkBoxT1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxT1.Click
        Dim i As Integer = 0
        If ChkBoxT1.Checked = True Then i = 1
        If i <> Jmlr1 Then
            '!: Pencegahan Baris Baru Sebelum Save
            If CekSimpan = True Then
                If evTool = "New" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            Else
                If evStatus = "Edit" And NoBukti <> "" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ChkBoxT1_KeyUp but compares against Jmlr2. Enter likewise moves to TBoxProduk.
    ''' </summary>
    Private Sub ChkBoxT2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxT2.KeyUp
        Select Case e.KeyCode
            Case Is = Keys.Enter
                TBoxProduk.Focus()
            Case Else
                Dim i As Integer = 0
                If ChkBoxT2.Checked = True Then i = 1
                If i <> Jmlr2 Then
                    '!: Pencegahan Baris Baru Sebelum Save
                    If CekSimpan = True Then
                        If evTool = "New" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    Else
                        If evStatus = "Edit" And NoBukti <> "" Then
                            TBarMgr.Tools("PO").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors ChkBoxT1_Click against Jmlr2.
    ''' </summary>
    Private Sub ChkBoxT2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoxT2.Click
        Dim i As Integer = 0
        If ChkBoxT2.Checked = True Then i = 1
        If i <> Jmlr2 Then
            '!: Pencegahan Baris Baru Sebelum Save
            If CekSimpan = True Then
                If evTool = "New" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            Else
                If evStatus = "Edit" And NoBukti <> "" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = True
                End If
            End If
        End If
    End Sub

End Class
