' Handles the mouse and menu events of the order grid GrdCO and the schedule grid GrdJadwal.
' Clicking either grid while it is empty adds one blank row and sends F4 to its first cell.
' Opening the CMnProduk menu fills the active GrdCO cell from an FBrw lookup, then reads
' Pub_Cancel and Pub_Val, may enable Save, and recomputes FHARGA and FTOTAL through
' Pub_Tra.F_Harga. Deleting GrdJadwal rows asks the user first and, for an unchecked row, deletes
' the matching NLOADCTR record in MySQL.
Imports MySql.Data.MySqlClient


Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    Dim Pub_Fn As New WELTEVIK
    Dim Pub_Tra As New WELTEVIKTra
    ''' <summary>
    ''' Read right after each FBrw call: when False, Pub_Val is written into the active cell.
    ''' </summary>
    Dim Pub_Cancel As Boolean
    Dim Pub_Val As String
    ''' <summary>
    ''' Each is compared with 1 to decide whether choosing a code enables the Save tool.
    ''' </summary>
    Dim Pub_Edit, Pub_Add As Integer
    ''' <summary>
    ''' First key of the NLOADCTR delete, alongside the DO number and the FRITASE value.
    ''' </summary>
    Dim Pub_FFID As String = ""
    Dim fsql As String
    Dim frc As MySqlCommand
    ''' <summary>
    ''' Save is enabled only while this differs from "NLOADCTR", which holds for its starting value.
    ''' </summary>
    Dim Tabel As String = "titip_order"


    Private Sub GrdCO_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdCO.MouseClick
        ' Only an empty grid gets a seeded row, so clicking a grid that has rows adds nothing.
        If GrdCO.Rows.Count = 0 Then
            Dim row As DataRow
            row = DTCO.NewRow

            row("FDONO") = 0
            row("FCOCODE") = 0
            row("FQTY") = 0
            row("FHARGA") = 0
            row("FTOTAL") = 0
            DTCO.Rows.Add(row)

            GrdCO.Refresh()
            GrdCO.Rows(0).Activate()
            GrdCO.ActiveRow.Cells("FDONO").Activate()

            ' The key goes to the FDONO cell just activated, so the user starts in that cell's
            ' editor.
            SendKeys.Send("{F4}")

        End If
    End Sub

    Private Sub CMnProduk_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMnProduk.Opening
        Try
            ' The case is chosen by comparing column indexes. If there is no active cell, the
            ' exception is caught below and the menu opens with no change.
            Select Case GrdCO.ActiveCell.Column.Index
                Case GrdCO.ActiveRow.Cells("FDONO").Column.Index
                    GrdCO.ActiveCell.Value = FBrw("SELECT FDONO FROM NDO", GrdCO.ActiveCell.Text)

                    If Not Pub_Cancel Then
                        GrdCO.ActiveRow.Cells("FDONO").Value = Pub_Val
                        ' If FCOCODE is 3, Save is enabled only in edit mode (Pub_Edit = 1).
                        ' Otherwise, in add mode, FQTY is reset to 0 before Save is enabled.
                        If GrdCO.ActiveRow.Cells("FCOCODE").Value = 3 Then
                            If Pub_Edit = 1 And Tabel <> "NLOADCTR" Then
                                TBarMgr.Tools.Item("Save").SharedProps.Enabled = True
                            End If
                        ElseIf Pub_Add = 1 And Tabel <> "NLOADCTR" Then
                            GrdCO.ActiveRow.Cells("FQTY").Value = 0
                            TBarMgr.Tools.Item("Save").SharedProps.Enabled = True
                        End If

                        Try
                            GrdCO.UpdateData()
                            ' F_Harga gets the current FTOTAL text and FQTY × FFC. For example,
                            ' FQTY 10 and FFC 2 pass 20, and the "HARGA" result is then multiplied
                            ' by FTARIF. If FTOTAL fails after this line succeeds, FHARGA keeps
                            ' its new value.
                            GrdCO.ActiveRow.Cells("FHARGA").Value = Pub_Tra.F_Harga(GrdCO.ActiveRow.Cells("FTOTAL").Text, GrdCO.ActiveRow.Cells("FQTY").Value * GrdCO.ActiveRow.Cells("FFC").Value, "HARGA") * GrdCO.ActiveRow.Cells("FTARIF").Value
                            GrdCO.ActiveRow.Cells("FTOTAL").Value = Pub_Tra.F_Harga(GrdCO.ActiveRow.Cells("FTOTAL").Text, GrdCO.ActiveRow.Cells("FQTY").Value * GrdCO.ActiveRow.Cells("FFC").Value, "TOTAL")

                        Catch eh As Exception
                        End Try
                    End If
                Case GrdCO.ActiveRow.Cells("FCOCODE").Column.Index
                    GrdCO.ActiveCell.Value = FBrw("SELECT FCOCODE FROM NCO", GrdCO.ActiveCell.Text)

                    If Not Pub_Cancel Then
                        GrdCO.ActiveRow.Cells("FCOCODE").Value = Pub_Val
                        If GrdCO.ActiveRow.Cells("FCOCODE").Value = 3 Then
                            If Pub_Edit = 1 And Tabel <> "NLOADCTR" Then
                                TBarMgr.Tools.Item("Save").SharedProps.Enabled = True
                            End If
                        ElseIf Pub_Add = 1 And Tabel <> "NLOADCTR" Then
                            GrdCO.ActiveRow.Cells("FQTY").Value = 0
                            TBarMgr.Tools.Item("Save").SharedProps.Enabled = True
                        End If

                        Try
                            GrdCO.UpdateData()
                            GrdCO.ActiveRow.Cells("FHARGA").Value = Pub_Tra.F_Harga(GrdCO.ActiveRow.Cells("FTOTAL").Text, GrdCO.ActiveRow.Cells("FQTY").Value * GrdCO.ActiveRow.Cells("FFC").Value, "HARGA") * GrdCO.ActiveRow.Cells("FTARIF").Value
                            GrdCO.ActiveRow.Cells("FTOTAL").Value = Pub_Tra.F_Harga(GrdCO.ActiveRow.Cells("FTOTAL").Text, GrdCO.ActiveRow.Cells("FQTY").Value * GrdCO.ActiveRow.Cells("FFC").Value, "TOTAL")

                        Catch eh As Exception

                        End Try
                    End If

                Case GrdCO.ActiveRow.Cells("FUNIT").Column.Index

            End Select

            ' Runs after every case: for a row with a DO number, PUnit is called with the FUNIT
            ' text. If DTProd then has rows, its first row's columns 0 and 1 overwrite FCOCODE and
            ' FFC.
            If GrdCO.ActiveRow.Cells("FDONO").Value.ToString.Trim <> "" Then
                PUnit(GrdCO.ActiveRow.Cells("FUNIT").Text)
                If DTProd.Rows.Count > 0 Then
                    GrdCO.ActiveRow.Cells("FCOCODE").Value = DTProd.Rows(0).Item(0)
                    GrdCO.ActiveRow.Cells("FFC").Value = DTProd.Rows(0).Item(1)

                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    Private Sub GrdJadwal_BeforeRowsDeleted(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdJadwal.BeforeRowsDeleted
        ' Turns off the grid's own prompt so that only the message below asks the user. Only the
        ' active row's FRITASE is shown, even when several rows are selected.
        e.DisplayPromptMsg = False

        Dim Pub_Tra As New WELTEVIKTra
        Dim DResult As DialogResult
        DResult = MessageBox.Show("Anda Yakin Akan Menghapus No DO " & GrdJadwal.ActiveRow.Cells("FRITASE").Value & " ?", "Konfirmasi Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If DResult = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If
        ' Only a row with FCEK False removes a database record. A checked row leaves the grid
        ' without any delete being run.
        If GrdJadwal.ActiveRow.Cells("FCEK").Value = False Then
            Dim No_do As Integer
            Dim No_ship As Integer
            Dim con As New MySqlConnection
            ' Parsed before the Try, so TBoxNo must hold an integer.
            No_do = Integer.Parse(TBoxNo.Text)
            No_ship = GrdJadwal.ActiveRow.Cells("FRITASE").Value
            con = Pub_Fn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Try
                con.Open()
                fsql = "delete from NLOADCTR where FFID = @FFID and  FDONO = @FDONO and FRITASE = @FRITASE"
                frc = New MySqlCommand(fsql, con)
                frc.Parameters.AddWithValue("@FFID", Pub_FFID)
                frc.Parameters.AddWithValue("@FDONO", No_do)
                frc.Parameters.AddWithValue("@FRITASE", No_ship)
                frc.ExecuteNonQuery()

            Catch ex As Exception
                Dim Hasil As DialogResult = MessageBox.Show("Error : " & ex.Message)
            End Try
            ' Reached whether the delete succeeded or failed. The grid removal goes ahead either
            ' way, because e.Cancel stays unset.
            con.Close()
        End If


    End Sub

    Private Sub GrdJadwal_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdJadwal.MouseClick
        ' Same seeding as GrdCO: one zeroed, unchecked row, then F4 is sent to its FRITASE cell.
        If GrdJadwal.Rows.Count = 0 Then
            Dim row As DataRow
            row = DtJadwal.NewRow
            row("FRITASE") = 0
            row("FTRUCKSHIP") = 0
            row("FUNIT") = 0
            row("FCEK") = False
            DtJadwal.Rows.Add(row)
            GrdJadwal.Refresh()

            GrdJadwal.Rows(0).Activate()
            GrdJadwal.ActiveRow.Cells("FRITASE").Activate()

            SendKeys.Send("{F4}")

        End If
    End Sub


End Class
