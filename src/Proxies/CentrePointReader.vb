''' <summary>
''' Returns the insert's BasePoint; Point3d is a structure, so callers get a copy.
''' </summary>
Friend NotInheritable Class CentrePointReader
    Friend Shared Function GetPoint(o As Insert) As Rhino.Geometry.Point3d
        Return o.BasePoint
    End Function
End Class
