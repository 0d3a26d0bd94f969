Imports Rhino.Geometry
Partial Public Class Foot
    Public Sub CalculateXYVersionsOfLandmarks()
        Me.Landmark1XY = New Point3d(Me.Landmark1.X, Me.Landmark1.Y, 0)
        P_S_I_A = New Point3d(Me.PointAtInsertion.X, Me.PointAtInsertion.Y, 0)
        Me.Landmark3YZ = New Point3d(0, Me.Landmark3.Y, Me.Landmark3.Z)
        Me.Landmark4XY = New Point3d(Me.Landmark4.X, Me.Landmark4.Y, 0)
        Me.Landmark5XY = New Point3d(Me.Landmark5.X, Me.Landmark5.Y, 0)
        Me.Landmark6XY = New Point3d(Me.Landmark6.X, Me.Landmark6.Y, 0)
    End Sub
End Class
