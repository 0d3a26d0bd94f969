''' <summary>
''' Returns the Insert's SubDEdgeLength as stored, with no conversion.
''' </summary>
Friend NotInheritable Class MeshEdgeLengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SubDEdgeLength
    End Function
End Class
