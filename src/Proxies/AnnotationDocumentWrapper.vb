''' <summary>
''' Five interchangeable functions, agxq included, each return the Current dimension style of a
''' DimStyleTable, such as the one AnnotationDocumentFactory returns, so chaining the two classes
''' yields the document's current style. Nothing is wrapped here, and a Nothing table raises
''' NullReferenceException.
''' </summary>
Friend NotInheritable Class AnnotationDocumentWrapper
    Friend Shared Function Wrap(ByVal styles As Rhino.DocObjects.Tables.DimStyleTable) As Rhino.DocObjects.DimensionStyle
        Return styles.Current
    End Function
    Friend Shared Function GetStyle(ByVal styles As Rhino.DocObjects.Tables.DimStyleTable) As Rhino.DocObjects.DimensionStyle
        Return styles.Current
    End Function
    Friend Shared Function GetDimensionStyle(ByVal styles As Rhino.DocObjects.Tables.DimStyleTable) As Rhino.DocObjects.DimensionStyle
        Return styles.Current
    End Function
    Friend Shared Function agxq(ByVal styles As Rhino.DocObjects.Tables.DimStyleTable) As Rhino.DocObjects.DimensionStyle
        Return styles.Current
    End Function
    Friend Shared Function GetCurrentStyle(ByVal styles As Rhino.DocObjects.Tables.DimStyleTable) As Rhino.DocObjects.DimensionStyle
        Return styles.Current
    End Function
End Class
