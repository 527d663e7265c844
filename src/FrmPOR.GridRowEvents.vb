' Handles the row events of the grid GrdPO: deleting a row, editing a cell and shading rows. A
' delete asks the user to confirm, then one batch stamps the current user on the matching dpor
' line and adds a log_hapus record before the grid drops the row. Both edits and logged deletes
' enable toolbar tool 1. StatusForm, cnpo and the status strings are set elsewhere and decide what
' these handlers allow.
Imports MySql.Data.MySqlClient

Partial Public Class FrmPOR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the MySQL connection that the delete handler opens through F_con.
    ''' </summary>
    Dim CKPG As New WELTEVIK
    ' Rows can't be deleted in StatusForm 1; the PO states; the log's status.
    Dim StatusForm As Integer, IsPO As String = "", Podana As String = "", Statuspo As String = "", Adm_app As String = ""

    ''' <summary>
    ''' A value of "Yes" blocks deletion and also stops cell edits from enabling toolbar tool 1.
    ''' </summary>
    Dim cnpo As String

    Private Sub GrdPO_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GrdPO.BeforeRowsDeleted
        ' The handler shows its own confirmation box, so the grid's built-in prompt is turned off.
        e.DisplayPromptMsg = False
        If StatusForm = 1 Or cnpo = "Yes" Then
            e.Cancel = True
            Exit Sub
        End If

        Dim CTra As New WELTEVIKTra
        If MessageBox.Show("Anda yakin Hapus barang " & GrdPO.ActiveRow.Cells(3).Value & " ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If

        Dim norx As Integer
        Dim nobar As Integer
        Dim admin_rt As Boolean
        Dim queri As String
        ' Only rows whose column 4 is 0 are written to the database. For any other value the grid
        ' still deletes the row, with no log record and no message.
        If GrdPO.ActiveRow.Cells(4).Value = 0 Then
            Dim conn As New MySqlConnection

            ' Integer.Parse throws if TBoxNo is empty or not numeric, and this line sits outside
            ' the Try.
            norx = Integer.Parse(TBoxNo.Text)
            nobar = GrdPO.ActiveRow.Cells(9).Value
            conn = CKPG.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Try
                conn.Open()

                admin_rt = False
                ' Both statements run in one ExecuteNonQuery. The UPDATE finds the line by norx
                ' and by the item number taken from column 9, and the log row stores Adm_app as
                ' its status.
                queri = "UPDATE tpor_db.dpor SET user_app=@user_app WHERE norx=@norx AND nbrg=@nbrg;"
                queri = queri + "INSERT INTO tpor_db.log_hapus (status, user, nama_barang, user_app, nopo, nbrg) VALUES (@status, @user, @nama_barang, @user_app, @nopo, @nbrg);"
                cmd = New MySqlCommand(queri, conn)
                cmd.Parameters.AddWithValue("@user_app", Ps_User)
                cmd.Parameters.AddWithValue("@norx", norx)
                cmd.Parameters.AddWithValue("@nbrg", nobar)
                cmd.Parameters.AddWithValue("@status", Adm_app)
                cmd.Parameters.AddWithValue("@user", Ps_User)
                cmd.Parameters.AddWithValue("@nama_barang", GrdPO.ActiveRow.Cells(3).Value)
                cmd.Parameters.AddWithValue("@nopo", TBoxNopo.Text)
                Dim reader_rt As Integer = cmd.ExecuteNonQuery
            Catch ex As Exception
                MessageBox.Show("Gagal menyambung ke Database " + ex.Message)
                e.Cancel = True
                conn.Close()
                Exit Sub
            End Try
            conn.Close()

            If admin_rt Then
                PsimpanHeader(CStr(norx))
            End If
            TBarMgr.Tools.Item(1).SharedProps.Enabled = True
            MessageBox.Show("Data Barang " + GrdPO.ActiveRow.Cells(2).Text + " berhasil dihapus", "Info")
        End If
    End Sub

    Private Sub Gridview1_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdPO.CellChange
        If e.Cell.DataChanged Then
            ' Rows with 0 in column 4 enable tool 1 only when IsPO equals Podana. Other rows are
            ' reset to 0 when IsPO equals Statuspo. Both paths are skipped when cnpo is "Yes".
            If GrdPO.ActiveRow.Cells(4).Value = 0 Then
                If IsPO = Podana And cnpo <> "Yes" Then
                    TBarMgr.Tools.Item(1).SharedProps.Enabled = True
                End If
            ElseIf IsPO = Statuspo And cnpo <> "Yes" Then
                GrdPO.ActiveRow.Cells(4).Value = 0
                TBarMgr.Tools.Item(1).SharedProps.Enabled = True
            End If
            ' An edit to column 5 runs PValStok and then phitung1("h"), in that order.
            If e.Cell.Column.Index = 5 Then
                PValStok()
                phitung1("h")
            End If
        End If
    End Sub

    Private Sub GrdPO_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GrdPO.InitializeRow
        ' Odd row indexes such as 1, 3 and 5 get a khaki-to-white glass gradient on cell 1 only,
        ' which makes alternating bands.
        If e.Row.Index Mod 2 = 1 Then
            e.Row.Cells(1).Appearance.BackColor = Color.Khaki
            e.Row.Cells(1).Appearance.BackColor2 = Color.White
            e.Row.Cells(1).Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTopDown
        End If
    End Sub

End Class
