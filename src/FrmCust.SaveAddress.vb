' Writes the address rows of the customer selected in GrdCus to the appia_cust_addr table.
' PsaveAddr opens its own connection and takes one of two paths. It either moves existing address
' rows to a new customer code, or walks GridAddr to build UPDATE statements for existing rows with
' sequence 1 and one multi-row INSERT for new rows. Both parts then run as a single command. The
' fields hold the save timestamp, the UPDATE text being built and the last command created.
Imports MySql.Data.MySqlClient
Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    Private Fungsi As New WELTEVIK
    ' The time stamped on saved addresses.
    Dim sTglNow As String = Format(Now, "yyyy-MM-dd HH:mm:ss")
    Dim strinsert As String
    Dim cmd As MySqlCommand

    ''' <summary>
    ''' Saves the address grid for the active customer. Passing "EDIT" only re-points that customer's
    ''' address rows to the code in TBoxKode; any other value inserts or updates rows from GridAddr.
    ''' </summary>
    Public Sub PsaveAddr(ByVal strstat As String)
        Me.Cursor = Cursors.WaitCursor
        Dim rowdet As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim custcode As String
        Dim intseqaddr, intprsh, addrtype As Int16
        Dim strinsertaddr, strgabungaddr As String
        strinsertaddr = ""
        strgabungaddr = ""
        ' The key used by both paths is read from the active row of GrdCus, so that grid must have
        ' an active row.
        custcode = GrdCus.ActiveRow.Cells("Kode").Text
        Dim cnn As MySqlConnection
        Dim cmdaddr As MySqlCommand = New MySqlCommand
        cnn = Fungsi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cnn.Open()
            If strstat = "EDIT" Then
                ' Rows are matched by the old code from GrdCus and rewritten to the code typed in
                ' TBoxKode, limited to the company Ps_comID.
                strinsertaddr = "Update appia_cust_addr set CustKode=@kode where CustPrsh=" & Ps_comID & " and CustKode=@custcode;"
                cmd = New MySqlCommand(strinsertaddr, cnn)
                cmd.Parameters.AddWithValue("@kode", TBoxKode.Text)
                cmd.Parameters.AddWithValue("@custcode", custcode)
                cmd.ExecuteNonQuery()
            Else
                ' Rows with an empty Alamat are skipped. A prsh of 0 marks a new row for the
                ' INSERT list. A nonzero prsh with CustSeq 1 yields an UPDATE. Any other row is
                ' ignored.
                For Each rowdet In GridAddr.Rows
                    ' A blank (DBNull) cell or a value outside the Int16 range throws here, which
                    ' jumps to the Catch and runs nothing.
                    intprsh = CType(rowdet.Cells("prsh").Value, Int16)
                    intseqaddr = CType(rowdet.Cells("CustSeq").Value, Int16)
                    addrtype = CType(rowdet.Cells("AddrType").Value, Int16)
                    If rowdet.Cells("Alamat").Text <> "" Then
                        strinsert = ""
                        If intprsh = 0 Then
                            If strinsertaddr = "" Then
                                ' The first new row starts the VALUES list. Its thirteen values
                                ' follow the column order of the INSERT built after the loop,
                                ' ending with the unquoted address type.
                                strinsertaddr = "('" & Ps_ID & "','" & sTglNow & "','" & Ps_comID & "','" & MySqlHelper.EscapeString(custcode) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("Alamat").Text) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("Kota").Text) & "','" & MySqlHelper.EscapeString(rowdet.Cells("Propinsi").Text) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("Kodepos").Text) & "','" & MySqlHelper.EscapeString(rowdet.Cells("Telphone1").Text) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("Telphone2").Text) & "','" & MySqlHelper.EscapeString(rowdet.Cells("Fax").Text) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("HandPhone").Text) & "'," & addrtype & ")"
                            Else
                                ' Each further new row is appended after a comma, giving one
                                ' multi-row VALUES list.
                                strinsertaddr = strinsertaddr & ",('" & Ps_ID & "','" & sTglNow & "','" & Ps_comID & "','" & MySqlHelper.EscapeString(custcode) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("Alamat").Text) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("Kota").Text) & "','" & MySqlHelper.EscapeString(rowdet.Cells("Propinsi").Text) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("Kodepos").Text) & "','" & MySqlHelper.EscapeString(rowdet.Cells("Telphone1").Text) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("Telphone2").Text) & "','" & MySqlHelper.EscapeString(rowdet.Cells("Fax").Text) & "','" & _
                                                MySqlHelper.EscapeString(rowdet.Cells("HandPhone").Text) & "'," & addrtype & ")"
                            End If
                        ElseIf intseqaddr = 1 Then
                            strinsert = "Fuserup='" & Ps_ID & "',Fjamup='" & sTglNow & "',CustAddress1='" & MySqlHelper.EscapeString(rowdet.Cells("Alamat").Text) & _
                                        "',CustCity='" & MySqlHelper.EscapeString(rowdet.Cells("Kota").Text) & "',CustState='" & MySqlHelper.EscapeString(rowdet.Cells("Propinsi").Text) & _
                                        "',CustZipCode='" & MySqlHelper.EscapeString(rowdet.Cells("Kodepos").Text) & "',CustPhone1='" & MySqlHelper.EscapeString(rowdet.Cells("Telphone1").Text) & _
                                        "',CustPhone2='" & MySqlHelper.EscapeString(rowdet.Cells("Telphone2").Text) & "',CustFax='" & MySqlHelper.EscapeString(rowdet.Cells("Fax").Text) & _
                                        "',CustH_P='" & MySqlHelper.EscapeString(rowdet.Cells("HandPhone").Text) & "'"
                            ' The UPDATE targets the sequence-1 row of the customer, company and
                            ' address type. Two grid rows with the same type would both update
                            ' that one row.
                            strinsert = "Update appia_cust_addr set " & strinsert & " where CustSeq=1 and CustKode='" & MySqlHelper.EscapeString(custcode) & _
                                        "' and CustPrsh=" & Ps_comID & " and CustAddrType=" & addrtype & ";"
                            If strgabungaddr = "" Then
                                strgabungaddr = strinsert
                            Else
                                strgabungaddr = strgabungaddr & vbCrLf & strinsert
                            End If
                        End If
                    End If
                Next
                If strinsertaddr <> "" Then
                    ' Example: two new rows give "Insert into ... values (...),(...);".
                    strinsertaddr = "Insert into appia_cust_addr (Fuserin,Fjamin,CustPrsh,CustKode,CustAddress1,CustCity,CustState,CustZipCode,CustPhone1,CustPhone2,CustFax,CustH_P,CustAddrType) values " & strinsertaddr & ";"
                End If
                If strinsertaddr <> "" Or strgabungaddr <> "" Then
                    ' Updates come first, separated by CR LF, then a CR and the INSERT. One update
                    ' plus two new rows becomes "Update ...;" CR "Insert ... values (...),(...);",
                    ' run as a single command.
                    strinsertaddr = strgabungaddr & Chr(13) & strinsertaddr
                    cmd = New MySqlCommand(strinsertaddr, cnn)
                    cmd.ExecuteNonQuery()
                End If
            End If
            ' The success message appears whenever no exception occurred, including a non-EDIT
            ' save where no row qualified and nothing ran.
            If strstat = "EDIT" Then
                Dim result As DialogResult = MessageBox.Show("Edit Data Berhasil, Mohon Untuk Validasi")
            Else
                MessageBox.Show("Data Berhasil Disimpan, Mohon Untuk Validasi")
            End If
        Catch ex As Exception
            ' Any failure, whether converting cells, opening the connection or running SQL, shows
            ' this message with the exception text.
            Dim result As DialogResult = MessageBox.Show("periksa kembali input data. " & ex.Message.ToString)
        End Try
        ' Closing and resetting the cursor come after the Try, so they run whether the save
        ' succeeded or not.
        cnn.Close()
        Me.Cursor = Cursors.Default
    End Sub
End Class
