' Loads an item's two units into DTItemP, recomputes the Konv cell of the active GridSM row,
' checks that a masterspk record exists, and picks the next No value from DTSM. PUnit and
' FTampilSPK each get the shared v_con from F_con using the Ps_ server settings. Each runs a
' parameterized query filtered by Ps_comID. Each closes the connection after its Try block, so it
' is closed even when the query fails. v_SQL and v_CMD are overwritten by every query.
Imports MySql.Data.MySqlClient
Imports WELTEVIK.ClsUtil
Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    Private clsU As New WELTEVIK
    Private v_con As MySqlConnection
    Dim v_SQL As String
    Dim v_CMD As MySqlCommand
    Dim DTItemP As New DataTable
    Dim vTgl As String

    Public Sub PUnit(ByVal strprod As String)
        v_con = clsU.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            v_con.Open()
            v_SQL = "select itemunit1,itemunit2 from item " & "where nmperusahaan=@nmperusahaan" & " and itemno=@itemno"
            v_CMD = New MySqlCommand(v_SQL, v_con)
            v_CMD.Parameters.AddWithValue("@nmperusahaan", Ps_comID)
            v_CMD.Parameters.AddWithValue("@itemno", strprod)
            Dim v_dr As MySqlDataReader = v_CMD.ExecuteReader
            ' Columns are added only on the first call. Later calls reuse them, and Rows.Clear
            ' drops the previous item's units, so DTItemP holds only the last item queried.
            If DTItemP.Columns.Count = 0 Then DTItemP.Columns.Add("ItemUnit1") : DTItemP.Columns.Add("ItemUnit2")
            DTItemP.Rows.Clear()
            Do While v_dr.Read
                Dim row As DataRow
                row = DTItemP.NewRow
                row("ItemUnit1") = IIf(IsDBNull(v_dr.Item("itemunit1")), "", v_dr.Item("itemunit1"))
                ' A null unit1 becomes an empty string, while a null unit2 falls back to "Pcs".
                row("ItemUnit2") = IIf(IsDBNull(v_dr.Item("itemunit2")), "Pcs", v_dr.Item("itemunit2"))
                DTItemP.Rows.Add(row)
            Loop
            v_dr.Close()
        Catch ex As Exception
            MessageBox.Show("Terjadi Kesalahan pada Saat Pembukaan Tabel Satuan. " & ex.Message)
        End Try
        v_con.Close()
    End Sub

    Public Sub P_total(ByVal strjns As String)
        Try
            ' UpdateData commits pending grid edits so the Text and Value reads below see what the
            ' user just typed.
            GridSM.UpdateData()
            'JIKA UNIT1 KONVERSI_U1 SAMA DENGANUNIT2 KONVERSI_U2 MAKA 
            If GridSM.ActiveRow.Cells("CUnit1").Text = GridSM.ActiveRow.Cells("CUnit2").Text Then
                If strjns = "Kali" Then
                    GridSM.ActiveRow.Cells("Konv").Value = GridSM.ActiveRow.Cells("CConv").Value
                Else
                    GridSM.ActiveRow.Cells("Konv").Value = GridSM.ActiveRow.Cells("CConv").Value
                End If
            Else
                ' When the units differ, "Kali" multiplies Qty by CConv and any other strjns
                ' divides. For example, Qty 3 and CConv 12 give 36 or 0.25. When the units match,
                ' Konv is simply CConv.
                If strjns = "Kali" Then
                    GridSM.ActiveRow.Cells("Konv").Value = GridSM.ActiveRow.Cells("Qty").Value * GridSM.ActiveRow.Cells("CConv").Value
                Else
                    GridSM.ActiveRow.Cells("Konv").Value = GridSM.ActiveRow.Cells("Qty").Value / GridSM.ActiveRow.Cells("CConv").Value
                End If
            End If

        Catch ex As Exception
            ' Errors such as a missing active row or non-numeric cells land here. Konv is cleared
            ' only if a row is active.
            If GridSM.ActiveRow IsNot Nothing Then GridSM.ActiveRow.Cells("Konv").Value = DBNull.Value
            MessageBox.Show("Terjadi Kesalahan pada Saat Menghitung Konversi. " & ex.Message)
        End Try
    End Sub

    Public Function FTampilSPK(ByVal strtrno As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim bStatus As Boolean = False
        v_con = clsU.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        vTgl = ""
        Dim dr As MySqlDataReader
        Try
            v_con.Open()

            v_SQL = "select trno,trtgl,custom from masterspk " & "where nmperusahaan=@nmperusahaan" & " and trno=@trno"
            v_CMD = New MySqlCommand(v_SQL, v_con)
            v_CMD.Parameters.AddWithValue("@nmperusahaan", Ps_comID)
            v_CMD.Parameters.AddWithValue("@trno", strtrno)
            dr = v_CMD.ExecuteReader
            ' bStatus turns True when at least one row matches. The selected columns themselves
            ' are not read.
            Do While dr.Read
                bStatus = True
            Loop
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("Terjadi Kesalahan pada Saat Membuka Tabel SPK. " & ex.Message)
        End Try
        v_con.Close()
        If bStatus = True Then
            ' Simpan is enabled only when the record exists and Ps_ap11 is 2. Otherwise its state
            ' is left as it was.
            If Ps_ap11 = 2 Then
                TBarMgr.Tools("Simpan").SharedProps.Enabled = True
            End If

        End If

        Me.Cursor = Cursors.Default
        Return bStatus
    End Function
    Function FNoUrut() As Integer
        FNoUrut = 0
        If GridSM.Rows.Count > 0 Then

            ' DTSM is sorted by Tgl descending, and No is taken from the first row, the one with
            ' the latest date. So a latest No of 7 yields 8, and an empty grid yields 1.
            Dim dra() As DataRow = DTSM.Select("", "Tgl Desc")

            For i As Integer = 0 To dra.Length - 1
                FNoUrut = dra(i).Item("No")

                Exit For
            Next
        End If
        FNoUrut = FNoUrut + 1
        Return FNoUrut

    End Function

End Class
