''' <summary>
''' Sets AdaptiveSize on the QuadRemeshParameters instance passed in.
''' </summary>
Friend NotInheritable Class RemeshSizeSetter
    Friend Shared Sub Invoke(parameters As Rhino.Geometry.QuadRemeshParameters, value As Double)
        parameters.AdaptiveSize = value
    End Sub
End Class
