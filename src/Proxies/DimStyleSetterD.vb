''' <summary>
''' Apply sets the dimension style's ExtensionLineExtension to the given value.
''' </summary>
Friend NotInheritable Class DimStyleSetterD
    Friend Shared Sub Apply(style As Rhino.DocObjects.DimensionStyle, value As Double)
        style.ExtensionLineExtension = value
    End Sub
End Class
