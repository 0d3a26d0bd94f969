''' <summary>
''' Passes the twist morph, the curve and the boundary Brep to the Insert's MorphExtendTrimCurve and
''' returns the curve it produces.
''' </summary>
Friend NotInheritable Class MorphApplier
    Friend Shared Function Apply(o As Insert, morph As Rhino.Geometry.Morphs.TwistSpaceMorph, curve As Rhino.Geometry.Curve, boundary As Rhino.Geometry.Brep) As Rhino.Geometry.Curve
        Return o.MorphExtendTrimCurve(morph, curve, boundary)
    End Function
End Class
