''' <summary>
''' Apply sets the dimension style's LeaderArrowLength to the given value.
''' </summary>
Friend NotInheritable Class DimStyleSetterC
    Friend Shared Sub Apply(style As Rhino.DocObjects.DimensionStyle, value As Double)
        style.LeaderArrowLength = value
    End Sub
End Class
