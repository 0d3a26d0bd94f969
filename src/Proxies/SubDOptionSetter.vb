''' <summary>
''' Sets the InterpolateMeshVertices flag on SubD creation options. SetInteriorCreases and SetValue
''' write that same property.
''' </summary>
Friend NotInheritable Class SubDOptionSetter
    Friend Shared Sub SetInteriorCreases(options As Rhino.Geometry.SubDCreationOptions, value As Boolean)
        options.InterpolateMeshVertices = value
    End Sub
    Friend Shared Sub SetValue(options As Rhino.Geometry.SubDCreationOptions, value As Boolean)
        options.InterpolateMeshVertices = value
    End Sub
End Class
