''' <summary>
''' Sets InterpolateMeshVertices on SubD creation options to the given flag.
''' </summary>
Friend NotInheritable Class CreaseOptionFlagSetter
    Friend Shared Sub Invoke(options As Rhino.Geometry.SubDCreationOptions, value As Boolean)
        options.InterpolateMeshVertices = value
    End Sub
End Class
