Imports WELTEVIK
Namespace Global.A
''' <summary>
''' Shared program-wide fields with no locking, so any code can overwrite them. Before assignment,
''' strings are Nothing, flags False, numbers zero and DateValue1 is DateTime.MinValue, so readers
''' must handle these defaults.
''' </summary>
Module ModGlobal
    Public Text1 As String
    Public Text2 As String
    Public Text3 As String
    Public Text4 As String
    Public Text5 As String
    Public Flag1 As Boolean
    Public Text6 As String
    Public Text7 As String
    Public Text8 As String
    Public Text9 As String
    Public Text10 As String
    Public Text11 As String
    Public Text12 As String
    Public Text13 As String
    Public DateValue1 As DateTime
    Public Flag2 As Boolean
    Public Number1 As Integer
    Public Number2 As Integer
    Public Number3 As Integer
    Public Number4 As Integer
    Public Number5 As Integer
    Public Number6 As Integer
    Public LongNumber1 As Long
    Public Text14 As String
    Public Text15 As String
    Public Text16 As String
    Public Text17 As String
    Public Text18 As String
    Public Text19 As String
    Public Text20 As String
    Public Text21 As String
    Public Text22 As String
    Public Text23 As String
    Public Text24 As String
    Public Text25 As String
    Public Text26 As String
    Public Text27 As String
    Public Text28 As String
    Public Amount1 As Decimal
    Public Amount2 As Decimal
    Public Number7 As Integer
End Module
End Namespace
