''' <summary>
''' Returns the BottomCurve of an Insert, typed as a general Curve.
''' </summary>
Friend NotInheritable Class BottomCurveSource
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.BottomCurve
    End Function
End Class
