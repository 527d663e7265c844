' Supports a store-address form: when the address tab is opened, fields from the active GridStore
' row are copied both into the module-level fields and into the edit boxes. The fields then act as
' a snapshot, so the email and remark KeyUp handlers can tell a real edit from an unchanged value
' before enabling the rollback tool. BlnFormBaru selects which permission level, add or edit,
' governs that rollback.
Imports WELTEVIK.Koneksi
Imports WELTEVIK.ClsProperty
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class FrmCab
    ''' <summary>
    ''' True while the form holds a new record; the KeyUp handlers then check LoginLevel, otherwise
    ''' LoginLevelEdit.
    ''' </summary>
    Dim BlnFormBaru As Boolean
    Dim kodeSup_, namaSup_, wkttc, npptr_, rank_ As String
    Dim alamat_ As String
    Dim kota_ As String
    Dim pos_ As String
    Dim telp_ As String
    ''' <summary>
    ''' kont_ and sket are the values the email and remark KeyUp handlers compare against.
    ''' </summary>
    Dim latt_, kont_, sket As String
    Dim tglvxs, tglpkp As Date

#Region "AddData at Form"
    ''' <summary>
    ''' Returns one more than column 0 of the first DtAddr row after sorting by btjdStac descending.
    ''' For example, if that row holds 7, the result is 8. If GridAddr has no rows, the loop is
    ''' skipped and 1 + 1 gives 2.
    ''' </summary>
    Public Function FNoUrut() As Integer
        Dim intKode As Integer = 1
        If GridAddr.Rows.Count > 0 Then
            Dim rowJum() As DataRow = DtAddr.Select("", "btjdStac DESC")
            For i As Integer = 0 To rowJum.Length - 1
                intKode = CInt(rowJum(i).Item(0))
                ' Only the first row of the sorted result is needed.
                Exit For
            Next
        End If
        intKode += 1
        Return intKode
    End Function
#End Region

#Region "Event"
    Private Sub TBoxEmail_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxEmail.KeyUp
        ' F2 and F3 only move focus, so the change check below is skipped for them.
        Select Case e.KeyCode
            Case Keys.F2
                TBoxRem.Focus()
                Exit Sub
            Case Keys.F3
                TBoxWeb.Focus()
                Exit Sub
        End Select
        ' The rollback tool is enabled only when the text differs from the snapshot taken when the
        ' tab was clicked.
        If TBoxEmail.Text = kont_ Then
            Exit Sub
        End If

        If BlnFormBaru = True Then
            If LoginLevel = "SES" Then
                TBarMgr.Tools("RollbackToolbar").SharedProps.Enabled = True
            End If
        Else
            If LoginLevelEdit = "SES" Then
                TBarMgr.Tools("RollbackToolbar").SharedProps.Enabled = True
            End If
        End If

    End Sub

    Private Sub TBoxRem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxRem.KeyUp
        Select Case e.KeyCode
            Case Keys.F1
                TBoxKode.Focus()
                Exit Sub
            Case Keys.F2
                TBoxEmail.Focus()
                Exit Sub
        End Select
        ' Compared with the remark value loaded from the grid; an equal value leaves rollback
        ' untouched.
        If TBoxRem.Text = sket Then
            Exit Sub
        End If

        If BlnFormBaru = True Then
            If LoginLevel = "SES" Then
                TBarMgr.Tools("RollbackToolbar").SharedProps.Enabled = True
            End If
        Else
            If LoginLevelEdit = "SES" Then
                TBarMgr.Tools("RollbackToolbar").SharedProps.Enabled = True
            End If
        End If

    End Sub

    Private Sub TabCtrl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCtrl.Click

        ' Both branches read GridStore.ActiveRow, so an active row must exist.
        Select Case TabCtrl.ActiveTab.Key
            Case "addr"
                Dim strKode As String = GridStore.ActiveRow.Cells(0).Text
                TBarMgr.Tools("BttnZoom").SharedProps.Enabled = True
                TBarMgr.Tools("BttnSaveDT").SharedProps.Enabled = True

                kodeSup_ = GridStore.ActiveRow.Cells(0).Text
                TBoxNama.Text = GridStore.ActiveRow.Cells(2).Text
                TBoxKode.Text = kodeSup_
                namaSup_ = TBoxNama.Text
                ' CDate raises an error if the cell value is empty or is not a date. The same
                ' applies at cell 15.
                tglvxs = CDate(GridStore.ActiveRow.Cells(5).Value)

                wkttc = GridStore.ActiveRow.Cells(9).Text
                npptr_ = GridStore.ActiveRow.Cells(12).Text
                rank_ = GridStore.ActiveRow.Cells(13).Text
                tglpkp = CDate(GridStore.ActiveRow.Cells(15).Value)
                alamat_ = GridStore.ActiveRow.Cells(18).Text
                kota_ = GridStore.ActiveRow.Cells(19).Text
                pos_ = GridStore.ActiveRow.Cells(20).Text
                telp_ = GridStore.ActiveRow.Cells(21).Text
                fax = GridStore.ActiveRow.Cells(22).Text
                latt_ = GridStore.ActiveRow.Cells(23).Text
                kont_ = GridStore.ActiveRow.Cells(24).Text
                sket = GridStore.ActiveRow.Cells(26).Text

                DTPtgl.Value = tglvxs
                TBoxKacab.Text = wkttc
                TBoxNpwp.Text = npptr_
                TBoxPKP.Text = rank_
                DTPpkp.Value = tglpkp
                TBoxalamat.Text = alamat_
                TBoxKota.Text = kota_
                TBoxPos.Text = pos_
                TBoxTlp.Text = telp_
                TBoxFax.Text = fax
                TBoxWeb.Text = latt_
                TBoxEmail.Text = kont_
                TBoxRem.Text = sket

                ' Marks the loaded row as an existing record, so later edits are checked against
                ' LoginLevelEdit.
                BlnFormBaru = False
                ErrProv.Clear()

                If LoginLevelAdd = "SES" Then
                    TBarMgr.Tools("BttnAddT").SharedProps.Enabled = True
                    Exit Sub
                End If
            Case "deliv"
                ' Passes the store code from cell 0 to PtampilAddr.
                PtampilAddr(GridStore.ActiveRow.Cells(0).Text)
        End Select
    End Sub
#End Region

End Class
