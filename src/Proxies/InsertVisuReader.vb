''' <summary>
''' Returns the result of ApplyLayerStates typed as Object; InsertPlacer makes the same call but
''' drops the result.
''' </summary>
Friend NotInheritable Class InsertVisuReader
    Friend Shared Function GetVisu(o As Insert, doc As Rhino.RhinoDoc) As Object
        Return o.ApplyLayerStates(doc)
    End Function
End Class
