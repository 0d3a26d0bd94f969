''' <summary>
''' Seven shared members that each return the Z component of the vector, including GetAngle and
''' GetY. For example, (2.5, -1, 4) gives 4 from every member.
''' </summary>
Friend NotInheritable Class VectorAxisClassifierC
    Friend Shared Function uuj(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Z
    End Function
    Friend Shared Function GetComponent(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Z
    End Function
    Friend Shared Function GetValue(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Z
    End Function
    Friend Shared Function GetZ(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Z
    End Function
    Friend Shared Function Classify(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Z
    End Function
    Friend Shared Function GetAngle(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Z
    End Function
    ''' <summary>
    ''' Returns Z, not Y. Code that needs the Y component has to use VectorAxisClassifierB.
    ''' </summary>
    Friend Shared Function GetY(vector As Rhino.Geometry.Vector3d) As Double
        Return vector.Z
    End Function
End Class
