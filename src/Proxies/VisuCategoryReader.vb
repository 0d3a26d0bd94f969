''' <summary>
''' Returns the ObjectBeingEditedParent string held in the document settings.
''' </summary>
Friend NotInheritable Class VisuCategoryReader
    Friend Shared Function GetCategory(s As DocumentSettings) As String
        Return s.ObjectBeingEditedParent
    End Function
End Class
