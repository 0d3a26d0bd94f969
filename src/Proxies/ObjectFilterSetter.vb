''' <summary>
''' SetFilter, Invoke and tlw each set the enumerator settings' NameFilter. The filter then limits
''' which objects GetObjectList returns to those whose names match.
''' </summary>
Friend NotInheritable Class ObjectFilterSetter
    Friend Shared Sub SetFilter(settings As Rhino.DocObjects.ObjectEnumeratorSettings, name As String)
        settings.NameFilter = name
    End Sub
    Friend Shared Sub Invoke(settings As Rhino.DocObjects.ObjectEnumeratorSettings, name As String)
        settings.NameFilter = name
    End Sub
    Friend Shared Sub tlw(settings As Rhino.DocObjects.ObjectEnumeratorSettings, name As String)
        settings.NameFilter = name
    End Sub
End Class
