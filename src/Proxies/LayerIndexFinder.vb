''' <summary>
''' Returns the named view's index by name, for LayerApplierA or LayerApplierB.
''' </summary>
Friend NotInheritable Class LayerIndexFinder
    Friend Shared Function Find(views As Rhino.DocObjects.Tables.NamedViewTable, name As String) As Integer
        Return views.FindByName(name)
    End Function
End Class
