''' <summary>
''' Returns the linetype table index recorded in the object attributes.
''' </summary>
Friend NotInheritable Class LinetypeIndexGetter
    Friend Shared Function GetIndex(attributes As Rhino.DocObjects.ObjectAttributes) As Integer
        Return attributes.LinetypeIndex
    End Function
End Class
