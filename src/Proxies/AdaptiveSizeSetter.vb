''' <summary>
''' SetAdaptive writes the given Boolean into AdaptiveQuadCount on the supplied
''' QuadRemeshParameters.
''' </summary>
Friend NotInheritable Class AdaptiveSizeSetter
    Friend Shared Sub SetAdaptive(parameters As Rhino.Geometry.QuadRemeshParameters, value As Boolean)
        parameters.AdaptiveQuadCount = value
    End Sub
End Class
