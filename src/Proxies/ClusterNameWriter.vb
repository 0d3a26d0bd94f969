''' <summary>
''' Sets the settings' ObjectBeingEditedParent, the string ClusterNameReader returns.
''' </summary>
Friend NotInheritable Class ClusterNameWriter
    Friend Shared Sub SetName(s As DocumentSettings, name As String)
        s.ObjectBeingEditedParent = name
    End Sub
End Class
