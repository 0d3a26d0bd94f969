''' <summary>
''' Apply sets the dimension style's TextHeight to the given value.
''' </summary>
Friend NotInheritable Class DimStyleSetterA
    Friend Shared Sub Apply(style As Rhino.DocObjects.DimensionStyle, value As Double)
        style.TextHeight = value
    End Sub
End Class
