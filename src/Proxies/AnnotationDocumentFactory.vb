''' <summary>
''' Six interchangeable functions, agxo included, each return the document's DimStyles table and
''' create nothing. The table they return is the input that every AnnotationDocumentWrapper method
''' takes, so chaining the two classes reaches the document's current dimension style. Passing
''' Nothing as the document raises NullReferenceException.
''' </summary>
Friend NotInheritable Class AnnotationDocumentFactory
    Friend Shared Function Create(ByVal doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.DimStyleTable
        Return doc.DimStyles
    End Function
    Friend Shared Function FromDoc(ByVal doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.DimStyleTable
        Return doc.DimStyles
    End Function
    Friend Shared Function FromDocument(ByVal doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.DimStyleTable
        Return doc.DimStyles
    End Function
    Friend Shared Function GetFrom(ByVal doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.DimStyleTable
        Return doc.DimStyles
    End Function
    Friend Shared Function agxo(ByVal doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.DimStyleTable
        Return doc.DimStyles
    End Function
    Friend Shared Function GetDimStyles(ByVal doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.DimStyleTable
        Return doc.DimStyles
    End Function
End Class
