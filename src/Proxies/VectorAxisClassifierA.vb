''' <summary>
''' Seven shared members that each return the X component of the given vector unchanged, whatever
''' their names say. None of them classifies or transforms anything. For example, (2.5, -1, 4) gives
''' 2.5 from every member.
''' </summary>
Friend NotInheritable Class VectorAxisClassifierA
    Friend Shared Function [Get](vector As Rhino.Geometry.Vector3d) As Double
        Return vector.X
    End Function
    Friend Shared Function X(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.X
    End Function
    Friend Shared Function vpc(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.X
    End Function
    Friend Shared Function Classify(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.X
    End Function
    Friend Shared Function GetComponent(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.X
    End Function
    Friend Shared Function GetValue(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.X
    End Function
    Friend Shared Function GetX(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.X
    End Function
End Class
