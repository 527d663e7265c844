Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The program's helper that every form creates with New WELTEVIK: the database connection, the
''' program's settings file and the text encryption of the passwords.
''' </summary>
Public Class WELTEVIK

    ''' <summary>
    ''' Builds (does not open) a connection to the given server, user, password and database. The
    ''' port is the session's (Ps_PORT), 3306 when none is set.
    ''' </summary>
    Public Function F_con(ByVal strserver As String, ByVal struser As String, ByVal strpass As String, ByVal strdb As String) As MySqlConnection
        Dim csb As New MySqlConnectionStringBuilder
        csb.Server = strserver
        csb.Port = If(IsNumeric(Ps_PORT), CUInt(Ps_PORT), 3306UI)
        csb.UserID = struser
        csb.Password = strpass
        csb.Database = strdb
        csb.SslMode = MySqlSslMode.None
        csb.CharacterSet = "utf8"
        csb.ConvertZeroDateTime = True
        csb.AllowUserVariables = True
        Return New MySqlConnection(csb.ConnectionString)
    End Function

    ''' <summary>
    ''' Reads (blnwrite False) or writes (True) the value of a key in a section of the program's
    ''' settings file, WELTEVIK.ini beside the program. A key not found reads as strvalue.
    ''' </summary>
    Public Function F_setting01(ByVal strsection As String, ByVal strkey As String, ByVal strvalue As String, ByVal blnwrite As Boolean) As String
        Dim strfile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WELTEVIK.ini")
        Dim lines As New List(Of String)
        If File.Exists(strfile) Then lines.AddRange(File.ReadAllLines(strfile))
        Dim strcur As String = ""
        Dim iend As Integer = -1
        For i As Integer = 0 To lines.Count - 1
            Dim strline As String = lines(i).Trim
            If strline.StartsWith("[") AndAlso strline.EndsWith("]") Then
                strcur = strline.Substring(1, strline.Length - 2)
                If String.Equals(strcur, strsection, StringComparison.OrdinalIgnoreCase) Then iend = i + 1
            ElseIf String.Equals(strcur, strsection, StringComparison.OrdinalIgnoreCase) AndAlso strline.Contains("=") Then
                iend = i + 1
                If String.Equals(strline.Split("="c)(0).Trim, strkey, StringComparison.OrdinalIgnoreCase) Then
                    If Not blnwrite Then Return strline.Substring(strline.IndexOf("="c) + 1).Trim
                    lines(i) = strkey & "=" & strvalue
                    File.WriteAllLines(strfile, lines)
                    Return strvalue
                End If
            End If
        Next
        If Not blnwrite Then Return strvalue
        If iend < 0 Then
            lines.Add("[" & strsection & "]")
            lines.Add(strkey & "=" & strvalue)
        Else
            lines.Insert(iend, strkey & "=" & strvalue)
        End If
        File.WriteAllLines(strfile, lines)
        Return strvalue
    End Function

    Private Function F_crypt() As TripleDESCryptoServiceProvider
        Dim des As New TripleDESCryptoServiceProvider
        des.Key = New MD5CryptoServiceProvider().ComputeHash(Encoding.UTF8.GetBytes("WELTEVIK"))
        des.Mode = CipherMode.ECB
        Return des
    End Function

    ''' <summary>Encrypts a password for the user table; the result is Base64 text.</summary>
    Public Function EncryptText(ByVal strtext As String) As String
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(strtext)
        Return Convert.ToBase64String(F_crypt.CreateEncryptor.TransformFinalBlock(bytes, 0, bytes.Length))
    End Function

    ''' <summary>Decrypts what EncryptText wrote; text it didn't write comes back as it is.</summary>
    Public Function DecryptText(ByVal strtext As String) As String
        Try
            Dim bytes() As Byte = Convert.FromBase64String(strtext)
            Return Encoding.UTF8.GetString(F_crypt.CreateDecryptor.TransformFinalBlock(bytes, 0, bytes.Length))
        Catch ex As Exception
            Return strtext
        End Try
    End Function
End Class
