''' <summary>
''' Returns the Insert's HContactCS NurbsCurve, as stored, with no copy made here.
''' </summary>
Friend NotInheritable Class SectionCurveSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HContactCS
    End Function
End Class
