''' <summary>
''' Writes the given Boolean into InPlaneEditing on a DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DocumentFlag5Setter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.InPlaneEditing = value
    End Sub
End Class
