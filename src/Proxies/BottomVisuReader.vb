Friend NotInheritable Class BottomVisuReader
    ''' <summary>
    ''' Calls ApplySupportLayers on the document and hands back its result typed as Object.
    ''' </summary>
    Friend Shared Function GetVisu(o As Bottom, doc As Rhino.RhinoDoc) As Object
        Return o.ApplySupportLayers(doc)
    End Function
End Class
