''' <summary>
''' Returns the point chosen by the last GetPoint.Get call, such as the one in PointGetter.Invoke.
''' </summary>
Friend NotInheritable Class PickedPointReader
    Friend Shared Function Invoke(g As Rhino.Input.Custom.GetPoint) As Rhino.Geometry.Point3d
        Return g.Point()
    End Function
End Class
