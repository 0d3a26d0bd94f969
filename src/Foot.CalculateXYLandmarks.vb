Imports Rhino.Geometry
Partial Public Class Foot
    ''' <summary>
    ''' Stores flat copies of foot landmarks by zeroing Z, which projects each one onto the world XY
    ''' plane.
    ''' </summary>
    Public Sub CalculateXYVersionsOfLandmarks()
        Me.MPJ1Sxy = New Point3d(Me.MPJ1s.X, Me.MPJ1s.Y, 0)
        HeelPosteriorxy = New Point3d(Me.HeelPosterior.X, Me.HeelPosterior.Y, 0)
        ' Unlike the others, this zeroes X instead, which projects the point onto the world YZ
        ' plane.
        Me.MaleolusMedialZY = New Point3d(0, Me.MaleolusMedial.Y, Me.MaleolusMedial.Z)
        Me.Mcxy = New Point3d(Me.Mc.X, Me.Mc.Y, 0)
        Me.MPJ5Sxy = New Point3d(Me.MPJ5s.X, Me.MPJ5s.Y, 0)
        Me.ToeAnteriorxy = New Point3d(Me.ToeAnterior.X, Me.ToeAnterior.Y, 0)
    End Sub
End Class
