''' <summary>
''' Returns the Last's CIG NurbsCurve, the property that SectionCurveWriter5 assigns.
''' </summary>
Friend NotInheritable Class SectionCurveReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIG
    End Function
End Class
