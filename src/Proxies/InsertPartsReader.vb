Friend NotInheritable Class InsertPartsReader
    ' The insert's parts: the breps that Insert.AddDocumentObjects's add step puts beside the body, each named by
    ' a prefix and its index with its id kept in InsertBodyModifiersIDs, as MakeOrthotic names its
    ' parts.
    Friend Shared Function GetParts(o As Insert) As System.Collections.Generic.List(Of Rhino.Geometry.Brep)
        Return o.InsertBodyModifiers
    End Function
End Class
