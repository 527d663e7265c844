' Looks up one description for the form by opening a connection per call, running a single
' parameterized query and closing it again. The result is both returned and kept in the shared
' Sqls field, so other form code can read it after the call.
Partial Class FrmSM
    Inherits System.Windows.Forms.Form

    Dim cc As New WELTEVIK
    Dim conn As MySql.Data.MySqlClient.MySqlConnection
    Dim sql As String
    Dim cmd As MySql.Data.MySqlClient.MySqlCommand
    Dim Sqls As String
    ''' <summary>
    ''' strjns picks the table: "Jasa" reads services, any other kind reads items (by name for
    ''' "nabar", else by code). The matched description is returned and left in Sqls.
    ''' </summary>
    Public Function FTampilProduk(ByVal stritem As String, ByVal strjns As String) As String
        Me.Cursor = Cursors.WaitCursor
        conn = cc.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' Clearing Sqls first means a lookup that matches nothing leaves it empty rather than
        ' holding an earlier call's description.
        Sqls = ""

        If strjns <> "Jasa" Then
            sql = "select sm_itemcode as Itemcode, sm_itemdesc as Description from `04a_m_item` where " & IIf(strjns = "nabar", "sm_itemdesc", "sm_itemcode") & "=@stritem"
        End If

        If strjns = "Jasa" Then
            sql = "select sl_code as Itemcode, sl_type as Description from `05a_m_sales` where sl_code=@stritem"
        End If

        Dim r As MySql.Data.MySqlClient.MySqlDataReader
        Dim description As String = ""
        Try
            conn.Open()
            cmd = New MySql.Data.MySqlClient.MySqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@stritem", stritem)
            r = cmd.ExecuteReader

            ' When several rows match, each pass overwrites both values, so the last row read
            ' wins; with no rows both stay "".
            While r.Read
                description = IIf(IsDBNull(r("Description")) = True, "", r("Description"))
                Sqls = IIf(IsDBNull(r("Description")) = True, "", r("Description"))
            End While
            r.Close()
        Catch myerror As Exception
            MessageBox.Show("Error message : " + myerror.Message)
        End Try
        ' Sitting outside the Try, this close runs after both a successful read and a caught
        ' failure.
        conn.Close()
        Me.Cursor = Cursors.Default
        Return description
    End Function
End Class
