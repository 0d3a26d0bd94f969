Friend NotInheritable Class SubDOptionSetter
    Friend Shared Sub SetInteriorCreases(options As Rhino.Geometry.SubDCreationOptions, value As Boolean)
        options.InteriorCreaseTest = If(value, Rhino.Geometry.SubDCreationOptions.InteriorCreaseOption.AtMeshDoubleEdge, Rhino.Geometry.SubDCreationOptions.InteriorCreaseOption.None)
    End Sub
End Class
