Imports WELTEVIK
Namespace Global.A
Friend Class StringTable
    Friend Shared ReadOnly Data() As Byte
    Shared Sub New()
      If Data Is Nothing Then
            Dim resourceName As String = "S1BHJA=="
            Dim nameBytes() As Byte = System.Convert.FromBase64String(resourceName)
            resourceName = System.Text.Encoding.UTF8.GetString(nameBytes, 0, nameBytes.Length)
            Dim resourceStream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)
            Data = cc329cd33711030537e62c7f8e6b49c34.c3ac90a38747fa1c12c3604ac4194addc(97L, resourceStream)
        End If
    End Sub
    Friend Shared Function GetString(ByVal index As Integer) As String
        Dim length As Integer = 0
        ' The first byte's top bits give the prefix size: 0x in one byte (0-127), 10 in two bytes
        ' (14 bits), 11 in four bytes (30 bits).
        If (Data(index) And &H80) = 0 Then
            length = Data(index)
            index += 1
        ElseIf (Data(index) And &H40) = 0 Then
            ' For example, bytes &H81 &H02 give (1 << 8) Or 2 = 258.
            length = (Data(index) And &H7F) << 8
            length = length Or Data(index + 1)
            index += 2
        Else
            length = (Data(index) And &H3F) << 24
            length = length Or CInt(Data(index + 1)) << 16
            length = length Or CInt(Data(index + 2)) << 8
            length = length Or Data(index + 3)
            index += 4
        End If
        If length < 1 Then
            Return String.Empty
        Else
            ' The length counts bytes of UTF-16 text, two per character.
            Dim text As String = System.Text.Encoding.Unicode.GetString(Data, index, length)
            Return String.Intern(text)
        End If
    End Function

End Class
End Namespace
