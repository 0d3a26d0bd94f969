''' <summary>
''' Returns the NurbsCurve held in a Last's CW2Gmdsi field, read directly.
''' </summary>
Friend NotInheritable Class SourceCurveHolder
    Friend Shared Function GetSourceCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CW2Gmdsi
    End Function
End Class
