''' <summary>
''' Returns the linetype's own index within its document's linetype table.
''' </summary>
Friend NotInheritable Class LinetypeIndexReader
    Friend Shared Function GetIndex(linetype As Rhino.DocObjects.Linetype) As Integer
        Return linetype.Index
    End Function
End Class
