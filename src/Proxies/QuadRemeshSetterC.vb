''' <summary>
''' Sets GuideCurveInfluence on quad remesh parameters as an Integer.
''' </summary>
Friend NotInheritable Class QuadRemeshSetterC
    Friend Shared Sub SetValue(parameters As Rhino.Geometry.QuadRemeshParameters, value As Integer)
        parameters.GuideCurveInfluence = value
    End Sub
End Class
