''' <summary>
''' Returns the insert's TopOutline NURBS curve, which TopOutlineWriter sets.
''' </summary>
Friend NotInheritable Class TopOutlineReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopOutline
    End Function
End Class
