''' <summary>
''' Sets where the object's linetype comes from, for example its layer or its own LinetypeIndex.
''' </summary>
Friend NotInheritable Class LinetypeSourceSetter
    Friend Shared Sub SetSource(attributes As Rhino.DocObjects.ObjectAttributes, source As Rhino.DocObjects.ObjectLinetypeSource)
        attributes.LinetypeSource = source
    End Sub
End Class
