' Saves the customer address grid for the active store row to MySQL. With "Add", it sets one
' CUSTOMER field through a parameterized UPDATE. Otherwise it walks GridAddr and turns each filled
' row into either a VALUES tuple for one multi-row INSERT or a standalone UPDATE. It then sends
' all statements to the database in one command. The connection from obj.F_con is opened and
' closed inside PsaveAddr, and the wait cursor covers the whole call.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc
Imports System.Drawing.Printing

Partial Public Class FrmCab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the MySqlConnection through F_con.
    ''' </summary>
    Dim obj As New WELTEVIK
    ''' <summary>
    ''' Form-level command, replaced each time a statement is built.
    ''' </summary>
    Dim cmd As MySqlCommand
    ''' <summary>
    ''' strstat "Add" runs only the INACTIVE update; any other value saves the address grid.
    ''' </summary>
    Public Sub PsaveAddr(ByVal strstat As String)
        Dim row As UltraGridRow
        Dim InTipeID, InRowAddr, InEdit As Short
        Dim strUpdateBF, strUpdate As String

        Me.Cursor = Cursors.WaitCursor

        strUpdate = ""
        strUpdateBF = ""

        ' Customer key taken from GridStore's active row; the Add path binds it as a parameter,
        ' while the grid path escapes it into the SQL text.
        Dim Crow_Addr As String = GridStore.ActiveRow.Cells("KD_CUST").Text
        Dim conb As New MySqlConnection
        Dim cmdb As New MySqlCommand
        conb = obj.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            'Memulai Penyimpanan Data ke Database (MySQL)

            conb.Open()
            If strstat = "Add" Then
                strUpdate = "Update CUSTOMER SET INACTIVE = @inactive WHERE KD_CUST = @kdcust"
                cmd = New MySqlCommand(strUpdate, conb)
                cmd.Parameters.AddWithValue("@inactive", TBoxKode.Text)
                cmd.Parameters.AddWithValue("@kdcust", Crow_Addr)
                Dim intResult As Int32 = cmd.ExecuteNonQuery()


            Else
                ' Implicit conversion of ROW_ADDR, TIPE_ID and EDIT to Short throws for values
                ' that don't convert, and the Catch below reports that.
                For Each row In GridAddr.Rows
                    InRowAddr = row.Cells("ROW_ADDR").Value
                    InTipeID = row.Cells("TIPE_ID").Value
                    InEdit = row.Cells("EDIT").Value
                    '----------------Penyimpanan Address----
                    If row.Cells("DESC_").Text <> "" Then

                        strSQL = ""

                        ' This test comes before the TIPE_ID check, so a new row is inserted even
                        ' if its TIPE_ID is 3. For example, two such rows give "(...),(...)",
                        ' which becomes one INSERT.
                        If InRowAddr = GConst.address Then
                            If strUpdate = "" Then
                                strUpdate = "(" + GConst.char + GConst.CustKodeCust + GConst.char + ", " + GConst.char + GConst.CustNamaCust + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(Crow_Addr) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("DESC_").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("ADDR2").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("ADDR3").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("ZIP").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("COUNTRY").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("CITY").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("EMAIL").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("PHONE1").Text) + GConst.char + "," & InEdit & ")"

                            Else
                                strUpdate = strUpdate + ",(" + GConst.char + GConst.CustKodeCust + GConst.char + ", " + GConst.char + GConst.CustNamaCust + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(Crow_Addr) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("DESC_").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("ADDR2").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("ADDR3").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("ZIP").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("COUNTRY").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("CITY").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("EMAIL").Text) + GConst.char + "," + GConst.char + MySqlHelper.EscapeString(row.Cells("PHONE1").Text) + GConst.char + "," & InEdit & ")"


                            End If

                        ElseIf InTipeID = 3 Then
                            ' Existing rows with TIPE_ID 3 overwrite all address columns.
                            strSQL = "SET TIPE_CUST=" + GConst.char + GConst.CustKodeCust + GConst.char + ", NAMA_ALIAS=" + GConst.char + GConst.CustNamaCust + GConst.char + ", ADDRESS1=" + GConst.char + MySqlHelper.EscapeString(row.Cells("DESC_").Text) + GConst.char + ", ADDRESS2=" + GConst.char + MySqlHelper.EscapeString(row.Cells("ADDR2").Text) + GConst.char + ", ADDRESS3=" + GConst.char + MySqlHelper.EscapeString(row.Cells("ADDR3").Text) + GConst.char + ", ZIP=" + GConst.char + MySqlHelper.EscapeString(row.Cells("ZIP").Text) + GConst.char + ", COUNTRY=" + GConst.char + MySqlHelper.EscapeString(row.Cells("COUNTRY").Text) + GConst.char + ", CITY=" + GConst.char + MySqlHelper.EscapeString(row.Cells("CITY").Text) + GConst.char + ", EMAIL=" + GConst.char + MySqlHelper.EscapeString(row.Cells("EMAIL").Text) + GConst.char + ", PHONE1=" + GConst.char + MySqlHelper.EscapeString(row.Cells("PHONE1").Text) + "'"
                            ' Matches on KD_CUST plus ROW_ADDR equal to the row's EDIT value,
                            ' which is also the ROW_ADDR written for inserted rows.
                            strSQL = "UPDATE CUSTOMER " + strSQL + " WHERE KD_CUST=" + GConst.char + MySqlHelper.EscapeString(Crow_Addr) + GConst.char + " AND ROW_ADDR=" & InEdit & ";"
                            ' The UPDATE statements each end in ";" and are joined with spaces.
                            If strUpdateBF = "" Then
                                strUpdateBF = strSQL
                            Else
                                strUpdateBF = strUpdateBF + " " + strSQL
                            End If
                        End If
                        '----------------Penyimpanan Address (update)------------
                    End If
                    '----------------Penyimpanan Address----
                Next
                If strUpdate <> "" Then
                    ' Column order must match the tuple order built above, with EDIT last as
                    ' ROW_ADDR.
                    strUpdate = "INSERT INTO CUSTOMER (TIPE_CUST,NAMA_ALIAS,KD_CUST,ADDRESS1,ADDRESS2,ADDRESS3,ZIP,COUNTRY,CITY,EMAIL,PHONE1,ROW_ADDR) VALUES " + strUpdate + ";"
                End If
                If strUpdate <> "" Or strUpdateBF <> "" Then
                    ' The UPDATEs come first, so they run against existing rows before the new
                    ' rows are inserted; the single ExecuteNonQuery sends the whole
                    ' multi-statement batch.
                    strUpdate = strUpdateBF + " " + strUpdate
                    cmd = New MySqlCommand(strUpdate, conb)
                    Dim intResult As Int32 = cmd.ExecuteNonQuery()
                End If
                ' Reports success once the batch has run.
                If strstat = "Add" Then
                    MessageBox.Show("Data Berhasil Disimpan")
                Else
                    Dim msgbox As DialogResult = MessageBox.Show("Data Berhasil Dirubah")
                End If
            End If

        Catch ex As Exception
            ' Any failure from opening, conversion or execution ends the save here.
            Dim msgbox As DialogResult = MessageBox.Show("Error Database " + ex.Message.ToString)

        End Try
        ' Reached after success or a caught exception, so the connection is released either way.
        conb.Close()
        Me.Cursor = Cursors.Default
    End Sub

End Class
