''' <summary>
''' Returns the last's CLt NURBS curve exactly as the property gives it.
''' </summary>
Friend NotInheritable Class TopRingReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLt
    End Function
End Class
