''' <summary>
''' Returns the component-wise sum of the two vectors, for example (1,2,3) plus (4,5,6) gives
''' (5,7,9).
''' </summary>
Friend NotInheritable Class VectorAdder
    Friend Shared Function Add(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return a + b
    End Function
End Class
