''' <summary>
''' Returns the Last's CDpExtended NURBS curve field without changing it.
''' </summary>
Friend NotInheritable Class NewTopCurveReader
    Friend Shared Function GetTopCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CDpExtended
    End Function
End Class
