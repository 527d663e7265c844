' Hidden lookups: FrmSPK.NotesFilmDieAndGrids.vb names its tool and cell keys, texts, SQL pieces, flags and connection
' values only by hex names and numbers. They are read by name from the program's resources, the way
' My.Resources does; none of them is shipped here, so each text reads as Nothing and each flag as False.
Namespace Global.A
    Friend Class c2c7cb5e59cd594d7633cec20bafaec17
        Friend Shared Function cd0e51ab3771e33db816f21d20ea8fceb(ByVal n As Integer) As String
            Return Global.WELTEVIK.My.Resources.ResourceManager.GetString("cd0e51ab3771e33db816f21d20ea8fceb" & n)
        End Function
    End Class

    Friend Class c9450aa9672b505d8292388df13a4b576
        Friend Shared Function cbe55709bfe1130adde3c11a816f56017(ByVal n As Integer) As String
            Return Global.WELTEVIK.My.Resources.ResourceManager.GetString("cbe55709bfe1130adde3c11a816f56017" & n)
        End Function
    End Class

    Friend Class c12ff561f890d95a9067769bec9cede66
        Private Shared Function Find(ByVal name As String) As String
            Return Global.WELTEVIK.My.Resources.ResourceManager.GetString(name)
        End Function

        Private Shared Function Flag(ByVal name As String) As Boolean
            Dim o As Object = Global.WELTEVIK.My.Resources.ResourceManager.GetObject(name)
            If o Is Nothing Then Return False
            Return CBool(o)
        End Function

        Friend Shared ReadOnly Property c9d24dede82977e56c69fd6c20ec15d39 As Boolean = Flag("c9d24dede82977e56c69fd6c20ec15d39")
        Friend Shared ReadOnly Property c2758686951b2217af561c9714df43ca2 As Boolean = Flag("c2758686951b2217af561c9714df43ca2")
        Friend Shared ReadOnly Property c5ee3b6d197805ec0ac7f2ef8a8e0bcba As Boolean = Flag("c5ee3b6d197805ec0ac7f2ef8a8e0bcba")
        Friend Shared ReadOnly Property ca8cebc9256a0f7d5c71b8b48fae2687c As String = Find("ca8cebc9256a0f7d5c71b8b48fae2687c")
        Friend Shared ReadOnly Property c6de97ebeba6045863b9a2e2da7792eec As String = Find("c6de97ebeba6045863b9a2e2da7792eec")
        Friend Shared ReadOnly Property c885c3a0429f884f85cecdb3f81426855 As String = Find("c885c3a0429f884f85cecdb3f81426855")
        Friend Shared ReadOnly Property ca50c0767423bb379f0f5ff5d37377180 As String = Find("ca50c0767423bb379f0f5ff5d37377180")
        Friend Shared ReadOnly Property cf286f5b995f2c58d7230bddaf1e0971e As String = Find("cf286f5b995f2c58d7230bddaf1e0971e")
    End Class
End Namespace
