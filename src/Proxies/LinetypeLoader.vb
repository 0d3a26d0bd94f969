''' <summary>
''' Loads Rhino's default linetypes into the table and returns the Integer that the table call
''' reports.
''' </summary>
Friend NotInheritable Class LinetypeLoader
    Friend Shared Function LoadDefaults(linetypes As Rhino.DocObjects.Tables.LinetypeTable) As Integer
        Return linetypes.LoadDefaultLinetypes()
    End Function
End Class
