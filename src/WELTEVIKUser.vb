Imports MySql.Data.MySqlClient
''' <summary>
''' Loads one group's permissions for one module into the shared RightsVar flags. F_frmrights clears
''' the flags with SetRightsVar, reads the matching rights rows through a parameterized query, and
''' sets a flag when its column equals 1 in any row, so several rows combine. When no row was read,
''' or Kadmin is 1, all five rights are granted.
''' </summary>
Public Class WELTEVIKUser

    ''' <summary>
    ''' Kadmin is left untouched, so the admin check at the end of F_frmrights still sees its value.
    ''' </summary>
    Sub SetRightsVar()
        RightsVar.Kadd = False
        RightsVar.Kdel = False
        RightsVar.Kedit = False
        RightsVar.Kpost = False
        RightsVar.Kview = False
    End Sub
    Sub F_frmrights(ByVal strgroup As String, ByVal strmodule As String)
        Dim o As New WELTEVIK
        SetRightsVar()
        Dim con As New MySqlConnection
        con = o.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim cmd As MySqlCommand
        Dim dtpr As MySqlDataReader
        Dim nrows As Integer = 0
        Try
            Dim SQL As String
            SQL = "Select * from " & F_UserRIGHT & " where " & F_UserRIGHTGROUP & "=@group and " & F_UserRIGHTMODULE & "=@module"
            cmd = New MySqlCommand(SQL, con)
            cmd.Parameters.AddWithValue("@group", strgroup)
            cmd.Parameters.AddWithValue("@module", strmodule)
            con.Open()

            dtpr = cmd.ExecuteReader()
            ' For example, one row with ADD=1 and another with VIEW=1 leave Kadd and Kview True
            ' and the other flags False.
            While dtpr.Read
                nrows = nrows + 1
                If dtpr.Item("ADD") = 1 Then
                    RightsVar.Kadd = True
                End If
                If dtpr.Item("DEL") = 1 Then
                    RightsVar.Kdel = True
                End If
                If dtpr.Item("EDIT") = 1 Then
                    RightsVar.Kedit = True
                End If
                If dtpr.Item("POST") = 1 Then
                    RightsVar.Kpost = True
                End If
                If dtpr.Item("VIEW") = 1 Then
                    RightsVar.Kview = True
                End If
            End While
            dtpr.Close()
        Catch ex As Exception
            MessageBox.Show(F_DBEerror & ex.Message)
        End Try
        ' Outside the Try, so it runs even when the query raised an error.
        con.Close()

        ' A group with no rights row for the module keeps every right (the admin's group has none).
        If (nrows = 0) Or (RightsVar.Kadmin = 1) Then
            RightsVar.Kadd = True
            RightsVar.Kdel = True
            RightsVar.Kedit = True
            RightsVar.Kpost = True
            RightsVar.Kview = True
        End If
    End Sub
End Class
