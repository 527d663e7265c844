' Hidden lookup: FrmBrowse1's and FrmSJSet's designers name their texts and numbers only by index.
' They are read by name from the program's resources, the way My.Resources does; none of them is
' shipped here, so each text reads as Nothing and each number as 0.
Friend Class Lookup
    Private Shared Function Find(ByVal table As String, ByVal index As Integer) As Object
        Return My.Resources.ResourceManager.GetObject(table & index)
    End Function

    Friend Class StringTable
        Friend Shared Function GetString(ByVal index As Integer) As String
            Return CStr(Find("StringTable", index))
        End Function
    End Class

    Friend Class ValueTable
        Friend Shared Function GetInt32(ByVal index As Integer) As Integer
            Return CInt(Find("ValueTable", index))
        End Function
        Friend Shared Function GetSingle(ByVal index As Integer) As Single
            Return CSng(Find("ValueTable", index))
        End Function
    End Class

    Friend Class Strings
        Friend Shared Function Text(ByVal index As Integer) As String
            Return CStr(Find("Strings", index))
        End Function
    End Class

    Friend Class Numbers
        Friend Shared Function IntValue(ByVal index As Integer) As Integer
            Return CInt(Find("Numbers", index))
        End Function
        Friend Shared Function FloatValue(ByVal index As Integer) As Single
            Return CSng(Find("Numbers", index))
        End Function
    End Class
End Class
