''' <summary>
''' Sets whether enumerating objects with these settings includes locked objects.
''' </summary>
Friend NotInheritable Class LockedObjectsSetter
    Friend Shared Sub SetValue(settings As Rhino.DocObjects.ObjectEnumeratorSettings, value As Boolean)
        settings.LockedObjects = value
    End Sub
End Class
