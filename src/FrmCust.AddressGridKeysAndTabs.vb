' Handles keyboard editing of the customer address grid, the tab switch between customer views,
' and the NPWP text box of the customer form. GridAddr_KeyUp treats Down, Right and Left as
' navigation over GridAddr, whose rows come from the DtAddr table. On the last row it appends new
' DtAddr rows, and FNoUrut numbers their NNOURUT. After moving, each branch activates a cell and
' queues an Enter keystroke through SendKeys. TabCtrl_Click passes the selected customer's Kode to
' a loader chosen by the active tab's key.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form
    Private lUbah As Boolean
    Private strAddrLama As String
    ''' <summary>
    ''' Acts only when the key is released. With no active cell it seeds an empty grid. Otherwise
    ''' the key code and the active column decide where the cursor goes and whether a row is
    ''' appended.
    ''' </summary>
    Private Sub GridAddr_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridAddr.KeyUp
        ' Validasi KeyUP Pada Grid Address =======================================
        If IsNothing(GridAddr.ActiveCell) Then
            ' Saat Activecell bernilai nothing akan dicoba create new row
            If IsNothing(GridAddr.ActiveCell) And GridAddr.Rows.Count = 0 Then
                Dim RowBaru As DataRow = DtAddr.NewRow
                RowBaru("IIDADDR") = "ADDR"
                RowBaru("SAREA") = "NAME"
                ' The seed row starts NNOURUT at 1, so FNoUrut gives 2 for the next appended row.
                RowBaru("NNOURUT") = 1
                DtAddr.Rows.Add(RowBaru)
                GridAddr.Refresh()
                ' Index DtAddr.Rows.Count - 1 reaches the appended row only if the grid lists
                ' DtAddr rows in table order. The Refresh before it makes the new row visible.
                GridAddr.Rows(DtAddr.Rows.Count - 1).Activate()
                Dim openact As Boolean = GridAddr.ActiveRow.Cells("SAREA").Activate
                ' The queued Enter raises another KeyUp. A cell is active by then and Enter
                ' matches no branch, so that event does nothing here.
                SendKeys.Send("{enter}")
                Exit Sub
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' Down Key Pressed ====================================================
            Select Case GridAddr.ActiveCell.Column.ToString.ToLower
                Case "iidaddr"
                    ' Validasi Code (PK)
                    Dim SKode As String = GridAddr.ActiveCell.Text.Trim
                    Dim sdup As Boolean = False
                    ' szNama is not trimmed, but the other rows' names are. An active name "North
                    ' " therefore never matches "North".
                    Dim szNama As String = GridAddr.ActiveRow.Cells("SAREA").Text
                    Dim idxADDTL As Integer
                    ' The scan compares every row except the active one against the typed
                    ' area name.
                    For idxADDTL = 0 To GridAddr.Rows.Count - 1
                        If idxADDTL <> GridAddr.ActiveRow.Index Then
                            If GridAddr.Rows(idxADDTL).Cells("SAREA").Text.Trim = szNama Then
                                sdup = True
                                ' The number shown is the matching row index plus the typed code.
                                ' A duplicate at row 2 with code "5" shows "7". A non-numeric code
                                ' reads as 0, so only the index shows.
                                SKode = (idxADDTL + Val(SKode)).ToString
                                Exit For
                            End If
                        End If
                    Next
                    If sdup = True Then
                        ' The code cell is cleared, and the cursor stays on it.
                        GridAddr.ActiveCell.Value = ""
                        Dim dr As DialogResult = MessageBox.Show("Nama Area Sudah Pernah Input Sebelumnya " & SKode)
                    Else
                        Dim OpenAct As Boolean = GridAddr.ActiveRow.Cells("sarea").Activate
                        SendKeys.Send("{enter}")
                    End If
                Case "sarea"
                    ' Penetapan Code Tersimpan (Bukan Inisial)
                    GridAddr.ActiveRow.Cells("iidaddr").Value = ""
                    Dim openkode As Boolean = GridAddr.ActiveRow.Cells("iidaddr").Activate
                    SendKeys.Send("{enter}")
                Case "sdeliveryaddress"
                    ' Area Address
                    Dim OpenAct As Boolean = GridAddr.ActiveRow.Cells("sdeliveryaddress").Activate
                    SendKeys.Send("{enter}")
                Case "snpwp"
                    ' Area NPWP
                    Dim openact As Boolean = GridAddr.ActiveRow.Cells("snpwp").Activate
                    SendKeys.Send("{enter}")
                Case "sjatuhtempo"
                    ' Area Jatuh Tempo
                    Dim openact As Boolean = GridAddr.ActiveRow.Cells("sjatuhtempo").Activate
                    SendKeys.Send("{enter}")
                Case "screditlimit"
                    ' Area Credit Limit
                    Dim openact As Boolean = GridAddr.ActiveRow.Cells("sCreditLimit").Activate
                    SendKeys.Send("{enter}")
                Case "sinvoiceamount"
                    ' Area Invoice Amount
                    Dim openact As Boolean = GridAddr.ActiveRow.Cells("sinvoiceamount").Activate
                    SendKeys.Send("{enter}")
                Case "sbiayapotong"
                    ' Area Biaya Potong
                    Dim openact As Boolean = GridAddr.ActiveRow.Cells("sbiayapotong").Activate
                    SendKeys.Send("{enter}")
                Case "scustomercontactname"
                    ' Area Customer Contact Name
                    Dim OpenAct As Boolean = GridAddr.ActiveRow.Cells("sCustomerContactName").Activate
                    SendKeys.Send("{enter}")
                Case "scustomercontacttel"
                    ' Area CustomerContact Tel
                    Dim OpenAct As Boolean = GridAddr.ActiveRow.Cells("sCustomerContactTel").Activate
                    SendKeys.Send("{enter}")
                Case "scustomercontactfax"
                    Dim openact As Boolean = GridAddr.ActiveRow.Cells("sCustomercontactfax").Activate
                    SendKeys.Send("{enter}")
                Case "multicustaddr"
                    Dim kolom As Integer = GridAddr.ActiveCell.Column.Index
                    ' Below a non-last row, the cursor jumps to the code cell of the next row, and
                    ' three Enters are queued.
                    If GridAddr.ActiveRow.Index < GridAddr.Rows.Count - 1 Then
                        Dim openact1 As Boolean = GridAddr.Rows(GridAddr.ActiveRow.Index + 1).Activate
                        Dim openact2 As Boolean = GridAddr.ActiveRow.Cells("iidaddr").Activate
                        SendKeys.Send("{enter}")
                        SendKeys.Send("{enter}")
                        SendKeys.Send("{enter}")
                    ElseIf GridAddr.ActiveRow.Index = GridAddr.Rows.Count - 1 Then
                        'add new row
                        Dim RowBaru As DataRow = DtAddr.NewRow
                        ' The new code is the current row's IIDADDR read as a number plus one.
                        ' For example, 3 gives 4.
                        RowBaru("IIDADDR") = Val(GridAddr.ActiveRow.Cells("IIDADDR").Text) + 1
                        RowBaru("SAREA") = ""
                        ' NNOURUT is one above the largest value already in DtAddr.
                        RowBaru("NNOURUT") = FNoUrut()
                        DtAddr.Rows.Add(RowBaru)
                        GridAddr.Refresh()
                        Dim openact As Boolean = GridAddr.Rows(DtAddr.Rows.Count - 1).Activate
                        Dim openact2 As Boolean = GridAddr.ActiveRow.Cells("iidaddr").Activate
                        SendKeys.Send("{enter}")
                        SendKeys.Send("{enter}")
                        SendKeys.Send("{enter}")
                    End If
            End Select

        ElseIf e.KeyCode = Keys.Right Then
            ' Right Key Pressed =================================================
            Dim kolom As Integer = GridAddr.ActiveCell.Column.Index
            ' Right moves down one row in the same column rather than to the next column. On the
            ' last row it first appends a row with the next code and the next NNOURUT.
            If GridAddr.ActiveRow.Index = GridAddr.Rows.Count - 1 Then
                ' Create New Row
                Dim RowBaru As DataRow = DtAddr.NewRow
                ' As with Down, the new code is the current IIDADDR read as a number plus one.
                RowBaru("IIDADDR") = Val(GridAddr.ActiveRow.Cells("IIDADDR").Text) + 1
                RowBaru("SAREA") = ""
                RowBaru("NNOURUT") = FNoUrut()
                DtAddr.Rows.Add(RowBaru)
                GridAddr.Refresh()
                GridAddr.Rows(DtAddr.Rows.Count - 1).Activate()
                ' kolom was read before the append, so the new row opens in the column that had
                ' focus.
                GridAddr.ActiveRow.Cells(kolom).Activate()
                SendKeys.Send("{enter}")
                Exit Sub
            ElseIf GridAddr.ActiveRow.Index < GridAddr.Rows.Count - 1 Then
                GridAddr.Rows(GridAddr.ActiveRow.Index + 1).Activate()
                GridAddr.ActiveRow.Cells(kolom).Activate()
                SendKeys.Send("{enter}")
            End If
        ElseIf e.KeyCode = Keys.Left Then
            ' Left Key Pressed ==================================================
            Dim kolom As Integer = GridAddr.ActiveCell.Column.Index
            ' Left moves up one row in the same column. On the first row nothing happens.
            If GridAddr.ActiveRow.Index > 0 Then
                GridAddr.Rows(GridAddr.ActiveRow.Index - 1).Activate()
                GridAddr.ActiveRow.Cells(kolom).Activate()
                SendKeys.Send("{enter}")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on every click of TabCtrl. It reloads data only for the "New" and "Detil" tab keys, and
    ''' both use the selected customer's Kode.
    ''' </summary>
    Private Sub TabCtrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabCtrl.Click
        Dim SKey As String
        ' Without a selected customer row there is no Kode to pass, so the click is ignored.
        If IsNothing(GrdCus.ActiveRow) Then Exit Sub
        SKey = TabCtrl.ActiveTab.Key
        If SKey = "New" Then
            ptampil2(GrdCus.ActiveRow.Cells("Kode").Text)

        ElseIf SKey = "Detil" Then

            PtampilAddr(GrdCus.ActiveRow.Cells("Kode").Text)
        End If
    End Sub

    ''' <summary>
    ''' Returns the next NNOURUT: the largest NNOURUT in DtAddr plus one. An empty grid gives 2.
    ''' </summary>
    Public Function FNoUrut() As Integer
        Dim iVal As Integer = 1
        If GridAddr.Rows.Count > 0 Then
            ' The empty filter selects every row. Sorting descending puts the largest NNOURUT
            ' first, and the loop reads only that first row.
            Dim drMAx() As DataRow = DtAddr.Select("", "NNOURUT Desc")
            Dim i As Integer = 0
            While i < drMAx.Length
                iVal = drMAx(i).Item("NNOURUT")
                Exit While
            End While
        End If
        ' With NNOURUT values 1, 4 and 2, iVal is 4 and the result is 5. If the grid has rows but
        ' DtAddr yields none, the result is 2.
        iVal = iVal + 1
        Return iVal
    End Function

    ''' <summary>
    ''' Enter moves focus to NUDTOP. Any other key rechecks whether Save may be enabled.
    ''' </summary>
    Private Sub TBoxNPWP_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNPWP.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                NUDTOP.Focus()
            Case Else
                ' Save is enabled only when the text differs from AkNPWP and
                ' RightsVar.Kedit is set. Both Aktif branches apply the same rule, and nothing
                ' here disables Save again.
                If TBoxNPWP.Text <> AkNPWP Then
                    If Aktif = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub
End Class
