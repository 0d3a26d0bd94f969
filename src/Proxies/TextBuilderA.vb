''' <summary>
''' Stores an AngularDimension into DToeWallCurveExitAngleVm; TextLayerResolverA reads it back.
''' </summary>
Friend NotInheritable Class TextBuilderA
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DToeWallCurveExitAngleVm = value
    End Sub
End Class
