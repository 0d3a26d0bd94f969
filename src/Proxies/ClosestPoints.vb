''' <summary>
''' Finds the closest pair of points between two curves and returns them through pointA and pointB;
''' the Boolean reports success.
''' </summary>
Friend NotInheritable Class ClosestPoints
    Friend Shared Function Find(curveA As Rhino.Geometry.Curve, curveB As Rhino.Geometry.Curve, ByRef pointA As Rhino.Geometry.Point3d, ByRef pointB As Rhino.Geometry.Point3d) As Boolean
        Return curveA.ClosestPoints(curveB, pointA, pointB)
    End Function
End Class
