''' <summary>
''' Three classes scale a vector by multiplying every component by a scalar. VectorScaler3 takes the
''' factor first, VectorScaler takes the vector first, and VectorScaler2 works in single precision
''' on Vector3f. The product is the same in either order, so the classes differ only in argument
''' order and precision. For example, factor 2 and (1,0,3) give (2,0,6).
''' </summary>
Friend NotInheritable Class VectorScaler3
    Friend Shared Function Scale(factor As Double, vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return factor * vector
    End Function
    Friend Shared Function ubx(factor As Double, vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return factor * vector
    End Function
    Friend Shared Function Multiply(factor As Double, vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return factor * vector
    End Function
    Friend Shared Function Invoke(factor As Double, vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return factor * vector
    End Function
    ''' <summary>
    ''' With a unit direction, the result's length equals the distance. With any other direction, it
    ''' is the distance times the direction's length.
    ''' </summary>
    Friend Shared Function Translation(distance As Double, direction As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return distance * direction
    End Function
End Class
Friend NotInheritable Class VectorScaler
    Friend Shared Function vpa(vector As Rhino.Geometry.Vector3d, factor As Double) As Rhino.Geometry.Vector3d
        Return vector * factor
    End Function
    Friend Shared Function Multiply(vector As Rhino.Geometry.Vector3d, factor As Double) As Rhino.Geometry.Vector3d
        Return vector * factor
    End Function
    Friend Shared Function Scale(vector As Rhino.Geometry.Vector3d, factor As Double) As Rhino.Geometry.Vector3d
        Return vector * factor
    End Function
End Class
Friend NotInheritable Class VectorScaler2
    Friend Shared Function aylx(factor As Single, vector As Rhino.Geometry.Vector3f) As Rhino.Geometry.Vector3f
        Return factor * vector
    End Function
End Class
