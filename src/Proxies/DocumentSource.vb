''' <summary>
''' Return the A2CS NURBS curve of an Insert; GetCurve, [Get] and GetValue all read that one
''' property.
''' </summary>
Friend NotInheritable Class DocumentSource
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A2CS
    End Function
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A2CS
    End Function
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A2CS
    End Function
End Class
