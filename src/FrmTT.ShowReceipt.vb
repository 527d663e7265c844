' Loads one receipt by its number into the form, filling the header controls and the DTFak grid
' table. One connection serves three readers in turn, and each reader is closed before the next
' command runs. The first reader reads the header, the second reads the receipt's own lines, and
' the third adds unpaid sales documents for the party taken from the header. The function returns
' whether a header or a line was found.
Option Compare Text
Imports MySql.Data.MySqlClient
Partial Public Class FrmTT
    Inherits System.Windows.Forms.Form

    Dim Clsutama As New WELTEVIK
    ' The receipts' table.
    Const TNTRx As String = "tandaterima"
    Dim MyConnection As MySqlConnection
    Dim Cmd As MySqlCommand
    Dim StrSql As String
    Dim AddOrEdit As String
    Dim VUpdate As Boolean
    Dim VDTNo As String
    Dim VDTTgl As Date
    Dim VDTCus As String
    Dim VDTSal As String
    ''' <summary>
    ''' With no declared return type the result is an Object holding varumum; a failed query is
    ''' reported in a message box rather than thrown.
    ''' </summary>
    Public Function FTampil0(ByVal strtrno As String)
        TBarMgr.Tools("BtnBaru").SharedProps.Enabled = True
        TBarMgr.Tools("BtnDel").SharedProps.Enabled = True
        Me.Cursor = Cursors.WaitCursor
        MyConnection = Clsutama.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        StrSql = "SELECT TrNo, TrTgl, RefCus, RefSls, RefInfo1 FROM " & TNTRx & " WHERE TrNo = @TrNo"
        AddOrEdit = ""
        Dim MyReader As MySqlDataReader
        Dim varumum As Boolean = False
        DTFak.Rows.Clear()
        Try
            MyConnection.Open()
            Cmd = New MySqlCommand(StrSql, MyConnection)
            Cmd.CommandTimeout = 0
            Cmd.Parameters.AddWithValue("@TrNo", strtrno)
            MyReader = Cmd.ExecuteReader
            While MyReader.Read
                varumum = True
                VUpdate = True
                AddOrEdit = ""
                VDTNo = strtrno
                ' IIf evaluates both branches before choosing, so the field is read either way; a
                ' null date falls back to the current time.
                VDTTgl = IIf(IsDBNull(MyReader.Item(1)) = True, Now, MyReader.Item(1))
                VDTCus = IIf(IsDBNull(MyReader.Item("RefCus")) = True, "", MyReader.Item("RefCus"))
                VDTSal = IIf(IsDBNull(MyReader.Item("RefSls")) = True, "", MyReader.Item("RefSls"))
                TBoxNo.Text = strtrno
                DtpTgl.Value = VDTTgl
                TBoxDari.Text = VDTCus


                ' The lookup matches KDCus against VDTSal (from RefSls), and CboCus ends up with
                ' the first column of the last matching row.
                Dim xFilter() As DataRow = DTCus.Select("KDCus='" & VDTSal & "'", "KdCus")
                For Each DR As DataRow In xFilter
                    CboCus.Text = DR(0)
                Next
                ' The receipt's RefInfo1 is kept in AddOrEdit so the delete button can be
                ' re-enabled after loading when it is non-empty.
                AddOrEdit = IIf(IsDBNull(MyReader.Item("RefInfo1")) = True, "", MyReader.Item("RefInfo1"))


            End While
            MyReader.Close()

            Dim ClsFaktur As New WELTEVIKTra
            StrSql = "SELECT TrNo, Nomor, Jumlah FROM " & TNTRx & " WHERE TrNoRef = @TrNo" & _
            " ORDER BY TrItem"
            Cmd = New MySqlCommand(StrSql, MyConnection)
            Cmd.CommandTimeout = 0
            Cmd.Parameters.AddWithValue("@TrNo", strtrno)
            MyReader = Cmd.ExecuteReader
            Dim i As Integer = 0
            While MyReader.Read
                i += 1
                Dim DR As DataRow = DTFak.NewRow
                ' Column 0 is a running number shared across both row kinds, and column 4 tags the
                ' kind: 1 for stored receipt lines, 3 for sales rows.
                DR.Item(0) = i
                DR.Item(1) = IIf(IsDBNull(MyReader.Item("Nomor")) = True, "", MyReader.Item("Nomor"))
                DR.Item(3) = MyReader.Item("Jumlah")
                DR.Item(4) = 1
                DTFak.Rows.Add(DR)
                varumum = True
            End While
            MyReader.Close()


            ' VDTSal is a form field, so if no header row was read it still holds the value from
            ' an earlier call.
            StrSql = "SELECT TrNo, TrTgl, RefInfo1, RefInfo2" & _
            " , Add1, Add2, Add3" & _
            " FROM " & TNTRx & _
            " WHERE TrTipe ='" & "SALES" & "'" & _
            " AND TrNo1 = @TrNo1" & _
            " ORDER BY TrTgl DESC"
            Cmd = New MySqlCommand(StrSql, MyConnection)
            Cmd.CommandTimeout = 0
            Cmd.Parameters.AddWithValue("@TrNo1", VDTSal)
            MyReader = Cmd.ExecuteReader
            Dim Vinfo1 As String
            Dim vjumlah, Vbayar As Decimal
            While MyReader.Read
                Vinfo1 = IIf(IsDBNull(MyReader.Item("RefInfo1")) = True, "", MyReader.Item("RefInfo1"))
                ' A null RefInfo2 becomes 0, which is converted to the string "0".
                Dim Vinfo2 As String = IIf(IsDBNull(MyReader.Item("RefInfo2")) = True, 0, MyReader.Item("RefInfo2"))
                Vbayar = IIf(IsDBNull(MyReader.Item("Add2")) = True, 0, MyReader.Item("Add2"))
                vjumlah = IIf(IsDBNull(MyReader.Item("Add1")) = True, 0, MyReader.Item("Add1"))
                ' Option Compare Text makes these comparisons case-insensitive. For example, Add1
                ' 110 with "C" and "M" becomes 100, and after subtracting Add2 of 30 a row of 70
                ' is added; any result of zero or below adds no row.
                If Vinfo2 = "C" And (Vinfo1 = "M" Or Vinfo1 = "S") Then
                    vjumlah = vjumlah / 1.1
                End If
                vjumlah = vjumlah - Vbayar
                ' Rows added in this loop do not set varumum, so only header or receipt-line rows
                ' decide the return value.
                If vjumlah > 0 Then
                    i += 1
                    Dim DR As DataRow = DTFak.NewRow
                    DR.Item(0) = i
                    DR.Item(1) = IIf(IsDBNull(MyReader.Item("TrNo")) = True, 0, MyReader.Item("TrNo"))
                    DR.Item(2) = MyReader.Item("TrTgl")
                    DR.Item(3) = vjumlah
                    DR.Item(4) = 3
                    DR.Item(5) = FNoUrut()
                    DR.Item(6) = IIf(IsDBNull(MyReader.Item("add3")) = True, "", MyReader.Item("add3"))
                    DTFak.Rows.Add(DR)
                End If
            End While
            MyReader.Close()

        Catch ex As Exception
            MessageBox.Show("choose DB ..." & ex.Message.ToString)
        End Try
        MyConnection.Close()

        If varumum = True Then
            If AddOrEdit <> "" And Ps_ap11 = 1 Then
                TBarMgr.Tools("BtnDel").SharedProps.Enabled = True
            End If
        End If
        Me.Cursor = Cursors.Default
        FTampil0 = varumum
    End Function
End Class
