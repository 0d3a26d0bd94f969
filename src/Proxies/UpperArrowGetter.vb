''' <summary>
''' Returns the insert's DHCSlHeight linear dimension, which UpperArrowSetter writes.
''' </summary>
Friend NotInheritable Class UpperArrowGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSlHeight
    End Function
End Class
