' Two lookups read from a MySQL database over a connection built by DB2.F_con, and both share the
' form-level fields C2, Sq2 and Cmd2. FTampilPS runs a query keyed on a transaction number. It
' refills DTCO with one row per record, sets the header controls from the records, and then calls
' PUnit. FTampilProduk picks one of two queries by the strjns argument and returns a string built
' from the last record. Both show a wait cursor, report exceptions in a message box without
' rethrowing, and close the connection after the Try block.
Imports ClsKustom
Imports MySql.Data.MySqlClient

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both functions reassign these fields on every call, so they hold only the most recent
    ''' lookup's connection, SQL and command.
    ''' </summary>
    Dim DB2 As New WELTEVIK
    Dim C2 As MySqlConnection
    Dim Sq2 As String
    Dim Cmd2 As MySqlCommand

    Function FTampilPS(strtrno As String)
        Me.Cursor = Cursors.WaitCursor
        C2 = DB2.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim rd As MySqlDataReader
        Dim pesan As String = ""
        Dim tampil As Boolean = False
        Try
            C2.Open()
            ' A Nothing transaction number is escaped as an empty string. The database name SvrDB_
            ' is spliced between the resource fragments.
            Sq2 = My.Resources.S0001 & MySqlHelper.EscapeString(If(strtrno, "")) & My.Resources.S0002 & SvrDB_ & My.Resources.S0005
            Cmd2 = New MySqlCommand(Sq2, C2)
            rd = Cmd2.ExecuteReader
            ' DTCO is emptied before any record is read, so an empty result leaves the grid table
            ' with no rows.
            DTCO.Rows.Clear()
            Do While rd.Read = True
                ' Each record overwrites pesan and the header controls, so the last record's
                ' values are the ones left. Every record still adds its own row to DTCO.
                pesan = IIf(IsDBNull(rd.Item(My.Resources.S0064)) = True, "", rd.Item(My.Resources.S0064))
                CboCus.Text = IIf(IsDBNull(rd.Item(My.Resources.S0214)) = True, "", rd.Item(My.Resources.S0214))
                NUDLama.Value = IIf(IsDBNull(rd.Item(My.Resources.S0511)) = True, 0, rd.Item(My.Resources.S0511))
                DtpDel.Value = rd.Item(My.Resources.S0710)
                tampil = True
                Dim nrow As DataRow
                nrow = DTCO.NewRow
                nrow.Item(My.Resources.S0156) = My.Resources.S0015
                nrow.Item(My.Resources.S0136) = pesan
                nrow.Item(My.Resources.S0127) = IIf(IsDBNull(rd.Item(My.Resources.S0023)) = True, "", rd.Item(My.Resources.S0023))
                nrow.Item(My.Resources.S0155) = My.Resources.S0016
                nrow.Item(My.Resources.S0224) = IIf(IsDBNull(rd.Item(My.Resources.S0613)) = True, "", rd.Item(My.Resources.S0613))
                nrow.Item(My.Resources.S0229) = My.Resources.S0147
                nrow.Item(My.Resources.S0300) = My.Resources.S0321
                nrow.Item(My.Resources.S0107) = My.Resources.S0222
                nrow.Item(My.Resources.S0121) = My.Resources.S0225
                nrow.Item(My.Resources.S0153) = My.Resources.S0225
                nrow.Item(My.Resources.S0154) = My.Resources.S0232
                nrow.Item(My.Resources.S0152) = My.Resources.S0232
                nrow.Item(My.Resources.S0675) = IIf(IsDBNull(rd.Item(My.Resources.S0698)) = True, 0, rd.Item(My.Resources.S0698))
                nrow.Item(My.Resources.S0547) = My.Resources.S0232
                DTCO.Rows.Add(nrow)
            Loop
            rd.Close()
        Catch ex As Exception
            Dim msgresult As DialogResult = MessageBox.Show(My.Resources.S0091 & ex.Message)
        End Try
        C2.Close()
        Me.Cursor = Cursors.Default
        If tampil = True Then
            ' PUnit gets the last row's S0064 value and is called only when a row was read. It runs after
            ' the connection is closed.
            PUnit(pesan)
        End If
        ' This is True only when at least one record was read.
        Return tampil
    End Function


    Function FTampilProduk(stritem As String, strjns As String) As String
        Me.Cursor = Cursors.WaitCursor
        C2 = DB2.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' If strjns matches neither resource value, Sq2 keeps whatever query the previous call
        ' left in it.
        If strjns = My.Resources.S0042 Then
            Sq2 = My.Resources.S0920 & MySqlHelper.EscapeString(If(stritem, "")) & My.Resources.S0921 & SvrDB_ & My.Resources.S0922
        End If
        If strjns = My.Resources.S0023 Then
            Sq2 = My.Resources.S0012 & MySqlHelper.EscapeString(If(stritem, "")) & My.Resources.S0921 & SvrDB_ & My.Resources.S0922
        End If
        Dim rd As MySqlDataReader
        Dim pesan As String = ""
        Try
            C2.Open()
            Cmd2 = New MySqlCommand(Sq2, C2)
            rd = Cmd2.ExecuteReader
            Do While rd.Read = True
                ' pesan is rebuilt from scratch on each record, so only the last record's S0912
                ' value and its S0698 value, joined by S0155, are returned. It stays empty when no
                ' record is read.
                pesan = IIf(IsDBNull(rd.Item(My.Resources.S0912)) = True, "", rd.Item(My.Resources.S0912))
                pesan = pesan & My.Resources.S0155 & IIf(IsDBNull(rd.Item(My.Resources.S0698)) = True, 0, rd.Item(My.Resources.S0698))
            Loop
            rd.Close()
        Catch ex As Exception
            Dim msgresult As DialogResult = MessageBox.Show(My.Resources.S0091 & ex.Message)
        End Try
        C2.Close()
        Me.Cursor = Cursors.Default
        Return pesan
    End Function

End Class
