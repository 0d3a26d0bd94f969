''' <summary>
''' Sets the line that a twist space morph rotates geometry about.
''' </summary>
Friend NotInheritable Class TwistAxisSetter
    Friend Shared Sub SetAxis(morph As Rhino.Geometry.Morphs.TwistSpaceMorph, axis As Rhino.Geometry.Line)
        morph.TwistAxis = axis
    End Sub
End Class
