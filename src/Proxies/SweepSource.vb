''' <summary>
''' Every method here returns the SpineAnterior curve of an Insert. GetCurve, GetValue, GetSweep,
''' Rail and agmy differ only in name, so any of them may serve as the rail source for a sweep.
''' </summary>
Friend NotInheritable Class SweepSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SpineAnterior
    End Function
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SpineAnterior
    End Function
    Friend Shared Function GetSweep(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SpineAnterior
    End Function
    Friend Shared Function Rail(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SpineAnterior
    End Function
    Friend Shared Function agmy(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SpineAnterior
    End Function
End Class
