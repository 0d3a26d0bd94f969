''' <summary>
''' Three members, each returning the vector's Euclidean length, the square root of X²+Y²+Z². For
''' example, (3,4,0) gives 5.
''' </summary>
Friend NotInheritable Class VectorLength
    Friend Shared Function [Get](ByVal vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Length
    End Function
    Friend Shared Function Invoke(ByVal vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Length
    End Function
    Friend Shared Function GetLength(v As Rhino.Geometry.Vector3d) As Double
        Return v.Length
    End Function
End Class
