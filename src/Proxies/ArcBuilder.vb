''' <summary>
''' Converts a Rhino Arc into a NURBS curve that traces the same arc, using Arc.ToNurbsCurve.
''' </summary>
Friend NotInheritable Class ArcBuilder
    Friend Shared Function ToNurbsCurve(arc As Rhino.Geometry.Arc) As Rhino.Geometry.NurbsCurve
        Return arc.ToNurbsCurve()
    End Function
End Class
