''' <summary>
''' Returns an Insert's HProfileCS as a NurbsCurve.
''' </summary>
Friend NotInheritable Class OutlineCurveSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HProfileCS
    End Function
End Class
