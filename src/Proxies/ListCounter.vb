Friend NotInheritable Class ListCounter
    Friend Shared Function Count(list As List(Of Rhino.Geometry.Point3d)) As Integer
        Return list.Count
    End Function
End Class
