' Loads the request lines for a customer by calling the Customer_Request_View stored procedure
' with intGlobalid and the given customer text, then appends each returned row to dtMeRe. Columns
' are filled by position, with database nulls replaced by empty text, or 0 for qty.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSJ
    Inherits Form

    Private objWELTEVIK As New WELTEVIK
    Dim strSqlQuery As String
    Private MyCommand As MySqlCommand
    ''' <summary>
    ''' Columns are in the order pAddr fills by index 0 to 6, and each is a string column, so qty is
    ''' stored as text.
    ''' </summary>
    Private dtMeRe As DataTable = NewTable("item_code", "Description", "height", "width", "Unit", "qty", "integrated_req_id")
    Dim intGlobalid As String = ""

    Public Sub pAddr(ByVal strcus As String)
        Dim Mycon As New MySql.Data.MySqlClient.MySqlConnection
        Mycon = objWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim MyReader As MySqlDataReader

        Try
            Mycon.Open()
            ' If(x, "") turns Nothing into an empty string before escaping, so both arguments are
            ' always quoted strings.
            strSqlQuery = "CALL Customer_Request_View(" & "'" & MySqlHelper.EscapeString(If(intGlobalid, "")) & "'" & "," & "'" & MySqlHelper.EscapeString(If(strcus, "")) & "')"

            MyCommand = New MySqlCommand(strSqlQuery, Mycon)
            MyReader = MyCommand.ExecuteReader()
            ' dtMeRe is never cleared here, so repeated calls add to the existing rows.
            While MyReader.Read
                Dim ID As DataRow = dtMeRe.NewRow()
                ID(0) = IIf(IsDBNull(MyReader("item_code")), "", MyReader("item_code"))
                ID(1) = IIf(IsDBNull(MyReader("Description")), "", MyReader("Description"))
                ID(2) = IIf(IsDBNull(MyReader("height")), "", MyReader("height"))
                ID(3) = IIf(IsDBNull(MyReader("width")), "", MyReader("width"))
                ID(4) = IIf(IsDBNull(MyReader("Unit")), "", MyReader("Unit"))
                ID(5) = IIf(IsDBNull(MyReader("qty")), 0, MyReader("qty"))
                ID(6) = IIf(IsDBNull(MyReader("integrated_req_id")), "", MyReader("integrated_req_id"))
                dtMeRe.Rows.Add(ID)
            End While
            MyReader.Close()
        Catch ex As Exception
            ' Rows read before the error stay in dtMeRe.
            MessageBox.Show("Error:" + ex.Message)
        End Try
        Mycon.Close()

    End Sub

    ' A table with the given text columns, for the lists the form fills by position.
    Private Shared Function NewTable(ByVal ParamArray cols() As String) As DataTable
        Dim dt As New DataTable
        For Each c As String In cols
            dt.Columns.Add(c)
        Next
        Return dt
    End Function
End Class
