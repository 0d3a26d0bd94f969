''' <summary>
''' Returns the Last's CHps NURBS curve field without changing it.
''' </summary>
Friend NotInheritable Class NewBottomCurveReader
    Friend Shared Function GetBottomCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHps
    End Function
End Class
