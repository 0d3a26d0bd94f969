''' <summary>
''' Sets NormalObjects on an object-enumerator settings value, which decides whether ordinary
''' objects are included when ObjectEnumeratorBuilder lists the table.
''' </summary>
Friend NotInheritable Class NormalObjectsSetter
    Friend Shared Sub SetValue(settings As Rhino.DocObjects.ObjectEnumeratorSettings, value As Boolean)
        settings.NormalObjects = value
    End Sub
End Class
