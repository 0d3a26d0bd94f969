''' <summary>
''' Scales each vector component by factor; for example, 2 and (1,0,3) give (2,0,6).
''' </summary>
Friend NotInheritable Class ScalarVectorMultiplier
    Friend Shared Function Multiply(factor As Double, vector As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return factor * vector
    End Function
End Class
