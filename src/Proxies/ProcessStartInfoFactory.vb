''' <summary>
''' Creates a ProcessStartInfo whose FileName is the given path, ready for ProcessLauncher.Start.
''' </summary>
Friend NotInheritable Class ProcessStartInfoFactory
    Friend Shared Function Create(ByVal path As String) As ProcessStartInfo
        Return New ProcessStartInfo(path)
    End Function
End Class
