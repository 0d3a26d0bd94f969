''' <summary>
''' Returns the TProfileCS NurbsCurve stored on the given Insert.
''' </summary>
Friend NotInheritable Class SecondOutlineCurveSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TProfileCS
    End Function
End Class
