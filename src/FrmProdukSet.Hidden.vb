' Hidden lookups: FrmProdukSet's item list (FrmProdukSet.ItemList.vb) names its column indexes, defaults,
' tool keys and prompt texts only by number. They are read by name from the program's resources,
' the way My.Resources does; none of them is shipped here, so each reads as 0 or Nothing.
Friend Class Angka
    Friend Shared Function Ambil(ByVal n As Integer) As Integer
        Return CInt(Val(My.Resources.ResourceManager.GetString("Angka" & n)))
    End Function
End Class

Friend Class Teks
    Friend Shared Function Ambil(ByVal n As Integer) As String
        Return My.Resources.ResourceManager.GetString("Teks" & n)
    End Function
End Class
