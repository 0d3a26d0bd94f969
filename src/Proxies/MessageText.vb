''' <summary>
''' GetText and GetName are identical: both return the Name stored in the given object attributes.
''' </summary>
Friend NotInheritable Class MessageText
    Friend Shared Function GetText(attributes As Rhino.DocObjects.ObjectAttributes) As String
        Return attributes.Name
    End Function
    Friend Shared Function GetName(attributes As Rhino.DocObjects.ObjectAttributes) As String
        Return attributes.Name
    End Function
End Class
