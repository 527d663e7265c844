' Tracks unsaved edits in the customer form's contact fields, moves focus with Enter, searches the
' customer grid and writes changes to a grid's sales cell straight to the database. Each contact
' field's KeyUp handler compares the control's text with its matching "...Awal" field. When they
' differ it enables the toolbar Save tool, checking RightsVar.Kedit when IsDataRecord is True and
' RightsVar.Kadd otherwise. Enter moves focus along the fixed chain CBoxSales, TBoxAlamat,
' TBoxKota, TBoxPos, TBoxTlp, TBoxFax, TBoxPerson, TBoxHP, TBoxWeb, TBoxEmail, TBoxKode. These
' handlers only read IsDataRecord and the baselines, so both must be set before the user starts
' typing.
Imports MySql.Data.MySqlClient

Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects which right gates Save: True checks Kedit, False checks Kadd. No handler in this
    ''' file ever disables Save, so typing a field back to its original text leaves Save enabled.
    ''' </summary>
    Dim IsDataRecord As Boolean
    ' The customer table, its salesperson column and its key (the table ptampil2 reads).
    Const tbl_cust As String = "atcust"
    Const f_Sales As String = "salesman"
    Const f_Cust As String = "custid"
    ''' <summary>
    ''' Holds the text of the last UPDATE built in GrdCus_CellChange. The field is overwritten on
    ''' each sales-cell change.
    ''' </summary>
    Dim qry As String
    ''' <summary>
    ''' SalesAwal through EmailAwal are the baseline texts that the KeyUp handlers compare against.
    ''' With VB string comparison, a baseline left as Nothing counts as equal to an empty box.
    ''' </summary>
    Dim SalesAwal As String
    Dim AlamatAwal As String
    Dim KotaAwal As String
    Dim PosAwal As String
    Dim TlpAwal As String
    Dim FaxAwal As String
    Dim PersonAwal As String
    Dim HPAwal As String
    Dim WebAwal As String
    Dim EmailAwal As String

    ''' <summary>
    ''' Unlike the text boxes, this handler runs the change check before looking at the key.
    ''' Pressing Enter can therefore enable Save as well as move focus.
    ''' </summary>
    Private Sub CBoxSales_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBoxSales.KeyUp
        If CBoxSales.Text <> SalesAwal Then
            If IsDataRecord = True Then
                If RightsVar.Kedit Then
                    TBarM.Tools("Save").SharedProps.Enabled = True
                End If
            Else
                If RightsVar.Kadd Then
                    TBarM.Tools("Save").SharedProps.Enabled = True
                End If
            End If
        End If
        Select Case e.KeyCode
            Case Keys.Enter
                TBoxAlamat.Focus()
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' The change check runs for every key except Enter, including arrows and Shift. The text is
    ''' compared rather than the key, so keys that change nothing leave Save as it was.
    ''' </summary>
    Private Sub TBoxAlamat_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxAlamat.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Dim s As Boolean = TBoxKota.Focus

            Case Else
                ' The edit right is checked when the record exists and the add right when it does
                ' not. A user with neither right never sees Save enabled, however much they type.
                If TBoxAlamat.Text <> AlamatAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxKota_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxKota.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Dim s As Boolean = TBoxPos.Focus

            Case Else
                If TBoxKota.Text <> KotaAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxPos_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxPos.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Dim s As Boolean = TBoxTlp.Focus
            Case Else
                If TBoxPos.Text <> PosAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxTlp_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxTlp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Dim s As Boolean = TBoxFax.Focus
            Case Else
                If TBoxTlp.Text <> TlpAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxFax_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxFax.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Dim s As Boolean = TBoxPerson.Focus
            Case Else
                If TBoxFax.Text <> FaxAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxPerson_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxPerson.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Dim s As Boolean = TBoxHP.Focus
            Case Else
                If TBoxPerson.Text <> PersonAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxHP_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxHP.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Dim s As Boolean = TBoxWeb.Focus
            Case Else
                If TBoxHP.Text <> HPAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxWeb_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxWeb.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Dim s As Boolean = TBoxEmail.Focus
            Case Else
                If TBoxWeb.Text <> WebAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TBoxEmail_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxEmail.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' TBoxEmail is the end of the contact chain, and Enter here hands focus to
                ' TBoxKode.
                TBoxKode.Focus()
            Case Else
                If TBoxEmail.Text <> EmailAwal Then
                    If IsDataRecord = True Then
                        If RightsVar.Kedit Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    Else
                        If RightsVar.Kadd Then
                            TBarM.Tools("Save").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' On Enter, activates the first row whose first cell starts with the trimmed search text,
    ''' ignoring case. For example, " ab " trims to "ab" (length 2), and the row "ABC01" gives
    ''' Left("abc01", 2) = "ab", which matches. Exit For stops at the first hit, so grid order
    ''' decides which row is picked when several match.
    ''' </summary>
    Private Sub TBoxCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxCari.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In GrdCus.Rows
                    If TBoxCari.Text.ToLower.Trim = Microsoft.VisualBasic.Left(row.Cells(0).Text.ToLower, TBoxCari.Text.Trim.Length) Then
                        Dim s As Boolean = row.Activate
                        Exit For
                    End If
                Next
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Runs the same prefix search on every keystroke, but here the case must match exactly. Typing
    ''' "ab" skips "ABC01" until Enter repeats the search ignoring case. When the search text is
    ''' empty or all blanks, its length is 0, Left returns "", and the first row is activated.
    ''' </summary>
    Private Sub TBoxCari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBoxCari.TextChanged
        ' With no rows the loop would do nothing anyway. This check only skips it early.
        If GrdCus.Rows.Count > 0 Then
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In GrdCus.Rows
                If TBoxCari.Text.Trim = Microsoft.VisualBasic.Left(row.Cells(0).Text, TBoxCari.Text.Trim.Length) Then
                    row.Activate()
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' CellChange fires while the cell is still being edited, so only a cell that reports
    ''' DataChanged is written. The column key is lowercased before the Select, so "Sales" and
    ''' "SALES" both match.
    ''' </summary>
    Private Sub GrdCus_CellChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdCus.CellChange
        If e.Cell.DataChanged = True Then
            Select Case e.Cell.Column.Key.ToLower
                Case "sales"
                    Dim MysqlConn As New MySqlConnection()
                    Dim MySqlCmd As New MySqlCommand
                    ' The connection created on the line above is replaced by the one Db.F_con
                    ' returns, built from the shared server, user, password and database values.
                    MysqlConn = Db.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    ' Errors from opening or updating are caught and shown to the user, so the
                    ' Close below runs on both paths.
                    Try
                        MysqlConn.Open()

                        ' While the cell is in edit mode, Value still holds the old content, so
                        ' the editor's value is used instead. A value equal to 0 writes 0 and any
                        ' other writes 1; for example, False writes 0 and True or 5 writes 1. Only
                        ' the customer key is passed as a parameter; the 0 or 1 is placed straight
                        ' into the SQL text.
                        qry = "UPDATE " & tbl_cust & " SET " & _
                              "" & f_Sales & "= " & CStr(If(If(e.Cell.IsInEditMode, e.Cell.EditorResolved.Value, e.Cell.Value) = 0, 0, 1)) & "" & _
                              " WHERE " & f_Cust & "=@cust"
                        Dim MySqlComn As New MySqlCommand(qry, MysqlConn)
                        ' The row to update is taken from the active row's first cell, the same
                        ' column the search matches on.
                        MySqlComn.Parameters.AddWithValue("@cust", GrdCus.ActiveRow.Cells(0).Text)
                        ' The affected-row count is not checked, so a key that matches no customer
                        ' row updates nothing and shows no message.
                        Dim i As Integer = MySqlComn.ExecuteNonQuery
                    Catch ex As Exception
                        ' The error text is shown with the form's title as the caption, and the
                        ' cell keeps its edited value in the grid.
                        MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    MysqlConn.Close()
            End Select
        End If
    End Sub

End Class
