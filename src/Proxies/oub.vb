''' <summary>
''' Counts the preview objects in the list; a null list throws.
''' </summary>
Friend NotInheritable Class oub
    Friend Shared Function ayjv(objects As List(Of PreviewModule.PreviewObject)) As Integer
        Return objects.Count
    End Function
End Class
