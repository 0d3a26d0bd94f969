''' <summary>
''' Assigns value to MorphMeshMinEdgeLength, the property that OverlapReader.Read returns.
''' </summary>
Friend NotInheritable Class OverlapWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Double)
        s.MorphMeshMinEdgeLength = value
    End Sub
End Class
