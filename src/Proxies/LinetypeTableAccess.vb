''' <summary>
''' Returns the document's linetype table, which is the table the other Linetype helpers take.
''' </summary>
Friend NotInheritable Class LinetypeTableAccess
    Friend Shared Function GetLinetypes(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.LinetypeTable
        Return doc.Linetypes
    End Function
End Class
