' Hidden lookup: the loader of A.StringTable's hidden resource. No hidden resource is shipped here,
' so it loads nothing.
Namespace Global.A
    Friend Class cc329cd33711030537e62c7f8e6b49c34
        Friend Shared Function c3ac90a38747fa1c12c3604ac4194addc(ByVal key As Long, ByVal stream As System.IO.Stream) As Byte()
            Return New Byte() {}
        End Function
    End Class
End Namespace
