''' <summary>
''' Opens the file chosen in the save dialog and returns its stream.
''' </summary>
Friend NotInheritable Class StreamFactory
    Friend Shared Function Open(d As System.Windows.Forms.SaveFileDialog) As System.IO.Stream
        Return d.OpenFile()
    End Function
End Class
