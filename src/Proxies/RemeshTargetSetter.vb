''' <summary>
''' Sets TargetQuadCount, and the Integer matches the type that RemeshTargetReader returns from
''' QuadMeshCount.
''' </summary>
Friend NotInheritable Class RemeshTargetSetter
    Friend Shared Sub SetValue(parameters As Rhino.Geometry.QuadRemeshParameters, value As Integer)
        parameters.TargetQuadCount = value
    End Sub
End Class
