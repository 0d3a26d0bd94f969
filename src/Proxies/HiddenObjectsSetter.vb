''' <summary>
''' Sets whether a Rhino ObjectEnumeratorSettings includes hidden objects when the document's
''' objects are enumerated.
''' </summary>
Friend NotInheritable Class HiddenObjectsSetter
    Friend Shared Sub SetValue(settings As Rhino.DocObjects.ObjectEnumeratorSettings, value As Boolean)
        settings.HiddenObjects = value
    End Sub
End Class
