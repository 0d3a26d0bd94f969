''' <summary>
''' Returns a separate copy of the geometry, made by its Duplicate method.
''' </summary>
Friend NotInheritable Class pg
    Friend Shared Function ubh(geometry As Rhino.Geometry.GeometryBase) As Rhino.Geometry.GeometryBase
        Return geometry.Duplicate()
    End Function
End Class
