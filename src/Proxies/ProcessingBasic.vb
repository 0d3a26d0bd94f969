''' <summary>
''' Reports whether the given layer is locked, the same check PrimaryFlagReader makes.
''' </summary>
Friend NotInheritable Class ProcessingBasic
    Friend Shared Function IsProcessingDocument(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsLocked
    End Function
End Class
