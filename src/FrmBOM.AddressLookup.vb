' Fills the form's dtAddr table with the rows whose TBCode matches a given code, read from the
' table named by cTbLeft over a MySQL connection built by clsWELTEVIK.F_con; any error is shown in
' a message box and the method carries on.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every call to PAddr as the source of its database connection.
    ''' </summary>
    Private clsWELTEVIK As New WELTEVIK

#Region "FUNCTION"   ' *** FUNCTION *** '
   
    Sub PAddr(strcus As String)  ' *** Read cusname seller ***
        Dim cn As New MySql.Data.MySqlClient.MySqlConnection
        cn = clsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            cn.Open()

            Dim SQLCmd As String
            SQLCmd = "Select UID, TBCode, TBName " & vbCrLf & _
                     "FROM " & cTbLeft & vbCrLf & _
                     "WHERE TBCode = @strcus" & vbCrLf & _
                     "ORDER BY TBCode"

            Dim drSEC As MySqlDataReader
            Dim cmdSEC As New MySqlCommand(SQLCmd, cn)
            cmdSEC.Parameters.AddWithValue("@strcus", strcus)
            drSEC = cmdSEC.ExecuteReader()

            ' Cleared only once the query has run, so if ExecuteReader throws, dtAddr keeps the
            ' rows from the previous call.
            dtAddr.Rows.Clear()

            While drSEC.Read()
                Dim nRowV As DataRow = dtAddr.NewRow()
                ' dtAddr columns are name, code, UID, in that order; a row with a null TBName is
                ' stored as ("", code, UID).
                nRowV.Item(0) = IIf(IsDBNull(drSEC.Item("TBName")) = True, "", drSEC.Item("TBName"))
                nRowV.Item(1) = IIf(IsDBNull(drSEC.Item("TBCode")) = True, "", drSEC.Item("TBCode"))
                nRowV.Item(2) = IIf(IsDBNull(drSEC.Item("UID")) = True, 0, drSEC.Item("UID"))
                dtAddr.Rows.Add(nRowV)
            End While
            If debug = 1 Then
            End If

            drSEC.Close()
        Catch ER_PAddr As Exception
            MessageBox.Show(ER_PAddr.Message)
        End Try
        ' Placed after the Try so the connection closes even when the query throws, since the
        ' Catch shows the error and goes on.
        cn.Close()
    End Sub

#End Region   ' *** FUNCTION *** '

End Class
