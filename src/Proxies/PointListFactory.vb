''' <summary>
''' Creates a new, empty List of Point3d; Create, uqh and Invoke are identical, and each call
''' returns a separate list, so filling one never affects another.
''' </summary>
Friend NotInheritable Class PointListFactory
    Friend Shared Function Create() As List(Of Rhino.Geometry.Point3d)
        Return New List(Of Rhino.Geometry.Point3d)()
    End Function
    Friend Shared Function uqh() As List(Of Rhino.Geometry.Point3d)
        Return New List(Of Rhino.Geometry.Point3d)()
    End Function
    Friend Shared Function Invoke() As List(Of Rhino.Geometry.Point3d)
        Return New List(Of Rhino.Geometry.Point3d)()
    End Function
End Class
