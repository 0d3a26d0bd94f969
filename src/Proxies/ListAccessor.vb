''' <summary>
''' Returns the point at index. List indexing throws ArgumentOutOfRangeException for any index
''' outside 0 to Count-1.
''' </summary>
Friend NotInheritable Class ListAccessor
    Friend Shared Function Item(list As List(Of Rhino.Geometry.Point3d), index As Integer) As Rhino.Geometry.Point3d
        Return list(index)
    End Function
End Class
