''' <summary>
''' Returns the number of elements in a list. The generic Invoke works for any element type, while
''' the Count overloads cover Point3d and Double lists.
''' </summary>
Friend NotInheritable Class ListCounter
    Friend Shared Function Count(list As List(Of Rhino.Geometry.Point3d)) As Integer
        Return list.Count
    End Function
    Friend Shared Function Invoke(Of T)(list As List(Of T)) As Integer
        Return list.Count
    End Function
    Friend Shared Function Count(list As List(Of Double)) As Integer
        Return list.Count
    End Function
End Class
