''' <summary>
''' Returns the linetype stored at the given index, using the table's default indexer.
''' </summary>
Friend NotInheritable Class LinetypeItem
    Friend Shared Function GetLinetype(linetypes As Rhino.DocObjects.Tables.LinetypeTable, index As Integer) As Rhino.DocObjects.Linetype
        Return linetypes(index)
    End Function
End Class
