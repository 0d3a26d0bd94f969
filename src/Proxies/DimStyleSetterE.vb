''' <summary>
''' Apply sets the dimension style's ExtensionLineOffset to the given value.
''' </summary>
Friend NotInheritable Class DimStyleSetterE
    Friend Shared Sub Apply(style As Rhino.DocObjects.DimensionStyle, value As Double)
        style.ExtensionLineOffset = value
    End Sub
End Class
