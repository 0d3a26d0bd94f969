''' <summary>
''' Sets the quad count that the quad remesh parameters aim for.
''' </summary>
Friend NotInheritable Class TargetQuadCountSetter
    Friend Shared Sub Invoke(parameters As Rhino.Geometry.QuadRemeshParameters, count As Integer)
        parameters.TargetQuadCount = count
    End Sub
End Class
