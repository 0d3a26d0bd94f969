''' <summary>
''' Looks up a linetype by name in the given table and returns the table's result unchanged.
''' </summary>
Friend NotInheritable Class LinetypeFinder
    Friend Shared Function FindName(linetypes As Rhino.DocObjects.Tables.LinetypeTable, name As String) As Rhino.DocObjects.Linetype
        Return linetypes.FindName(name)
    End Function
End Class
