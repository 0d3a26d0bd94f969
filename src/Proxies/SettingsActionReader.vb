''' <summary>
''' GetAction returns the document's ObjectBeingEditedParent string, unchanged, to the caller.
''' </summary>
Friend NotInheritable Class SettingsActionReader
    Friend Shared Function GetAction(o As DocumentSettings) As String
        Return o.ObjectBeingEditedParent
    End Function
End Class
