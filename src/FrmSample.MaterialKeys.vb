' Disables the "PO" toolbar tool once the user moves a material, size, process or D check-box
' value away from the snapshot held in the form's fields, and moves arrow-key focus between these
' controls. Every change handler runs the same test. It compares the control with its snapshot,
' and if mbolProsesKompleks is True it disables the tool when gintJenisPrinter is 1. Otherwise it
' disables the tool when gintJenisPrinterSatu is 1 and mstrProsesSatu is not "White Ink 40".
' Nothing here re-enables the tool. The snapshot fields need the loaded values before the
' comparisons mean anything.
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient

Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which printer-kind test runs: gintJenisPrinter alone when True, or
    ''' gintJenisPrinterSatu together with mstrProsesSatu when False.
    ''' </summary>
    Dim mbolProsesKompleks As Boolean
    ''' <summary>
    ''' Baseline texts for TBoxMaterial, TBoxUkuran and CBoxProses, where any inequality counts as
    ''' an edit. mstrProsesSatu is read only in the non-complex branch, where "White Ink 40" keeps
    ''' the tool enabled.
    ''' </summary>
    Dim mstrProsesSatu, mstrMaterial, mstrUkuran, mstrProses As String
    ''' <summary>
    ''' Baseline check states stored as 0 or 1, the same encoding the handlers build in intCek.
    ''' </summary>
    Dim mintD4, mintD5, mintD6, mintD7, mintD8 As Integer
    ' The printer kinds that lock the lookup (none set).
    Dim gintJenisPrinter, gintJenisPrinterSatu As Integer

    Private Sub ChkBoxD5_Click(sender As Object, e As EventArgs) Handles ChkBoxD5.Click
        Dim intCek As Integer
        intCek = 0
        ' Turns Checked into 0 or 1 to compare with mintD5. A checked box with mintD5 = 0 gives 1
        ' ≠ 0 and runs the printer test, while a checked box with mintD5 = 1 leaves the tool
        ' alone.
        If ChkBoxD5.Checked Then intCek = 1
        If intCek <> mintD5 Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                ' VB's And evaluates both sides, and both must hold: kind 1 and a process other
                ' than "White Ink 40".
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub ChkBoxD6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxD6.KeyUp
        Select Case e.KeyCode
            ' Up returns focus to the material box and exits before the change test, so that key
            ' alone never disables the tool.
            Case Keys.Up
                TBoxMaterial.Focus()
                Exit Sub
        End Select

        ' Repeats the Click handler's test. If a keyboard toggle reaches both handlers, setting
        ' Enabled to False twice gives the same result.
        Dim intCek As Integer
        intCek = 0
        If ChkBoxD6.Checked Then intCek = 1
        If intCek <> mintD6 Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub ChkBoxD6_Click(sender As Object, e As EventArgs) Handles ChkBoxD6.Click
        Dim intCek As Integer
        intCek = 0
        If ChkBoxD6.Checked Then intCek = 1
        If intCek <> mintD6 Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub ChkBoxD7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxD7.KeyUp
        Select Case e.KeyCode
            ' Same Up-arrow jump back to TBoxMaterial as the D6 box.
            Case Keys.Up
                TBoxMaterial.Focus()
                Exit Sub
        End Select

        Dim intCek As Integer
        intCek = 0
        If ChkBoxD7.Checked Then intCek = 1
        If intCek <> mintD7 Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub ChkBoxD7_Click(sender As Object, e As EventArgs) Handles ChkBoxD7.Click
        Dim intCek As Integer
        intCek = 0
        If ChkBoxD7.Checked Then intCek = 1
        If intCek <> mintD7 Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub ChkBoxD8_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkBoxD8.KeyUp
        Select Case e.KeyCode
            ' Same Up-arrow jump back to TBoxMaterial as the D6 and D7 boxes.
            Case Keys.Up
                TBoxMaterial.Focus()
                Exit Sub
        End Select

        Dim intCek As Integer
        intCek = 0
        If ChkBoxD8.Checked Then intCek = 1
        If intCek <> mintD8 Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub ChkBoxD8_Click(sender As Object, e As EventArgs) Handles ChkBoxD8.Click
        Dim intCek As Integer
        intCek = 0
        If ChkBoxD8.Checked Then intCek = 1
        ' Compares against mintD8, the last of the D snapshots used here.
        If intCek <> mintD8 Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub TBoxMaterial_MouseDown(sender As Object, e As MouseEventArgs) Handles TBoxMaterial.MouseDown
        ' Right-click opens the "Material" lookup and writes the result back. It runs no change
        ' test itself, so the tool's state changes only on a later key-up.
        If e.Button = MouseButtons.Right Then
            TBoxMaterial.Text = FBrw("Material", TBoxMaterial.Text)
        End If
    End Sub

    Private Sub TBoxMaterial_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxMaterial.KeyUp
        Select Case e.KeyCode
            Case Keys.Down
                ' The product lookup runs only when the text differs from the snapshot. Unchanged
                ' text just moves focus to the size box.
                If TBoxMaterial.Text <> mstrMaterial Then
                    Dim StrCari As String
                    StrCari = FTampilProduk(TBoxMaterial.Text)
                    ' An empty lookup result means an unknown code. The box is cleared and the
                    ' handler exits before moving focus, so the user stays on the field and
                    ' TBoxMaterialNama keeps its previous name.
                    If StrCari = "" Then
                        TBoxMaterial.Text = ""
                        MessageBox.Show("Maaf, Kode Bahan tidak dikenal..!")
                        Exit Sub
                    End If
                    TBoxMaterialNama.Text = StrCari
                End If
                TBoxUkuran.Focus()
                Exit Sub
            ' F2 is the keyboard route to the same lookup as a right-click.
            Case Keys.F2
                TBoxMaterial.Text = FBrw("Material", TBoxMaterial.Text)
                Exit Sub
        End Select

        ' Reached only for keys other than Down and F2, such as typed characters. The unknown-code
        ' branch exits earlier, so that clearing is not tested here.
        If TBoxMaterial.Text <> mstrMaterial Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub TBoxUkuran_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxUkuran.KeyUp
        Select Case e.KeyCode
            Case Keys.Down
                CBoxProses.Focus()
                Exit Sub
        End Select

        ' Any size text differing from mstrUkuran triggers the printer test, including a box
        ' emptied by the user.
        If TBoxUkuran.Text <> mstrUkuran Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Down continues the focus chain from the process box to ChkBoxFlute1. Other keys fall through
    ''' to the process comparison against mstrProses.
    ''' </summary>
    Private Sub CBoxProses_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoxProses.KeyUp
        Select Case e.KeyCode
            Case Keys.Down
                ChkBoxFlute1.Focus()
                Exit Sub
        End Select

        If CBoxProses.Text <> mstrProses Then
            If mbolProsesKompleks = True Then
                If gintJenisPrinter = 1 Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            Else
                If gintJenisPrinterSatu = 1 And mstrProsesSatu <> "White Ink 40" Then
                    TBarMgr.Tools("PO").SharedProps.Enabled = False
                End If
            End If
        End If
    End Sub
End Class
