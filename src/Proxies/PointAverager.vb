''' <summary>
''' Averages two points componentwise: (0,0,0) and (2,4,6) give (1,2,3); Average and Midpoint
''' compute identically.
''' </summary>
Friend NotInheritable Class PointAverager
    Friend Shared Function Average(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return (a + b) / 2
    End Function
    Friend Shared Function Midpoint(a As Rhino.Geometry.Point3d, b As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return (a + b) / 2
    End Function
End Class
