''' <summary>
''' Sets LinetypeIndex on the attributes. Rhino uses it only when LinetypeSource selects the
''' object's own linetype.
''' </summary>
Friend NotInheritable Class LinetypeIndexSetter
    Friend Shared Sub SetIndex(attributes As Rhino.DocObjects.ObjectAttributes, index As Integer)
        attributes.LinetypeIndex = index
    End Sub
End Class
