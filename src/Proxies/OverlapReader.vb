''' <summary>
''' Reads MorphMeshMinEdgeLength from the given DocumentSettings; OverlapWriter sets this same
''' property.
''' </summary>
Friend NotInheritable Class OverlapReader
    Friend Shared Function Read(s As DocumentSettings) As Double
        Return s.MorphMeshMinEdgeLength
    End Function
End Class
