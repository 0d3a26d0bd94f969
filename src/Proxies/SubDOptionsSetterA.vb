''' <summary>
''' Writes the value into the creation options' InterpolateMeshVertices flag.
''' </summary>
Friend NotInheritable Class SubDOptionsSetterA
    Friend Shared Sub SetValue(options As Rhino.Geometry.SubDCreationOptions, value As Boolean)
        options.InterpolateMeshVertices = value
    End Sub
End Class
