''' <summary>
''' Four shared members that each return Vector3d.Subtract(a, b), the difference a minus b. Argument
''' order matters, because swapping the arguments reverses the result. For example, a=(3,4,0) and
''' b=(1,1,0) give (2,3,0), while the swapped call gives (-2,-3,0).
''' </summary>
Friend NotInheritable Class VectorBuilder
    Friend Shared Function Build(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.Subtract(a, b)
    End Function
    Friend Shared Function Subtract(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.Subtract(a, b)
    End Function
    Friend Shared Function Create(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.Subtract(a, b)
    End Function
    Friend Shared Function Combine(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.Subtract(a, b)
    End Function
End Class
