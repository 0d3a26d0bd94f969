''' <summary>
''' Scales uniformly about center; for example, factor 2 with center (1,1,1) sends the point (2,1,1)
''' to (3,1,1).
''' </summary>
Friend NotInheritable Class ScaleFactory
    Friend Shared Function Create(factor As Double, center As Rhino.Geometry.Point3d) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Scale(center, factor)
    End Function
End Class
