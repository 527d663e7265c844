' Loads list entries into a table and guides keyboard and mouse entry through the number box, the
' date picker and a second number box. pAddr replaces dtDetail's rows with the dtlist rows whose
' KD_LIST matches. Pressing Enter moves focus from TBoxNo to DtpTgl, then to TBoxNo1, then to
' CBoJenis, and each number box is looked up on the way. F1 or a right-click opens FBrw for a box.
' ISUpdate, dtpTglTemp and RightsVar together decide when the Save toolbar tool is enabled.
Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ConOn supplies connections through F_con, built from the server, user, password and database
    ''' settings.
    ''' </summary>
    Dim ConOn As New WELTEVIK

    Private ISUpdate As Boolean
    Private sqlCmd As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' dtDetail needs at least seven columns, because pAddr fills them by position from 0 to 6.
    ''' </summary>
    Private dtDetail As New DataTable
    Private vbTransaksi As String
    ''' <summary>
    ''' dtpTglTemp is the baseline date that DtpTgl_KeyUp compares against.
    ''' </summary>
    Private dtpTglTemp As Date

    Public Sub pAddr(strcus As String)


        Dim pConnectionString As New MySql.Data.MySqlClient.MySqlConnection
        pConnectionString = ConOn.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)


        ' The rows are cleared before the query runs, so a search with no match leaves dtDetail
        ' empty.
        dtDetail.Rows.Clear()
        Try
            pConnectionString.Open()

            ' Only the database name is joined into the text; the key is passed as the @KD_LIST
            ' parameter.
            strSQL = "SELECT * FROM " & SvrDB_ & ".dtlist WHERE KD_LIST=@KD_LIST ORDER BY KD_LIST "

            sqlCmd = New MySql.Data.MySqlClient.MySqlCommand(strSQL, pConnectionString)
            sqlCmd.Parameters.AddWithValue("@KD_LIST", strcus)
            Dim sqlReader As MySql.Data.MySqlClient.MySqlDataReader = sqlCmd.ExecuteReader()
            While sqlReader.Read
                Dim drow As DataRow = dtDetail.NewRow
                ' NULL columns become an empty string, except JnsStock, which becomes 0.
                drow(0) = IIf(IsDBNull(sqlReader("KD_LIST")) = True, "", sqlReader("KD_LIST"))
                drow(1) = IIf(IsDBNull(sqlReader("NM_LIST")) = True, "", sqlReader("NM_LIST"))
                drow(2) = IIf(IsDBNull(sqlReader("Alamat1")) = True, "", sqlReader("Alamat1"))
                drow(3) = IIf(IsDBNull(sqlReader("Kota")) = True, "", sqlReader("Kota"))
                drow(4) = IIf(IsDBNull(sqlReader("Telepon")) = True, "", sqlReader("Telepon"))
                drow(5) = IIf(IsDBNull(sqlReader("JnsStock")) = True, 0, sqlReader("JnsStock"))
                drow(6) = IIf(IsDBNull(sqlReader("Keterangan")) = True, "", sqlReader("Keterangan"))

                dtDetail.Rows.Add(drow)
            End While
            sqlReader.Close()

        Catch ex As Exception
            MessageBox.Show("Pencarian Gagal!!" & ex.Message)
        End Try

        pConnectionString.Close()
    End Sub

    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The browse result for "GDSO" replaces the box text.
            TBoxNo.Text = FBrw("GDSO", TBoxNo.Text)

        End If

        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' A result of 0 from FTampil1 counts as not found, so the form is cleared and
                ' focus stays on this box.
                If FTampil1(TBoxNo.Text) = 0 Then
                    ErrProv.SetError(Me.TBoxNo, "Number Tidak Terdaftar")
                    pClear()
                    TBoxNo.Focus()
                    Exit Sub
                End If
            Else
                ' A blank number enables Save only when RightsVar.Kedit is set and ISUpdate is False.
                If RightsVar.Kedit And ISUpdate = False Then
                    TBarMgr.Tools("Save").SharedProps.Enabled = True
                End If

            End If

            ' Focus reaches the date only after a found number or a blank one.
            DtpTgl.Focus()

        End If
    End Sub

    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = MouseButtons.Right Then
            ' A right-click opens the same browse as F1.
            TBoxNo.Text = FBrw("GDSO", TBoxNo.Text)
        End If


    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves on to the second number box.
                TBoxNo1.Focus()
            Case Else
                ' Dates are compared by their string form against dtpTglTemp. Any key other than
                ' Enter that leaves a different date enables Save. Editing an existing entry needs
                ' only RightsVar.Kedit, while other cases also need RightsVar.Kadd.
                If DtpTgl.Value.ToString <> dtpTglTemp.ToString Then
                    If ISUpdate = True Then
                        If RightsVar.Kedit Then
                            TBarMgr.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd And RightsVar.Kedit Then
                            TBarMgr.Tools("Save").SharedProps.Enabled = True
                        End If

                    End If


                End If
        End Select

    End Sub



    Private Sub TBoxNo1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' A right-click browses "WELTEVIK" for the second box.
            TBoxNo1.Text = FBrw("WELTEVIK", TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo1.Text = FBrw("WELTEVIK", TBoxNo1.Text)
        End If

        If e.KeyCode = Keys.Enter Then
            If TBoxNo1.Text.Trim <> "" Then
                ' A result of 0 from FTampilPS counts as not found, which clears the form and
                ' keeps focus here.
                If FTampilPS(TBoxNo1.Text) = 0 Then
                    ErrProv.SetError(Me.TBoxNo1, "Number Tidak Terdaftar")
                    pClear()
                    TBoxNo1.Focus()
                    Exit Sub
                End If
            Else
                ' A blank box enables Save under the same rule as TBoxNo.
                If RightsVar.Kedit And ISUpdate = False Then
                    TBarMgr.Tools("Save").SharedProps.Enabled = True
                End If

            End If
            ' After a found number or a blank one, focus passes to CBoJenis.
            CBoJenis.Focus()

        End If
    End Sub
End Class
