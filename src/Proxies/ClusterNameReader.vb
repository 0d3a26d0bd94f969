''' <summary>
''' Returns the settings' ObjectBeingEditedParent; ClusterNameWriter sets the same string.
''' </summary>
Friend NotInheritable Class ClusterNameReader
    Friend Shared Function GetName(s As DocumentSettings) As String
        Return s.ObjectBeingEditedParent
    End Function
End Class
