''' <summary>
''' Assigns an angular dimension to the last's DToeWallCurveExitAngleVl property.
''' </summary>
Friend NotInheritable Class ValueDimensionWriterB
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DToeWallCurveExitAngleVl = value
    End Sub
End Class
