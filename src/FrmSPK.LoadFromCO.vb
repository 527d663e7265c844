' Loads a customer order into the SPK form. Given a transaction number, it opens one MySQL
' connection and runs stored procedures in a fixed order: the order header, then the product
' details, then the stock. It copies the first row of each result into the form's controls and
' into these module fields. The product code set from the order row feeds the two later queries,
' so the steps must stay in this order. Any error is shown in a message box, and then the
' connection is closed and the cursor is restored.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    Dim MyConn As MySqlConnection
    Dim MyCommand As MySqlCommand
    ''' <summary>
    ''' These fields are filled from the order row, and each falls back to "" or 0 when its column
    ''' is null.
    ''' </summary>
    Dim nosfk, UserApp As String
    Dim NoSO, jsOdr As Integer
    Dim Kdbrg_T As Integer

    ''' <summary>
    ''' The function has no declared return type, so it returns an Object that holds a Boolean. That
    ''' value is True once the order query yields at least one row.
    ''' </summary>
    Public Function FTampilCO(ByVal strtrno As String)
        Me.Cursor = Cursors.WaitCursor
        MyConn = clWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim MyReader As MySqlDataReader
        Dim Valid = False
        Try
            MyConn.Open()
            '-------------Cari CO-----------------   
            StrSql = "CALL Sp_Stok_CO_F_PT("
            StrSql = StrSql & "@gud, @trno"
            ' @kdbrg is placed in the call text only when a product code has been typed, so the
            ' procedure gets two or three arguments.
            If TBoxProduct.Text <> "" Then
                StrSql = StrSql & ", @kdbrg"
            End If
            StrSql = StrSql & ");"
            ' Two CALLs are sent in one command text, and the loop below reads rows only from the
            ' first result set.
            StrSql = StrSql & "CALL Sp_spk_Edit_F_PT(@gud, @trno"
            If TBoxProduct.Text <> "" Then
                StrSql = StrSql & ", @kdbrg"
            End If
            StrSql = StrSql & ");"
            MyCommand = New MySqlCommand(StrSql, MyConn)
            MyCommand.Parameters.AddWithValue("@gud", gud)
            MyCommand.Parameters.AddWithValue("@trno", strtrno)
            MyCommand.Parameters.AddWithValue("@kdbrg", TBoxProduct.Text)
            MyReader = MyCommand.ExecuteReader
            ' Exit Do limits the form to the first returned row. Setting Valid here means any row,
            ' even one full of nulls, counts as found.
            Do While MyReader.Read
                Valid = True
                TBoxCO.Text = IIf(IsDBNull(MyReader!no_co) = True, 0, MyReader!no_co)
                TBoxProduct.Text = IIf(IsDBNull(MyReader!kd_brg) = True, "", MyReader!kd_brg)
                TBoxJlh.Value = IIf(IsDBNull(MyReader!qty) = True, 0, MyReader!qty)
                TboxJlhCO.Value = IIf(IsDBNull(MyReader!qty) = True, 0, MyReader!qty)
                If Not IsDBNull(MyReader!Tgl_delivery) Then DtpKirim.Value = MyReader!Tgl_delivery
                nosfk = IIf(IsDBNull(MyReader!no_sfk) = True, "", MyReader!no_sfk)
                TBoxStdu.Text = IIf(IsDBNull(MyReader!par4) = True, "", MyReader!par4)
                TBoxTipe.Text = IIf(IsDBNull(MyReader!par8) = True, "", MyReader!par8)
                NoSO = IIf(IsDBNull(MyReader!no) = True, 0, MyReader!no)
                jsOdr = IIf(IsDBNull(MyReader!no_order) = True, 0, MyReader!no_order)
                UserApp = IIf(IsDBNull(MyReader!user_app) = True, "", MyReader!user_app)
                TboxPelanggan.Text = IIf(IsDBNull(MyReader!nm_plg) = True, "", MyReader!nm_plg)
                TBoxAlamat.Text = IIf(IsDBNull(MyReader!par21) = True, "", MyReader!par21)
                Kdbrg_T = IIf(IsDBNull(MyReader!flow) = True, 0, MyReader!flow)
                ' The standard text just read is written into column index 2 of every row in
                ' DTProses.
                For Each row In DTProses.Rows
                    row(2) = TBoxStdu.Text
                Next
                Exit Do
            Loop
            MyReader.Close()
            StrSql = "CALL "
            StrSql = StrSql & "Sp_spk_detailproduct"
            StrSql = StrSql & "_F_PT"
            StrSql = StrSql & "("
            StrSql = StrSql & "@gud, @kdbrg);"
            MyCommand = New MySqlCommand(StrSql, MyConn)
            MyCommand.Parameters.AddWithValue("@gud", gud)
            MyCommand.Parameters.AddWithValue("@kdbrg", TBoxProduct.Text)
            MyReader = MyCommand.ExecuteReader
            Do While MyReader.Read
                TBoxNoMC.Text = IIf(IsDBNull(MyReader!nomc) = True, "", MyReader!nomc)
                TBoxUkuran.Text = IIf(IsDBNull(MyReader!ukuran) = True, "", MyReader!ukuran)
                TBoxUP.Text = IIf(IsDBNull(MyReader!panjang) = True, "", MyReader!panjang)
                TBoxUP1.Text = IIf(IsDBNull(MyReader!lebar) = True, "", MyReader!lebar)
                TBoxProduk1.Text = IIf(IsDBNull(MyReader!tinggi) = True, "", MyReader!tinggi)
                TBoxNama1.Text = IIf(IsDBNull(MyReader!nm_brg) = True, "", MyReader!nm_brg)
                TBoxCruise.Text = IIf(IsDBNull(MyReader!cruise) = True, "", MyReader!cruise)
                TboxProses.Text = IIf(IsDBNull(MyReader!proses) = True, "", MyReader!proses)
                TBoxSF.Text = IIf(IsDBNull(MyReader!no_sfk) = True, "", MyReader!no_sfk)
                TBoxJP1.Text = IIf(IsDBNull(MyReader!no_fpk) = True, "", MyReader!no_fpk)
                Exit Do
            Loop
            MyReader.Close()
            'get quantity code item
            If TBoxProduct.Text <> "" Then
                StrSql = "CALL Sp_stok_barang_F_PT(@gud, "
                StrSql = StrSql & "@kdbrg" & ");"
                MyCommand = New MySqlCommand(StrSql, MyConn)
                MyCommand.Parameters.AddWithValue("@gud", gud)
                MyCommand.Parameters.AddWithValue("@kdbrg", TBoxProduct.Text)
                MyReader = MyCommand.ExecuteReader
                Do While MyReader.Read
                    TBoxStok.Value = IIf(IsDBNull(MyReader!qty) = True, 0, MyReader!qty)
                    Exit Do
                Loop
            End If

            '----------------End-----------------------

        Catch ex As Exception
            MessageBox.Show("CO, " & ex.Message)
        End Try
        ' Closing happens after the Try block, so it also runs when an error was caught.
        MyConn.Close()
        Me.Cursor = Cursors.Default
        ' Valid stays False when an error occurs before the first row is read or when the order
        ' query returns no rows.
        Return Valid
    End Function

End Class
