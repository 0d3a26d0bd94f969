''' <summary>
''' IsAvailable is True only when a file exists at path. File.Exists returns False for null or
''' invalid paths instead of throwing.
''' </summary>
Friend NotInheritable Class FeatureCheck
    Friend Shared Function IsAvailable(path As String) As Boolean
        Return System.IO.File.Exists(path)
    End Function
End Class
