''' <summary>
''' Sets the twist morph's InfiniteTwist flag, which controls whether twisting extends past the
''' axis.
''' </summary>
Friend NotInheritable Class TwistFlagSetterB
    Friend Shared Sub SetValue(morph As Rhino.Geometry.Morphs.TwistSpaceMorph, value As Boolean)
        morph.InfiniteTwist = value
    End Sub
End Class
