''' <summary>
''' Sets the tolerance that the twist morph works to.
''' </summary>
Friend NotInheritable Class MorphToleranceSetter
    Friend Shared Sub SetValue(morph As Rhino.Geometry.Morphs.TwistSpaceMorph, value As Double)
        morph.Tolerance = value
    End Sub
End Class
