''' <summary>
''' Replaces the Insert's LateralCurve with the given NurbsCurve.
''' </summary>
Friend NotInheritable Class LateralCurveSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.LateralCurve = value
    End Sub
End Class
