''' <summary>
''' Returns the Insert's HalluxVertical curve; HalluxVerticalSetter writes this same property.
''' </summary>
Friend NotInheritable Class HalluxVerticalGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HalluxVertical
    End Function
End Class
