''' <summary>
''' Returns the Insert's LateralCurve; LateralCurveSetter writes the same property.
''' </summary>
Friend NotInheritable Class LateralCurveGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.LateralCurve
    End Function
End Class
