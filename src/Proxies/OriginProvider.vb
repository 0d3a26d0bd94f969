''' <summary>
''' Supplies the world origin point, Point3d.Origin, under five interchangeable method names.
''' </summary>
Friend NotInheritable Class OriginProvider
    ''' <summary>
    ''' All five members return the same value, so callers may switch between them without any
    ''' change in result.
    ''' </summary>
    Friend Shared Function [Get]() As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Origin
    End Function
    Friend Shared Function GetOrigin() As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Origin
    End Function
    Friend Shared Function Invoke() As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Origin
    End Function
    Friend Shared Function tom() As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Origin
    End Function
    Friend Shared Function Origin() As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Point3d.Origin
    End Function
End Class
