''' <summary>
''' Assigns the name to the given Layer object's Name property.
''' </summary>
Friend NotInheritable Class LayerNameSetter
    Friend Shared Sub SetName(layer As Rhino.DocObjects.Layer, name As String)
        layer.Name = name
    End Sub
End Class
