''' <summary>
''' SetColor, wim and Apply each set the attributes' ObjectColor. In Rhino, that colour shows only
''' when the attributes' ColorSource is ColorFromObject. The change reaches an existing object only
''' after its attributes are committed.
''' </summary>
Friend NotInheritable Class ObjectColorSetter
    Friend Shared Sub SetColor(attributes As Rhino.DocObjects.ObjectAttributes, color As System.Drawing.Color)
        attributes.ObjectColor = color
    End Sub
    Friend Shared Sub wim(attributes As Rhino.DocObjects.ObjectAttributes, color As System.Drawing.Color)
        attributes.ObjectColor = color
    End Sub
    Friend Shared Sub Apply(attributes As Rhino.DocObjects.ObjectAttributes, color As System.Drawing.Color)
        attributes.ObjectColor = color
    End Sub
End Class
