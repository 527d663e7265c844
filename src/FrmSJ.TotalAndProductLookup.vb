' Computes a transaction's totals from stored-procedure rows and saves them, and looks up a
' product's account code. FCheckTotal reads header values from SP_TOTAL_SJ_RETTER, then calls it
' again to sum the line amounts. It applies the header discount and, for one type, a
' date-dependent multiplier, then passes an UPDATE text and the result to SP_UPDATE_NOTA_JUAL_SO.
' FTampilProduk chooses a procedure by kind and returns the last row's MPLCOA. Both methods share
' the cn and cmd fields and show errors in a message box instead of throwing.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    Private PublicClass As New WELTEVIK
    Dim StrTblJual As String = "tr_sj"
    Private cn As MySqlConnection
    Private cmd As MySqlCommand
    ''' <summary>
    ''' Set by FTampilProduk to the last matching row's code, or left empty when no row is read.
    ''' </summary>
    Dim MPLCODE As String

    ''' <summary>
    ''' Returns True whether or not the update succeeded, because failures only raise a message box.
    ''' </summary>
    Function FCheckTotal(ByVal strtrno As String)
        cn = PublicClass.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        sSQL = "CALL SP_TOTAL_SJ_RETTER(@trno, @user)"

        Dim dr0 As MySqlDataReader
        Dim hitungulang As Boolean = True

        Dim TYPENO As String
        Dim NOMDISCOUNT_ASLI, NOMPPN, NOMDISCOUNT, MPLPRICERETASLI, MJBREPLACEDISC, NOMTOT As Decimal
        NOMTOT = 0
        NOMPPN = 0
        NOMDISCOUNT = 0
        TYPENO = ""
        Dim MJBNOMDISCOUNT_ASLI As Decimal
        Dim TGLSJ As Date

        Try
            cn.Open()
            cmd = New MySqlCommand(sSQL, cn)
            cmd.Parameters.AddWithValue("@trno", strtrno)
            cmd.Parameters.AddWithValue("@user", Ps_ID)
            dr0 = cmd.ExecuteReader
            ' Header values come from the last row read; with no rows they keep their initial zero
            ' or empty values.
            Do While dr0.Read
                hitungulang = True
                TGLSJ = dr0("MJBTGL")
                TYPENO = IIf(IsDBNull(dr0("MJBTYPE")), "", dr0("MJBTYPE"))
                NOMDISCOUNT_ASLI = IIf(IsDBNull(dr0("MJBDISCOUNT")), 0, dr0("MJBDISCOUNT"))
                NOMPPN = IIf(IsDBNull(dr0("MJBPPN")), 0, dr0("MJBPPN"))
                NOMDISCOUNT = IIf(IsDBNull(dr0("MJBPROSENPPN")), 0, dr0("MJBPROSENPPN"))
            Loop
            dr0.Close()

            If hitungulang Then
                sSQL = "CALL SP_TOTAL_SJ_RETTER(@trno, @user)"

                cmd = New MySqlCommand(sSQL, cn)
                cmd.Parameters.AddWithValue("@trno", strtrno)
                cmd.Parameters.AddWithValue("@user", Ps_ID)
                dr0 = cmd.ExecuteReader

                Do While dr0.Read
                    Dim MJBQTY As Decimal = IIf(IsDBNull(dr0("MJBQTY")), 0, dr0("MJBQTY"))
                    MJBREPLACEDISC = IIf(IsDBNull(dr0("MJBDISCOUNT")), 0, dr0("MJBDISCOUNT"))
                    Dim MJBPPN As Decimal = IIf(IsDBNull(dr0("MJBPPN")), 0, dr0("MJBPPN"))
                    MPLPRICERETASLI = IIf(IsDBNull(dr0("MPLPRICERETASLI")), 0, dr0("MPLPRICERETASLI"))
                    ' Example: quantity 2, price 50000 and line discount 10 give 100000 - 10000 =
                    ' 90000.
                    MJBNOMDISCOUNT_ASLI = MJBQTY * MPLPRICERETASLI
                    If MJBREPLACEDISC > 0 Then
                        MJBNOMDISCOUNT_ASLI = MJBNOMDISCOUNT_ASLI - (MJBNOMDISCOUNT_ASLI * (MJBREPLACEDISC / 100))
                    End If
                    NOMTOT = NOMTOT + MJBNOMDISCOUNT_ASLI
                Loop
                dr0.Close()
            End If

            ' Example: NOMTOT 90000 with header discount 5 gives NOMPPN 4500 and NOMDISCOUNT
            ' 85500, which becomes 85500 * 1.0216 when TYPENO is "0" and the date is on or after
            ' 2022-05-01.
            If NOMTOT > 0 Then
                NOMDISCOUNT = NOMTOT
                If NOMDISCOUNT_ASLI > 0 Then
                    NOMPPN = NOMDISCOUNT * (NOMDISCOUNT_ASLI / 100)
                    NOMDISCOUNT = NOMDISCOUNT - NOMPPN
                End If

                If TYPENO = "0" Then
                    ' A yyyy-MM-dd string sorts in the same order as the date, so the text
                    ' comparison splits by date.
                    If TGLSJ.ToString("yyyy-MM-dd") >= "2022-05-01" Then
                        NOMDISCOUNT = NOMDISCOUNT * 1.0216
                    Else
                        NOMDISCOUNT = NOMDISCOUNT * 1.0322
                    End If
                End If
            End If

            ' The invariant culture keeps a period as the decimal separator in the SQL text
            ' whatever the machine's locale.
            sSQL = "UPDATE " & SvrDB_ & "." & StrTblJual & " SET MJBTOT = " & NOMPPN.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", MJBDISCOUNT = " & NOMDISCOUNT.ToString(System.Globalization.CultureInfo.InvariantCulture)

            cmd = New MySqlCommand("CALL SP_UPDATE_NOTA_JUAL_SO(@sql, @user, @trno, @nom)", cn)
            cmd.Parameters.AddWithValue("@sql", sSQL)
            cmd.Parameters.AddWithValue("@user", Ps_ID)
            cmd.Parameters.AddWithValue("@trno", strtrno)
            cmd.Parameters.AddWithValue("@nom", NOMDISCOUNT)
            sSQL = cmd.CommandText
            Dim hasilbaru As Integer = cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim erMsg As DialogResult = MessageBox.Show("Error Description : " & ex.Message.ToString)
        End Try
        ' Runs after both success and a caught failure, since the Catch does not rethrow.
        cn.Close()
        Return True
    End Function

    Function FTampilProduk(ByVal stritem As String, ByVal strjns As String) As String
        Me.Cursor = Cursors.WaitCursor
        cn = PublicClass.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        MPLCODE = ""
        ' Only "Stock" and "Assy" set the procedure call; any other kind leaves sSQL as it was
        ' before.
        If strjns = "Stock" Then
            sSQL = "CALL SP_TAMPIL_MANPILSTOCK_RETTER(@item, @user)"
        End If
        If strjns = "Assy" Then
            sSQL = "CALL SP_TAMPIL_MANPILASSY_RETTER(@item, @user)"
        End If

        Dim dr0 As MySqlDataReader
        Dim pnpsjt As String = ""

        Try
            cn.Open()
            cmd = New MySqlCommand(sSQL, cn)
            cmd.Parameters.AddWithValue("@item", stritem)
            cmd.Parameters.AddWithValue("@user", Ps_ID)
            dr0 = cmd.ExecuteReader
            ' With several rows, the values from the last row are the ones returned.
            Do While dr0.Read
                pnpsjt = IIf(IsDBNull(dr0("MPLCOA")), "", dr0("MPLCOA"))
                MPLCODE = IIf(IsDBNull(dr0("MPLCODE")), "", dr0("MPLCODE"))
            Loop
            dr0.Close()
        Catch ex As Exception
            Dim erMsg As DialogResult = MessageBox.Show("Error Description : " & ex.Message.ToString)
        End Try
        cn.Close()
        ' The cursor is restored even after an error, because the exception is caught above.
        Me.Cursor = Cursors.Default
        Return pnpsjt
    End Function

End Class
