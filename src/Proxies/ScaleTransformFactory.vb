''' <summary>
''' Scales uniformly about anchor; a scaleFactor of 0.5 moves any point halfway toward the anchor.
''' </summary>
Friend NotInheritable Class ScaleTransformFactory
    Friend Shared Function Scale(anchor As Rhino.Geometry.Point3d, scaleFactor As Double) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Scale(anchor, scaleFactor)
    End Function
End Class
