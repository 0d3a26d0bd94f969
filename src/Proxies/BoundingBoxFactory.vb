''' <summary>
''' Each of the five members calls GetBoundingBox on the geometry with the same accurate flag, so
''' they differ only in name, tmq included. With accurate on, RhinoCommon computes a tight box,
''' which takes longer. With it off, the box may be larger than the geometry but is quicker to get.
''' Callers then read the corners through BoundingBoxMin and BoundingBoxCurveReader.
''' </summary>
Friend NotInheritable Class BoundingBoxFactory
    Friend Shared Function GetBoundingBox(geometry As Rhino.Geometry.GeometryBase, accurate As Boolean) As Rhino.Geometry.BoundingBox
        Return geometry.GetBoundingBox(accurate)
    End Function
    Friend Shared Function Create(geometry As Rhino.Geometry.GeometryBase, accurate As Boolean) As Rhino.Geometry.BoundingBox
        Return geometry.GetBoundingBox(accurate)
    End Function
    Friend Shared Function tmq(geometry As Rhino.Geometry.GeometryBase, accurate As Boolean) As Rhino.Geometry.BoundingBox
        Return geometry.GetBoundingBox(accurate)
    End Function
    Friend Shared Function Invoke(geometry As Rhino.Geometry.GeometryBase, accurate As Boolean) As Rhino.Geometry.BoundingBox
        Return geometry.GetBoundingBox(accurate)
    End Function
    Friend Shared Function GetBounds(geometry As Rhino.Geometry.GeometryBase, accurate As Boolean) As Rhino.Geometry.BoundingBox
        Return geometry.GetBoundingBox(accurate)
    End Function
End Class
