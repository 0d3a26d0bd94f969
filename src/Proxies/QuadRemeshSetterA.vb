''' <summary>
''' Sets TargetEdgeLength on quad remesh parameters as a Double length.
''' </summary>
Friend NotInheritable Class QuadRemeshSetterA
    Friend Shared Sub SetValue(parameters As Rhino.Geometry.QuadRemeshParameters, value As Double)
        parameters.TargetEdgeLength = value
    End Sub
End Class
