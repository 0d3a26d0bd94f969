''' <summary>
''' Both functions return Path.GetDirectoryName(path), the folder part, so jobs\left\shoe.3dm gives
''' jobs\left.
''' </summary>
Friend NotInheritable Class CaptionReader
    Friend Shared Function GetCaption(path As String) As String
        Return System.IO.Path.GetDirectoryName(path)
    End Function
    Friend Shared Function Read(ByVal path As String) As String
        Return System.IO.Path.GetDirectoryName(path)
    End Function
End Class
