''' <summary>
''' Returns the layer's Index, its position in the document's layer table.
''' </summary>
Friend NotInheritable Class ControlIdReader
    Friend Shared Function GetId(layer As Rhino.DocObjects.Layer) As Integer
        Return layer.Index
    End Function
End Class
