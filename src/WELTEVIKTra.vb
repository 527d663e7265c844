' Provides database helpers and number-to-words conversion for the rest of the program. Each
' database method gets a new MySqlConnection from WELTEVIK.F_con using the shared Ps_Server,
' Ps_User_A, Ps_Pass_S and SvrDB_ values, opens it inside a Try block and runs one stored
' procedure or one SQL text built from R members. It closes the connection after the Try block.
' Every failure is caught and shown in a message box and never rethrown, so callers only ever see
' a default result. KonvertInd spells a decimal by cutting it into three-digit groups, passing
' each group to RatusanInd and using AmbilSblmKoma to drop the fractional part.
Imports MySql.Data.MySqlClient

Public Class WELTEVIKTra
#Region "Function"
    ''' <summary>
    ''' Calls the stored procedure named by R.g with strvar as its only input and returns its
    ''' VarChar output parameter. On any error it returns "", so an empty result means either that
    ''' the procedure returned nothing or that the call failed.
    ''' </summary>
    Public Function F_formcode(ByVal strvar As String) As String
        Dim FcpServer As New WELTEVIK
        Dim CmdSql As New MySqlCommand
        Dim ConServet As New MySqlConnection
        Dim strman As String = ""

        ConServet = FcpServer.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            ' Opening inside the Try means a connection failure is reported in the message box
            ' instead of reaching the caller.
            ConServet.Open()
            CmdSql.Connection = ConServet
            With CmdSql
                .CommandText = R.g
                .CommandType = CommandType.StoredProcedure
                .Parameters.AddWithValue(R.rt.i, strvar)
                .Parameters(R.rt.i).Direction = ParameterDirection.Input
                .Parameters.Add(R.cn.e, MySqlDbType.VarChar)
                .Parameters(R.cn.e).Direction = ParameterDirection.Output
                .ExecuteNonQuery()
                ' The output parameter is only filled after ExecuteNonQuery, so it must be read
                ' after the call and not before.
                strman = .Parameters(R.cn.e).Value
            End With
        Catch ex As Exception
            strman = ""
            MessageBox.Show(R.V + ex.Message)
        End Try
        ' This runs whether or not the call succeeded, because the Catch never leaves the method.
        ConServet.Close()
        Return strman
    End Function

    ''' <summary>
    ''' Calls the procedure named by R.dd with two string inputs and returns its Int32 output. A
    ''' returned 0 means either that the procedure produced 0 or that the call failed.
    ''' </summary>
    Public Function F_Generate(ByVal strvar As String, ByVal strvar1 As String) As Integer
        Dim intHasil As Integer = 0
        Dim FcpServer As New WELTEVIK
        Dim CmdSql As New MySqlCommand
        Dim ConServet As New MySqlConnection

        ConServet = FcpServer.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            ConServet.Open()
            CmdSql.Connection = ConServet
            With CmdSql
                .CommandText = R.dd
                .CommandType = CommandType.StoredProcedure
                .Parameters.AddWithValue(R.rt.i, strvar)
                .Parameters(R.rt.i).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.cn.p, strvar1)
                .Parameters(R.cn.p).Direction = ParameterDirection.Input
                .Parameters.Add(R.p.t, MySqlDbType.Int32)
                .Parameters(R.p.t).Direction = ParameterDirection.Output
                .ExecuteNonQuery()
                intHasil = .Parameters(R.p.t).Value
            End With
        Catch ex As Exception
            intHasil = 0
            MessageBox.Show(R.bj + ex.Message)
        End Try
        ConServet.Close()
        Return intHasil
    End Function

    ''' <summary>
    ''' Runs strmysql as given and returns True when it produces at least one row. The flag only
    ''' ever moves from False to True, so an error raised after some rows were read still returns
    ''' True.
    ''' </summary>
    Public Function FDst(ByVal strmysql As String) As Boolean
        Dim FcpServer As New WELTEVIK
        Dim DrMySql As MySqlDataReader
        Dim CmdSql As New MySqlCommand
        Dim ConMySql As New MySqlConnection
        Dim bolHasil As Boolean = False

        ConMySql = FcpServer.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            ConMySql.Open()
            ' No parameters or escaping are applied here, so strmysql must already be complete SQL
            ' text.
            CmdSql = New MySqlCommand(strmysql, ConMySql)
            DrMySql = CmdSql.ExecuteReader
            While DrMySql.Read
                bolHasil = True
            End While
            DrMySql.Close()
        Catch ex As Exception
            MessageBox.Show(R.bk & ex.Message)
        End Try
        ConMySql.Close()

        Return bolHasil
    End Function

    ''' <summary>
    ''' Rebuilds a numeric string as its whole part plus a shortened text of what follows the first
    ''' R.b. The trailing characters are trimmed by the R.bm and R.bn rules.
    ''' </summary>
    Public Function F_Nol(ByVal strval As String) As String
        Dim ires As Integer = 0
        Dim strre As String = ""
        Dim strval1 As String = ""
        Dim strval2 As String = ""

        ' IndexOf gives -1 when R.b is missing and 0 when it is the first character. Both cases
        ' leave strval2 empty, because only a position above 0 is used.
        ires = strval.IndexOf(R.b)
        If ires > 0 Then
            strval2 = strval.Substring(ires + 1).Trim
        End If
        If Not (strval2 = "" Or strval2 = R.bl) Then
            ' Checks run in order. A two-character R.bm ending keeps one leading character.
            ' Otherwise a one-character R.bn ending keeps two. Any other text is kept whole.
            If Right(strval2, 2) = R.bm Then
                strval1 = Left(strval2, 1)
            ElseIf Right(strval2, 1) = R.bn Then
                strval1 = Left(strval2, 2)
            Else
                strval1 = strval2
            End If
        End If

        If strval1 = "" Then
            ' Int parses the whole string and keeps only its whole part. The fractional text is
            ' added back only when some part of it survived the trimming.
            strre = Int(strval)
        Else
            strre = Int(strval) & R.b & strval1
        End If
        Return strre
    End Function

    ''' <summary>
    ''' Every call also sends the current Ps_ID and Periode_. Errors are shown but not rethrown,
    ''' so the caller cannot tell whether the stock changed.
    ''' </summary>
    Public Sub StokUpd(ByVal strbranch As String, ByVal strcdloc As String, ByVal strproduk As String, ByVal strcolli As String, ByVal strstdu As String, ByVal decModal As Decimal, ByVal decstdq As Decimal)
        Dim Fcpserver As New WELTEVIK
        Dim CmdSql As New MySqlCommand
        Dim ConServet As New MySqlConnection

        ConServet = Fcpserver.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            ConServet.Open()
            CmdSql.Connection = ConServet
            With CmdSql
                .CommandText = R.bo
                .CommandType = CommandType.StoredProcedure
                ' Ps_ID and Periode_ come from shared state and are sent before the caller's own
                ' values.
                .Parameters.AddWithValue(R.bp, Ps_ID)
                .Parameters(R.bp).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.cb, Periode_)
                .Parameters(R.cb).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.bq, strbranch)
                .Parameters(R.bq).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.br, strcdloc)
                .Parameters(R.br).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.bs, strproduk)
                .Parameters(R.bs).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.bt, strcolli)
                .Parameters(R.bt).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.bu, strstdu)
                .Parameters(R.bu).Direction = ParameterDirection.Input
                ' decstdq is added under R.bv and decModal under R.bw. Callers must still pass
                ' decModal before decstdq, as the signature orders them.
                .Parameters.AddWithValue(R.bv, decstdq)
                .Parameters(R.bv).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.bw, decModal)
                .Parameters(R.bw).Direction = ParameterDirection.Input
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MessageBox.Show("Kesalahan adalah " & ex.Message)
        End Try
        ConServet.Close()
    End Sub

    ''' <summary>
    ''' Builds one SQL text from Ps_comID, the trimmed and escaped product, colli, location and
    ''' unit, with Decprice appended as text. It returns the R.cn.i column of the first row, or 0
    ''' when there are no rows or an error occurs.
    ''' </summary>
    Public Function F_stok(ByVal strproduk As String, ByVal strcolli As String, ByVal strstdu As String, ByVal strlok As String, ByVal Decprice As Decimal) As Decimal
        Dim ConMySql As New MySqlConnection
        Dim DrMySql As MySqlDataReader
        Dim Fcpserver As New WELTEVIK
        Dim strCmd As String
        Dim decAmount As Decimal = 0

        ConMySql = Fcpserver.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            ConMySql.Open()
            strCmd = ""
            ' A Nothing argument makes Trim throw. The Catch turns that into a message and a 0
            ' result.
            strCmd = R.cc & Ps_comID & R.cmt & R.t & R.cn.e & R.ae & MySqlHelper.EscapeString(strproduk.Trim()) & R.bk & R.cn.h & R.ae & MySqlHelper.EscapeString(strcolli.Trim()) & R.bk & R.l & R.ae & MySqlHelper.EscapeString(strlok.Trim()) & R.bk & R.s & R.ae & MySqlHelper.EscapeString(strstdu.Trim()) & R.bk & R.K & R.q & Decprice
            DrMySql = New MySqlCommand(strCmd, ConMySql).ExecuteReader
            While DrMySql.Read
                decAmount = IIf(IsDBNull(DrMySql.GetDecimal(R.cn.i)), 0, DrMySql.GetDecimal(R.cn.i))
                ' Only the first row is read. Any further rows are ignored.
                Exit While
            End While
            DrMySql.Close()
        Catch ex As Exception
            MessageBox.Show(R.t & ex.Message)
        End Try
        ConMySql.Close()
        ' This is the only method here that also disposes its connection after closing it.
        ConMySql.Dispose()
        Return decAmount
    End Function

    ''' <summary>
    ''' Finds the price tier for stritem whose quantity range contains decqty. The price column
    ''' depends on Strjenis.
    ''' </summary>
    Public Function F_Harga(ByVal stritem As String, ByVal decqty As Decimal, ByVal Strjenis As String) As Decimal
        Dim ConMySql As New MySqlConnection
        Dim DrMySql As MySqlDataReader
        Dim Fcpserver As New WELTEVIK
        Dim strCmd As String
        Dim decAmount As Decimal = 0
        Dim decPrice As Decimal = 0
        Dim intQMin, intQMax As Integer

        ConMySql = Fcpserver.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            ConMySql.Open()
            strCmd = ""
            ' Only the literal "CASH" or the value of R.bx runs a query. Any other Strjenis
            ' returns 0 without touching the database.
            Select Case Strjenis
                Case "CASH"
                    strCmd = R.cc & Ps_comID & R.cmt & R.t & R.cn.e & R.ae & MySqlHelper.EscapeString(If(stritem, "")) & R.bk & R.p
                    DrMySql = New MySqlCommand(strCmd, ConMySql).ExecuteReader
                    While DrMySql.Read
                        ' decPrice and the bounds are overwritten for every row, but they only
                        ' become the result when decqty falls inside that row's range.
                        decPrice = IIf(IsDBNull(DrMySql.GetDecimal(R.by)), 0, DrMySql.GetDecimal(R.by))
                        intQMin = IIf(IsDBNull(DrMySql.GetInt64(R.cf)), 0, DrMySql.GetInt64(R.cf))
                        intQMax = IIf(IsDBNull(DrMySql.GetInt64(R.cg)), 0, DrMySql.GetInt64(R.cg))
                        ' Both bounds are inclusive, and the first matching row wins. For example,
                        ' with rows (1 to 9 at 100) and (10 to 49 at 90), a decqty of 12 fails the
                        ' first row's maximum and returns 90. A decqty of 60 matches no row and
                        ' returns 0.
                        Select Case decqty
                            Case Is >= intQMin
                                Select Case decqty
                                    Case Is <= intQMax
                                        decAmount = decPrice
                                        Exit While
                                End Select
                        End Select
                    End While
                    DrMySql.Close()
                ' R.bx serves both as the case label and as the name of the price column read
                ' below.
                Case R.bx
                    strCmd = R.cc & Ps_comID & R.cmt & R.t & R.cn.e & R.ae & MySqlHelper.EscapeString(If(stritem, "")) & R.bk & R.p
                    DrMySql = New MySqlCommand(strCmd, ConMySql).ExecuteReader
                    While DrMySql.Read
                        decPrice = IIf(IsDBNull(DrMySql.GetDecimal(R.bx)), 0, DrMySql.GetDecimal(R.bx))
                        intQMin = IIf(IsDBNull(DrMySql.GetInt64(R.cf)), 0, DrMySql.GetInt64(R.cf))
                        intQMax = IIf(IsDBNull(DrMySql.GetInt64(R.cg)), 0, DrMySql.GetInt64(R.cg))
                        Select Case decqty
                            Case Is >= intQMin
                                Select Case decqty
                                    Case Is <= intQMax
                                        decAmount = decPrice
                                        Exit While
                                End Select
                        End Select
                    End While
                    DrMySql.Close()
            End Select
        Catch ex As Exception
            MessageBox.Show(R.t & ex.Message)
        End Try
        ConMySql.Close()
        Return decAmount
    End Function

    ''' <summary>
    ''' Resolves the period for dtdate within Ps_comID. It returns "" on failure.
    ''' </summary>
    Public Function F_Period(ByVal dtdate As Date) As String
        Dim FcpServer As New WELTEVIK
        Dim CmdSql As New MySqlCommand
        Dim ConServet As New MySqlConnection
        Dim strman As String = ""

        ConServet = FcpServer.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            ConServet.Open()
            CmdSql.Connection = ConServet
            With CmdSql
                .CommandText = R.bz
                .CommandType = CommandType.StoredProcedure
                ' The period is looked up from Ps_comID and the given date. The answer arrives in
                ' the VarChar output parameter R.cd.
                .Parameters.AddWithValue(R.ca, Ps_comID)
                .Parameters(R.ca).Direction = ParameterDirection.Input
                .Parameters.AddWithValue(R.cc, dtdate)
                .Parameters(R.cc).Direction = ParameterDirection.Input
                .Parameters.Add(R.cd, MySqlDbType.VarChar)
                .Parameters(R.cd).Direction = ParameterDirection.Output
                .ExecuteNonQuery()
                strman = .Parameters(R.cd).Value
            End With
        Catch ex As Exception
            strman = ""
            MessageBox.Show(R.ce + ex.Message)
        End Try
        ConServet.Close()
        Return strman
    End Function

    ''' <summary>
    ''' Sends one statement recording the user, the current date and time, Ps_comID, the transaction
    ''' type and number, the reason and the action. Each string argument that is Nothing is sent as
    ''' "".
    ''' </summary>
    Public Sub P_Trx(ByVal strusrx As String, ByVal strtrx As String, ByVal strtrxno As String, ByVal stralasan As String, ByVal straction As String)
        Dim ConMySql As New MySqlConnection
        Dim Fcpserver As New WELTEVIK
        Dim strCmd As String

        ConMySql = Fcpserver.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            ConMySql.Open()
            strCmd = R.cf
            ' Values are appended in a fixed order, separated by R.bk and R.cg, after the leading
            ' text from R.cf and R.ah. Adding a field means keeping this sequence in step with
            ' that text. Date and time come from two separate Now calls formatted with R.cl and
            ' R.ch.
            strCmd = strCmd & R.ah & R.ae & MySqlHelper.EscapeString(If(strusrx, "")) & R.bk & R.cg & Now.ToString(R.cl) & R.bk & R.cg & Now.ToString(R.ch) & R.bk & R.cg & Ps_comID & R.bk & R.cg & MySqlHelper.EscapeString(If(strtrx, "")) & R.bk & R.cg & MySqlHelper.EscapeString(If(strtrxno, "")) & R.bk & R.cg & MySqlHelper.EscapeString(If(stralasan, "")) & R.bk & R.cg & MySqlHelper.EscapeString(If(straction, "")) & R.p
            Call New MySqlCommand(strCmd, ConMySql).ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(R.t & ex.Message)
        End Try
        ConMySql.Close()
    End Sub

    ''' <summary>
    ''' Spells mNilai in words. The whole part and the fractional part are each converted group by
    ''' group, then joined with a separator word, proper-cased and ended with R.cx.
    ''' </summary>
    Public Function KonvertInd(ByVal mNilai As Decimal) As String
        ' These are scale words for the five three-digit groups, from the highest to the lowest.
        ' The units group gets "".
        Dim StrSatuan() As String = {R.co, R.cp, R.cq, R.cr, ""}
        Dim StrIndo, StrSatu, StrNol, StrKoma As String
        Dim i As Byte
        Dim mCekKoma As Decimal = 0
        StrIndo = "" : StrKoma = "" : StrSatu = ""
        Dim strTextKoma As String = ""
        Try

            ' The decimal is searched in its text form, first for R.bz and then for R.b. The
            ' separator found also decides the joining word.
            If InStr(mNilai, R.bz) <> 0 Then
                ' The digits after the separator are read as a whole number, so the fraction is
                ' spelled like an integer.
                mCekKoma = Mid(mNilai, InStr(mNilai, R.bz) + 1)
                mNilai = AmbilSblmKoma(mNilai)
                strTextKoma = R.cs
            ElseIf InStr(mNilai, R.b) <> 0 Then
                mCekKoma = Mid(mNilai, InStr(mNilai, R.b) + 1)
                mNilai = Left(mNilai, InStr(mNilai, R.b) - 1)
                strTextKoma = R.ct
            End If

            ' More than 15 characters cannot fit the five groups. The whole part becomes R.gr and
            ' its conversion is skipped.
            If Len(mNilai) > 15 Then StrSatu = R.gr : GoTo jacek
            ' Padding to 15 digits fixes the group positions. For example, 1234567 becomes
            ' "000000001234567", giving groups 000, 000, 001, 234 and 567. Groups 3, 4 and 5 are
            ' then spelled with their scale words.
            StrNol = Format(mNilai, New String("0"c, 15))

            For i = 1 To 5
                ' All-zero groups are skipped entirely, including their scale word.
                If Val(Mid(StrNol, (i - 1) * 3 + 1, 3)) > 0 Then
                    StrSatu += RatusanInd(Mid(StrNol, (i - 1) * 3 + 1, 3), i)
                    StrSatu += StrSatuan(i - 1)
                End If
            Next i
jacek:
            If Len(mCekKoma) > 15 Then StrKoma = R.gr : GoTo jacek1
            StrNol = Format(mCekKoma, New String("0"c, 15))

            For i = 1 To 5
                If Val(Mid(StrNol, (i - 1) * 3 + 1, 3)) > 0 Then
                    StrKoma += RatusanInd(Mid(StrNol, (i - 1) * 3 + 1, 3), i)
                    StrKoma += StrSatuan(i - 1)
                End If
            Next i
jacek1:
            ' The separator word and R.cu are added only when the fraction is not zero.
            If Not mCekKoma = 0 Then
                StrIndo = StrSatu & strTextKoma & StrKoma & R.cu
            Else : StrIndo = StrSatu
            End If
        Catch ex As Exception
            MsgBox(ex.Source & R.cv & ex.Message, MsgBoxStyle.Exclamation, R.cw)
        End Try

        ' The return runs even after a caught error, so a partial StrIndo can still come back with
        ' R.cx appended.
        Return StrConv(Trim(StrIndo), VbStrConv.ProperCase) & R.cx
    End Function

    ''' <summary>
    ''' Spells one three-digit group: position 1 is hundreds, 2 is tens and 3 is units. Tingkat2 is
    ''' the group's position from KonvertInd.
    ''' </summary>
    Public Function RatusanInd(ByVal Pecahan As String, ByVal Tingkat2 As Byte) As String
        Dim StrSatuan() As String = {R.cy, R.cz, R.da, R.db, R.dc, R.dd, R.de, R.df, R.dg}
        Dim StrIndo, StrSuffix() As String
        Dim i As Integer
        Dim Nomer As Byte
        StrIndo = ""
        ' There is one suffix per position: R.dh after a hundreds digit, R.di after a tens digit
        ' and none after units.
        StrSuffix = {R.dh, R.di, ""}
        Try
            For i = 1 To 3
                Nomer = Val(Mid(Pecahan, i, 1))
                If Nomer = 1 Then
                    If i = 1 Then
                        ' A hundreds digit of 1 uses the single word R.dj instead of digit plus
                        ' suffix.
                        StrIndo = R.dj
                    ElseIf i = 2 Then
                        ' A tens digit of 1 takes over the units digit. The counter is advanced
                        ' here and Next moves past it, so the units digit is not spelled twice.
                        ' For example, "215" gives StrSatuan(1)&R.dh, then StrSatuan(4)&R.dm for
                        ' the 1 and 5, and then the loop ends.
                        i += 1
                        Nomer = Val(Mid(Pecahan, i, 1))
                        If Nomer = 0 Then
                            StrIndo += R.dk
                        Else : If Nomer = 1 Then
                                StrIndo += R.dl
                            Else
                                StrIndo += StrSatuan(Nomer - 1) & R.dm
                            End If
                        End If
                    ElseIf Tingkat2 = 4 And Val(Pecahan) = 1 Then
                        StrIndo += R.gt
                    ElseIf Tingkat2 = 1 Or Tingkat2 = 2 Or Tingkat2 = 3 Or _
                                Tingkat2 = 4 Or Tingkat2 = 5 Or Val(Pecahan) = 1 Then
                        ' When called from KonvertInd, Tingkat2 is always 1 to 5, so every other
                        ' units 1 ends here. The R.gt branch below is reached only for other
                        ' Tingkat2 values.
                        StrIndo += R.cy

                    Else
                        StrIndo += R.gt
                    End If
                ElseIf Not Nomer = 0 Then
                    ' A zero digit adds nothing, and any other digit adds its word and its
                    ' position's suffix.
                    StrIndo += StrSatuan(Nomer - 1) & StrSuffix(i - 1)
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Source & R.cv & ex.Message, MsgBoxStyle.Critical, R.dn)
        End Try

        RatusanInd = StrIndo
    End Function
#End Region
#Region "Procedure"

    ''' <summary>
    ''' Returns the part of NilaiNya's text before the first R.bz. R.bz must be present, since InStr
    ''' would give 0 and Left would then receive -1; KonvertInd calls this only after finding R.bz.
    ''' </summary>
    Public Function AmbilSblmKoma(ByVal NilaiNya As Decimal) As Decimal
        AmbilSblmKoma = Left(NilaiNya, InStr(NilaiNya, R.bz) - 1)
    End Function
#End Region
End Class
