''' <summary>
''' Stores an AngularDimension into DToeWallCurveExitAngleHm on a Last.
''' </summary>
Friend NotInheritable Class TextBuilderB
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DToeWallCurveExitAngleHm = value
    End Sub
End Class
