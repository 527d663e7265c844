' Hidden lookup: FrmSupplier's save (FrmSupplier.SaveAndRowPick.vb) names its texts, SQL fragments and messages
' only by number. They are read by name from the program's resources, the way My.Resources does;
' none of them is shipped here, so each reads as Nothing.
Friend Class Bahasa
    Friend Shared Function cbe55709bfe1130adde3c11a816f56017(ByVal n As Integer) As String
        Return My.Resources.ResourceManager.GetString("cbe55709bfe1130adde3c11a816f56017" & n)
    End Function
End Class
