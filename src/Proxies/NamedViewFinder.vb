''' <summary>
''' Returns the index of the named view with the given name, for use by the restorers.
''' </summary>
Friend NotInheritable Class NamedViewFinder
    Friend Shared Function Find(views As Rhino.DocObjects.Tables.NamedViewTable, name As String) As Integer
        Return views.FindByName(name)
    End Function
End Class
