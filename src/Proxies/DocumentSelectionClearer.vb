''' <summary>
''' Deselects all objects in the table and returns the count that UnselectAll reports as changed.
''' </summary>
Friend NotInheritable Class DocumentSelectionClearer
    Friend Shared Function wdq(objects As Rhino.DocObjects.Tables.ObjectTable) As Integer
        Return objects.UnselectAll()
    End Function
End Class
