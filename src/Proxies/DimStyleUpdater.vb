''' <summary>
''' Writes the edited style into the table entry for styleId and returns whether that succeeded;
''' quiet suppresses message boxes.
''' </summary>
Friend NotInheritable Class DimStyleUpdater
    Friend Shared Function Update(styles As Rhino.DocObjects.Tables.DimStyleTable, style As Rhino.DocObjects.DimensionStyle, styleId As Guid, quiet As Boolean) As Boolean
        Return styles.Modify(style, styleId, quiet)
    End Function
End Class
