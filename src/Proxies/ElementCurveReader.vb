''' <summary>
''' Returns the TopEdge NURBS curve of an Insert, unchanged.
''' </summary>
Friend NotInheritable Class ElementCurveReader
    Friend Shared Function uaf(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopEdge
    End Function
End Class
