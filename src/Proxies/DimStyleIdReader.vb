''' <summary>
''' Read returns the dimension style's Id, which is the key DimStyleUpdater.Update takes.
''' </summary>
Friend NotInheritable Class DimStyleIdReader
    Friend Shared Function Read(style As Rhino.DocObjects.DimensionStyle) As Guid
        Return style.Id
    End Function
End Class
