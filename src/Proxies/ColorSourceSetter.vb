''' <summary>
''' Sets the ColorSource of an ObjectAttributes, and all three subs do the same thing. The
''' ObjectColorSource passed in, such as ColorFromLayer or ColorFromObject, decides where that
''' object's display color comes from.
''' </summary>
Friend NotInheritable Class ColorSourceSetter
    Friend Shared Sub SetColorSource(attributes As Rhino.DocObjects.ObjectAttributes, source As Rhino.DocObjects.ObjectColorSource)
        attributes.ColorSource = source
    End Sub
    Friend Shared Sub wii(attributes As Rhino.DocObjects.ObjectAttributes, source As Rhino.DocObjects.ObjectColorSource)
        attributes.ColorSource = source
    End Sub
    Friend Shared Sub Apply(attributes As Rhino.DocObjects.ObjectAttributes, source As Rhino.DocObjects.ObjectColorSource)
        attributes.ColorSource = source
    End Sub
End Class
