''' <summary>
''' Sets whether the twist morph applies an infinite twist.
''' </summary>
Friend NotInheritable Class MorphInfiniteSetter
    Friend Shared Sub SetValue(morph As Rhino.Geometry.Morphs.TwistSpaceMorph, value As Boolean)
        morph.InfiniteTwist = value
    End Sub
End Class
