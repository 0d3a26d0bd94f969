''' <summary>
''' Returns the Last's CLbcxz NURBS curve field without changing it.
''' </summary>
Friend NotInheritable Class NewOuterCurveReader
    Friend Shared Function GetOuterCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLbcxz
    End Function
End Class
