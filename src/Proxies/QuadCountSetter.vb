''' <summary>
''' Sets TargetQuadCount on quad remesh parameters; it takes effect only if set before QuadRemesher
''' runs.
''' </summary>
Friend NotInheritable Class QuadCountSetter
    Friend Shared Sub SetCount(parameters As Rhino.Geometry.QuadRemeshParameters, value As Integer)
        parameters.TargetQuadCount = value
    End Sub
End Class
