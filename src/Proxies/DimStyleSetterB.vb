''' <summary>
''' Apply sets the dimension style's ArrowLength to the given value.
''' </summary>
Friend NotInheritable Class DimStyleSetterB
    Friend Shared Sub Apply(style As Rhino.DocObjects.DimensionStyle, value As Double)
        style.ArrowLength = value
    End Sub
End Class
