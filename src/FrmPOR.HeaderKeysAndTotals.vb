' Handles keyboard and mouse input on a document form's header fields and recalculates its money
' totals. Enter moves focus through the number, date, PO number and remark boxes, then into the PO
' grid. F2 or a right click fills the number boxes from FBrw. Date or remark changes enable the
' Simpan tool: in add mode Tambah must be True with Kadd, and in edit mode Kedit must hold with a
' non-empty Nocheck. phitung1 rebuilds grid row values and sums them into CEdtTotal, whose
' ValueChanged handler calls phitung to derive the discount, grand total, PPN and amount to pay.
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmPOR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True selects the add path in every Simpan check below; False selects the edit path, which
    ''' also needs Nocheck to be non-empty.
    ''' </summary>
    Dim Tambah As Boolean
    Dim NoOtomat As String
    Dim Nocheck As String
    Dim tblTgl As DateTime
    Dim MsgTampil As String = "Data tidak ditemukan"

    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F2 Then TBoxNo.Text = FBrw("PLH", TBoxNo.Text)
        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' A False result is treated as a failed lookup: the form is cleared and focus stays
                ' here.
                If FTampil1(TBoxNo.Text) = False Then
                    ErrProv.SetError(TBoxNo, MsgTampil)
                    PClear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            Else
                ' An empty number in add mode with Kadd enables saving, and focus still moves on
                ' to the date.
                If Kadd And Tambah = True Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            End If
            DtpTgl.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo.Text = FBrw("PLH", TBoxNo.Text)
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter : TBoxNopo.Focus() : Exit Sub
        End Select
        ' The two dates are compared only to the day through the same dd/MM/yyyy format, so a
        ' time-of-day difference alone does not enable saving.
        If DtpTgl.Value.ToString("dd/MM/yyyy") <> tblTgl.ToString("dd/MM/yyyy") Then
            If Tambah = True Then
                If Kadd Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If Kedit And Nocheck <> "" Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    Exit Sub
                End If
            End If
        End If
    End Sub


    Private Sub TBoxNopo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNopo.KeyUp
        If e.KeyCode = Keys.F2 Then
            TBoxNopo.Text = FBrw("POO", TBoxNopo.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If TBoxNopo.Text.Trim <> "" Then
                If FTampilPO(TBoxNopo.Text) = False Then
                    ErrProv.SetError(TBoxNopo, "Data PO tidak ditemukan")
                    PClear()
                    TBoxNopo.Focus()
                    Exit Sub
                End If
            Else
                If Kadd And Tambah = True Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            End If
            TBoxKet.Focus()
        End If
    End Sub

    Private Sub TBoxNopo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNopo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNopo.Text = FBrw("POO", TBoxNopo.Text)
        End If
    End Sub

    Private Sub TBoxKet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKet.KeyUp
        Select Case e.KeyCode
            ' Enter leaves the remark only when the grid has rows: it activates the first cell of
            ' the first row and sends F2 twice to that cell, and Exit Sub skips the change check
            ' below.
            Case Keys.Enter : If GrdPO.Rows.Count() = 0 Then Exit Sub
                GrdPO.Rows(0).Activate()
                GrdPO.ActiveRow.Cells(0).Activate()
                System.Windows.Forms.SendKeys.Send("{F2}")
                System.Windows.Forms.SendKeys.Send("{F2}")
                Exit Sub
        End Select
        ' Any difference from NoOtomat counts as a change to the remark.
        If TBoxKet.Text <> NoOtomat Then
            If Tambah = True Then
                If Kadd Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    Exit Sub
                End If
            Else
                If Kedit And Nocheck <> "" Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub CEdtTotal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CEdtTotal.ValueChanged
        phitung("strbaris")
    End Sub

    ''' <summary>
    ''' The strbaris mode sets the discount amount from the percentage only when both the percentage
    ''' and the total are positive, and otherwise sets it to zero. The false mode always sets the
    ''' amount from the percentage. The true mode sets the percentage from the amount, so 50 on a
    ''' total of 1000 gives 5. Any other value leaves both discount fields as they are.
    ''' </summary>
    Sub phitung(ByVal strbaris As String)
        Try
            Select Case strbaris
                Case "strbaris"
                    If CEdtDisc.Value > 0 And CEdtTotal.Value > 0 Then CEdtDiscA.Value = CEdtTotal.Value * (CEdtDisc.Value / 100) Else CEdtDiscA.Value = 0
                Case "false"
                    CEdtDiscA.Value = CEdtTotal.Value * (CEdtDisc.Value / 100)
                Case "true"
                    If CEdtTotal.Value > 0 Then CEdtDisc.Value = (CEdtDiscA.Value / CEdtTotal.Value) * 100 Else CEdtDisc.Value = 0
            End Select
        Catch ex As Exception
        End Try
        ' Errors above are swallowed, so the totals below still use whatever the editors hold. For
        ' example, a total of 1000 at 5 percent gives a discount of 50, a grand total of 950, PPN
        ' of 95 when RBtn3 is checked, and 1045 to pay.
        CEdtGTotal.Value = CEdtTotal.Value - CEdtDiscA.Value
        CEdtPPN.Value = 0
        ' PPN stays zero unless RBtn3 is checked, and both date branches apply ten percent of the
        ' grand total.
        If RBtn3.Checked = True Then
            If DtpTgl.Value.ToString("dd/MM/yyyy") >= "04/01/2010" Then
                CEdtPPN.Value = Convert.ToDouble(CEdtGTotal.Value) * 0.1
            Else
                CEdtPPN.Value = Convert.ToDouble(CEdtGTotal.Value) * (10 / 100)
            End If
        End If
        CEdtBayar.Value = CEdtGTotal.Value + CEdtPPN.Value


        ' Only the edit path enables saving here, so add mode depends on the header handlers.
        If Tambah = False Then
            If Kedit And Nocheck <> "" Then TBarMgr.Tools("Simpan").SharedProps.Enabled = True
        End If
    End Sub

    Sub phitung1(ByVal strbaris As String)
        ' Commits the pending cell edit so the reads below see the value just typed.
        GrdPO.UpdateData()
        Dim baris As UltraGridRow
        Dim sum As Decimal = 0
        Try
            Select Case strbaris
                Case "row1"
                    ' In the row1 mode, quantity 2 times 500 gives 1000 in cell 4. If cells 2 and
                    ' 5 are positive and cell 5 is 10, cell 8 becomes 100, and cell 6 then gets
                    ' 900.
                    GrdPO.ActiveRow.Cells(4).Value = GrdPO.ActiveRow.Cells(3).Value * GrdPO.ActiveRow.Cells(7).Value ' Nilai 
                    If GrdPO.ActiveRow.Cells(2).Value > 0 And GrdPO.ActiveRow.Cells(5).Value > 0 Then
                        GrdPO.ActiveRow.Cells(8).Value = GrdPO.ActiveRow.Cells(4).Value * (GrdPO.ActiveRow.Cells(5).Value / 100)
                    Else
                        GrdPO.ActiveRow.Cells(8).Value = 0
                    End If
            End Select
            GrdPO.ActiveRow.Cells(6).Value = GrdPO.ActiveRow.Cells(4).Value - GrdPO.ActiveRow.Cells(8).Value
        Catch ex As Exception
        End Try
        ' Rows whose cell 1 is empty are left out of the sum.
        For Each baris In GrdPO.Rows
            If baris.Cells(1).Value <> "" Then sum = sum + baris.Cells(6).Value
        Next
        ' Setting the total raises CEdtTotal_ValueChanged, which reruns phitung for the discount,
        ' tax and payable fields.
        CEdtTotal.Value = sum
    End Sub

End Class
