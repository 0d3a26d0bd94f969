' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.DocObjects.Tables: the objects of a layer, found by its name (Morph's layers to morph).
Namespace Rhino.DocObjects.Tables

    Public Partial Class ObjectTable
        ''' <summary>The objects on the layer of that name; none when no layer has it.</summary>
        Public Function FindByLayer(layerName As String) As RhinoObject()
            Dim layer As Layer = _doc.Layers.FindName(layerName)
            If layer Is Nothing Then Return New RhinoObject() {}
            Return _objects.Where(Function(o) o.Attributes.LayerIndex = layer.Index).ToArray()
        End Function
    End Class

End Namespace
