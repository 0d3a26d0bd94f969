''' <summary>
''' Stores an AngularDimension in the Last's DToeWallCurveExitAngleHl, which AngleDimensionReader
''' returns.
''' </summary>
Friend NotInheritable Class AngleDimensionSetter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DToeWallCurveExitAngleHl = value
    End Sub
End Class
