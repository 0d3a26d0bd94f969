''' <summary>
''' Sets whether the twist morph preserves the structure of the geometry it deforms.
''' </summary>
Friend NotInheritable Class MorphStructureSetter
    Friend Shared Sub SetValue(morph As Rhino.Geometry.Morphs.TwistSpaceMorph, value As Boolean)
        morph.PreserveStructure = value
    End Sub
End Class
