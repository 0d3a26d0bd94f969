Friend NotInheritable Class LayerIndexFinder
    Friend Shared Function Find(layers As Rhino.DocObjects.Tables.LayerTable, name As String) As Integer
        Return layers.Find(name, True)
    End Function
End Class
