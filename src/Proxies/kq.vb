''' <summary>
''' Stores the given Integer in the settings' MorphMeshMinEdgeLength, with no range check.
''' </summary>
Friend NotInheritable Class kq
    Friend Shared Sub tsh(s As DocumentSettings, value As Integer)
        s.MorphMeshMinEdgeLength = value
    End Sub
End Class
