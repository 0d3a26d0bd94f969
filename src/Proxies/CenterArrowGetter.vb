''' <summary>
''' Returns the insert's DHDepth dimension; CenterArrowSetter writes the same property.
''' </summary>
Friend NotInheritable Class CenterArrowGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHDepth
    End Function
End Class
