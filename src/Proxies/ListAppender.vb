''' <summary>
''' Add, uql and Invoke are interchangeable. Each appends the point to the end of the list, so the
''' points keep the order of the calls.
''' </summary>
Friend NotInheritable Class ListAppender
    Friend Shared Sub Add(list As List(Of Rhino.Geometry.Point3d), point As Rhino.Geometry.Point3d)
        list.Add(point)
    End Sub
    Friend Shared Sub uql(list As List(Of Rhino.Geometry.Point3d), point As Rhino.Geometry.Point3d)
        list.Add(point)
    End Sub
    Friend Shared Sub Invoke(list As List(Of Rhino.Geometry.Point3d), point As Rhino.Geometry.Point3d)
        list.Add(point)
    End Sub
End Class
