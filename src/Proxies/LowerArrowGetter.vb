''' <summary>
''' Returns DHCSmHeight from the Insert, the dimension that LowerArrowSetter stores.
''' </summary>
Friend NotInheritable Class LowerArrowGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSmHeight
    End Function
End Class
