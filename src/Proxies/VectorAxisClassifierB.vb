''' <summary>
''' Seven shared members that each return the Y component of the given vector unchanged, whatever
''' their names say. None of them classifies or transforms anything. For example, (2.5, -1, 4) gives
''' -1 from every member.
''' </summary>
Friend NotInheritable Class VectorAxisClassifierB
    Friend Shared Function GetComponent(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Y
    End Function
    Friend Shared Function [Get](vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Y
    End Function
    Friend Shared Function Y(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Y
    End Function
    Friend Shared Function vpe(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Y
    End Function
    Friend Shared Function Classify(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Y
    End Function
    Friend Shared Function GetY(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Y
    End Function
    Friend Shared Function GetValue(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Y
    End Function
End Class
