Friend NotInheritable Class SweepSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SpineAnterior
    End Function
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SpineAnterior
    End Function
End Class
