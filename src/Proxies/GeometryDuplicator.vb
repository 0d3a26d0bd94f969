''' <summary>
''' Hands back whatever the geometry's own Duplicate method returns, with nothing added.
''' </summary>
Friend NotInheritable Class GeometryDuplicator
    Friend Shared Function Duplicate(geometry As Rhino.Geometry.GeometryBase) As Rhino.Geometry.GeometryBase
        Return geometry.Duplicate()
    End Function
End Class
