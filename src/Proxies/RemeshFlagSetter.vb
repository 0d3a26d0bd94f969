''' <summary>
''' Sets AdaptiveQuadCount, with the same effect as RemeshAdaptiveSetter.SetValue under another
''' name.
''' </summary>
Friend NotInheritable Class RemeshFlagSetter
    Friend Shared Sub Invoke(parameters As Rhino.Geometry.QuadRemeshParameters, value As Boolean)
        parameters.AdaptiveQuadCount = value
    End Sub
End Class
