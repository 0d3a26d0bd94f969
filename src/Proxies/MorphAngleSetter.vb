''' <summary>
''' Sets the twist morph's angle, which is given in radians.
''' </summary>
Friend NotInheritable Class MorphAngleSetter
    Friend Shared Sub SetValue(morph As Rhino.Geometry.Morphs.TwistSpaceMorph, value As Double)
        morph.TwistAngleRadians = value
    End Sub
End Class
