' Loads one payment transaction into the form for viewing or editing. FTampil0 reads the header
' row from pelunasanpoh, then its detail rows joined to bikinpoh, then the outstanding order lines
' from bikinpodt for the header's Sup value, all into DtAr. The class-level Sup and DT link these
' steps: DT turns the supplier code into the combo text, and Sup keys the outstanding-lines query.
' Total and paid amounts are built up across the loops and written to the editors at the end.
Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

    Dim Main As New WELTEVIK
    Dim FBatal As Boolean

    Dim Str As String
    Dim Cmd As MySql.Data.MySqlClient.MySqlCommand
    Dim DT As New DataTable
    ''' <summary>
    ''' These hold values from the last header row read; Sup stays empty when no header matches, so
    ''' the later bikinpodt query then searches with an empty key.
    ''' </summary>
    Dim Status, Nomor, [Rem], Sup As String
    Dim Tanggal As Date
    Dim Bayar As Decimal

    ''' <summary>
    ''' Returns True only when a header row was found and no exception occurred; the result is boxed
    ''' as Object because no return type is declared.
    ''' </summary>
    Public Function FTampil0(ByVal strtrno As String)
        TbarM.Tools.Item("Simpan").SharedProps.Enabled = True
        TbarM.Tools.Item("Hapus").SharedProps.Enabled = True
        Me.Cursor = Cursors.WaitCursor

        Conn = Main.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Str = "Select * from " & SvrDB_ & ".pelunasanpoh Where trno = @trno"
        Status = ""

        Dim DR As MySql.Data.MySqlClient.MySqlDataReader
        Dim FStatus As Boolean = False

        ' Rows from any earlier call are removed so that both loops below start numbering from
        ' scratch.
        DtAr.Rows.Clear()

        Dim qty, TotBayar, Total, lunas As Decimal
        Dim nou As Integer
        Try
            Conn.Open()
            Cmd = New MySql.Data.MySqlClient.MySqlCommand(Str, Conn)
            Cmd.Parameters.AddWithValue("@trno", strtrno)
            Cmd.CommandTimeout = S.CommandTimeout
            DR = Cmd.ExecuteReader()
            Dim iditem, tempo As Integer

            While DR.Read
                FStatus = True
                FBatal = False
                Status = "MODIFY"

                Nomor = strtrno
                ' Missing values fall back to the current time, zero or empty text instead of
                ' DBNull, so the editor assignments below do not fail.
                Tanggal = IIf(IsDBNull(DR.Item(4)), Now, DR.Item(4))
                Bayar = IIf(IsDBNull(DR.Item(10)), 0, DR.Item(10))
                [Rem] = IIf(IsDBNull(DR.Item(11)), "", DR.Item(11))
                Sup = IIf(IsDBNull(DR.Item(17)), "", DR.Item(17))

                TBoxNo.Text = strtrno
                DTPTgl.Value = Tanggal
                CEdtBayar.Value = Bayar
                TBoxRem.Text = [Rem]
                ' Only the first column is filtered on, but every match writes CboSup, so the last
                ' match wins.
                For Each found As DataRow In DT.Select("kdsup = '" & Sup & "'", "kdsup")
                    CboSup.Text = found(1)
                Next

                ' This overwrites the "MODIFY" set above, so the later save-button check depends
                ' on this column.
                Status = IIf(IsDBNull(DR.Item(34)), "", DR.Item(34))
            End While
            DR.Close()
            Dim Tra As New WELTEVIKTra
            If FStatus = True Then
                Str = "select jr.*, po.noreff from " & SvrDB_ & ".pelunasanpod  jr " & _
                    "left join " & SvrDB_ & ".bikinpoh po on po.trno = jr.idpo " & _
                    "Where jr.trno = @trno"
                Cmd = New MySql.Data.MySqlClient.MySqlCommand(Str, Conn)
                Cmd.Parameters.AddWithValue("@trno", strtrno)
                Cmd.CommandTimeout = S.CommandTimeout
                DR = Cmd.ExecuteReader
                nou = 0

                While DR.Read
                    Dim ROw As DataRow
                    nou += 1

                    ' Columns 5, 6 and 8 all start from the paid amount in field 25, so column 6
                    ' begins as the paid value before outstanding quantity is added to it below.
                    ROw = DtAr.NewRow
                    ROw.Item(0) = nou
                    ROw.Item(1) = IIf(IsDBNull(DR.Item(26)), "", DR.Item(26))
                    ROw.Item(3) = DR.Item(23)
                    ROw.Item(4) = 0
                    ROw.Item(5) = IIf(IsDBNull(DR.Item(25)), 0, DR.Item(25))
                    ROw.Item(6) = ROw.Item(5)
                    ROw.Item(7) = IIf(IsDBNull(DR.Item(19)), 0, DR.Item(19))
                    ROw.Item(8) = ROw.Item(6)
                    ROw.Item(9) = DR.Item(28)
                    ROw.Item(10) = IIf(IsDBNull(DR.Item(21)), "", DR.Item(21))

                    DtAr.Rows.Add(ROw)
                    FStatus = True
                    ' TotBayar sums the detail payments and later replaces the header's Bayar in
                    ' CEdtBayar.
                    TotBayar = TotBayar + ROw.Item(5)
                End While
                DR.Close()
            End If

            Str = "select * "
            Str = Str & "from " & SvrDB_ & ".bikinpodt " & _
                "Where nopo = @sup"

            Cmd = New MySql.Data.MySqlClient.MySqlCommand(Str, Conn)
            Cmd.Parameters.AddWithValue("@sup", Sup)
            Cmd.CommandTimeout = S.CommandTimeout
            DR = Cmd.ExecuteReader

            While DR.Read
                iditem = IIf(IsDBNull(DR.Item(10)), 0, DR.Item(10))
                lunas = IIf(IsDBNull(DR.Item(23)), 0, DR.Item(23))
                qty = IIf(IsDBNull(DR.Item(7)), 0, DR.Item(7))
                tempo = IIf(IsDBNull(DR.Item(30)), 0, DR.Item(30))

                ' Only lines with quantity left are kept; for example, 10 ordered and 4 settled
                ' leaves 6 outstanding, while 10 and 10 is skipped.
                If qty > lunas Then
                    qty = qty - lunas

                    Dim wada As Boolean = False
                    ' A line already among the saved details is updated in place, and Exit For
                    ' limits this to its first match.
                    For Each seja As DataRow In DtAr.Select("noitem = '" & iditem & "'", "noitem")
                        wada = True
                        seja.Item(4) = qty
                        seja.Item(6) = seja.Item(6) + qty
                        Total = Total + qty
                        Exit For
                    Next
                    If wada = False Then
                        nou = nou + 1
                        Dim ROw As DataRow
                        ROw = DtAr.NewRow
                        ROw.Item(0) = nou
                        ROw.Item(1) = iditem
                        ROw.Item(2) = DR.GetDateTime(2)
                        ROw.Item(3) = qty
                        ROw.Item(4) = 0
                        ROw.Item(5) = 0
                        ROw.Item(6) = FNoUrut()
                        ROw.Item(9) = qty
                        ' The due date is the line date plus tempo days; zero or negative tempo
                        ' keeps the line date.
                        If tempo > 0 Then
                            ROw.Item(7) = DR.GetDateTime(2).AddDays(tempo)
                        Else
                            ROw.Item(7) = DR.GetDateTime(2)
                        End If

                        ROw.Item(8) = IIf(IsDBNull(DR.Item(29)), "", DR.Item(29))

                        DtAr.Rows.Add(ROw)
                        Total = Total + qty
                    End If
                End If
            End While
            DR.Close()

            ' Both totals are written only after all three readers finish, so a failure part-way
            ' leaves the editors unchanged.
            CEdtBayar.Value = TotBayar
            CEdtTotal.Value = Total
        Catch ex As Exception
            ' Any error makes the call return False even if a header was already loaded.
            FStatus = False
            MessageBox.Show("Tampil Data Gagal, Informasi Detail: " & ex.Message.ToString)
        End Try
        Conn.Close()

        If FStatus = True Then
            ' Saving stays enabled when the header's status column is not "MODIFY" and Ps_ap11 is
            ' zero.
            If Status <> "MODIFY" And Ps_ap11 = 0 Then
                TbarM.Tools.Item("Simpan").SharedProps.Enabled = True
            End If
        End If
        Me.Cursor = Cursors.Default
        Return FStatus
    End Function

End Class
