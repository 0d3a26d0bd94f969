''' <summary>
''' Returns the index in the layer table that these object attributes assign, the value
''' AttributeSetter writes.
''' </summary>
Friend NotInheritable Class AttributeLayerIndex
    Friend Shared Function GetValue(attributes As Rhino.DocObjects.ObjectAttributes) As Integer
        Return attributes.LayerIndex
    End Function
End Class
