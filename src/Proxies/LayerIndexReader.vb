''' <summary>
''' GetIndex returns a Layer's own table Index. Read returns the LayerIndex stored on an object's
''' attributes.
''' </summary>
Friend NotInheritable Class LayerIndexReader
    Friend Shared Function GetIndex(layer As Rhino.DocObjects.Layer) As Integer
        Return layer.Index
    End Function
    Friend Shared Function Read(attributes As Rhino.DocObjects.ObjectAttributes) As Integer
        Return attributes.LayerIndex
    End Function
End Class
