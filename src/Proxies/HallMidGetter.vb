''' <summary>
''' Returns the Insert's HallMid curve; HallMidSetter writes this same property.
''' </summary>
Friend NotInheritable Class HallMidGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HallMid
    End Function
End Class
