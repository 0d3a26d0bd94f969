''' <summary>
''' Sets AdaptiveQuadCount on quad remesh parameters to the given flag.
''' </summary>
Friend NotInheritable Class QuadRemeshSetterB
    Friend Shared Sub SetValue(parameters As Rhino.Geometry.QuadRemeshParameters, value As Boolean)
        parameters.AdaptiveQuadCount = value
    End Sub
End Class
