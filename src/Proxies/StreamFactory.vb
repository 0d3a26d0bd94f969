Friend NotInheritable Class StreamFactory
    Friend Shared Function Open(ByVal dialog As SaveFileDialog) As System.IO.Stream
        Return dialog.OpenFile()
    End Function
End Class
