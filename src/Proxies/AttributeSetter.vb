''' <summary>
''' Sets the layer table index on the object attributes, the value that AttributeLayerIndex reads
''' back.
''' </summary>
Friend NotInheritable Class AttributeSetter
    Friend Shared Sub SetLayerIndex(attributes As Rhino.DocObjects.ObjectAttributes, layerIndex As Integer)
        attributes.LayerIndex = layerIndex
    End Sub
End Class
