''' <summary>
''' Apply sets the dimension style's TextGap to the given value.
''' </summary>
Friend NotInheritable Class DimStyleSetterF
    Friend Shared Sub Apply(style As Rhino.DocObjects.DimensionStyle, value As Double)
        style.TextGap = value
    End Sub
End Class
