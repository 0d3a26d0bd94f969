''' <summary>
''' Each of the four classes returns one NurbsCurve member of an Insert, numbered 1 to 4 in the
''' order MmCS, TCS, TProfileCS and HProfileCS; they share no state and do no conversion.
''' </summary>
Friend NotInheritable Class CurveAccessor1
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MmCS
    End Function
End Class
Friend NotInheritable Class CurveAccessor2
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TCS
    End Function
End Class
Friend NotInheritable Class CurveAccessor3
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TProfileCS
    End Function
End Class
Friend NotInheritable Class CurveAccessor4
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HProfileCS
    End Function
End Class
