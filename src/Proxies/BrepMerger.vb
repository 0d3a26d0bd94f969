Friend NotInheritable Class BrepMerger
    Friend Shared Function Merge(brep As Rhino.Geometry.Brep, tolerance As Double) As Boolean
        Return brep.MergeCoplanarFaces(tolerance)
    End Function
End Class
