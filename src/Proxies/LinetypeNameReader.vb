''' <summary>
''' Returns the Name property of the given linetype.
''' </summary>
Friend NotInheritable Class LinetypeNameReader
    Friend Shared Function GetName(linetype As Rhino.DocObjects.Linetype) As String
        Return linetype.Name
    End Function
End Class
