''' <summary>
''' Twenty-five Insert readers, AnnotationGetter01 to AnnotationGetter25, each return one stored
''' dimension annotation through a shared Fetch signature and compute nothing. Number N matches
''' AnnotationSetterN, which assigns the same member, so code that moves a dimension through both
''' must use matching numbers. The declared return type follows the member (linear, radial or
''' angular), so a caller must pick the class whose type fits; for example, AnnotationGetter16
''' returns an AngularDimension, not a LinearDimension.
''' </summary>
Friend NotInheritable Class AnnotationGetter01
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DArchLength
    End Function
End Class
''' <summary>
''' Getters 02 to 07 all return RadialDimension, including the twist angles in 02 and 04 and the
''' percent members in 03, 05 and 07.
''' </summary>
Friend NotInheritable Class AnnotationGetter02
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DForeFootTwistAngle
    End Function
End Class
Friend NotInheritable Class AnnotationGetter03
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DForeFootTwistLengthAsPercentLastLength
    End Function
End Class
Friend NotInheritable Class AnnotationGetter04
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DRearFootTwistAngle
    End Function
End Class
Friend NotInheritable Class AnnotationGetter05
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DRearFootTwistLengthAsPercentLastLength
    End Function
End Class
''' <summary>
''' Getters 06 and 07 read the ThreeQuarterOrthotic dimensions, the last radial pair in this file.
''' </summary>
Friend NotInheritable Class AnnotationGetter06
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DThreeQuarterOrthoticRotationFromBallLine
    End Function
End Class
Friend NotInheritable Class AnnotationGetter07
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DThreeQuarterOrthoticPercentDistanceBehindBallLine
    End Function
End Class
''' <summary>
''' Getters 08 to 15 return LinearDimension for the HProfileCS, HContactDepth and TProfileCS
''' members, with the H and T groups interleaved rather than kept together.
''' </summary>
Friend NotInheritable Class AnnotationGetter08
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHProfileCSHeight
    End Function
End Class
Friend NotInheritable Class AnnotationGetter09
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHProfileCSLength
    End Function
End Class
''' <summary>
''' DHContactDepth sits among the HProfileCS getters, so the numbering does not follow member
''' groups.
''' </summary>
Friend NotInheritable Class AnnotationGetter10
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactDepth
    End Function
End Class
Friend NotInheritable Class AnnotationGetter11
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTProfileCSHeight
    End Function
End Class
Friend NotInheritable Class AnnotationGetter12
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHProfileCSCPInner
    End Function
End Class
Friend NotInheritable Class AnnotationGetter13
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHProfileCSCPOuter
    End Function
End Class
Friend NotInheritable Class AnnotationGetter14
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTProfileCSCPPosterior
    End Function
End Class
Friend NotInheritable Class AnnotationGetter15
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTProfileCSCPAnterior
    End Function
End Class
''' <summary>
''' Getters 16 and 17 are the only AngularDimension getters before 24; they read DHProfileCSAngle
''' and DTProfileCSAngle.
''' </summary>
Friend NotInheritable Class AnnotationGetter16
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHProfileCSAngle
    End Function
End Class
Friend NotInheritable Class AnnotationGetter17
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DTProfileCSAngle
    End Function
End Class
''' <summary>
''' Getters 18 to 23 return LinearDimension for the HContactCS members: first the CSm and CSl
''' heights, then the CSmCP and CSlCP inner and outer values.
''' </summary>
Friend NotInheritable Class AnnotationGetter18
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSmHeight
    End Function
End Class
Friend NotInheritable Class AnnotationGetter19
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSlHeight
    End Function
End Class
Friend NotInheritable Class AnnotationGetter20
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSmCPInner
    End Function
End Class
Friend NotInheritable Class AnnotationGetter21
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSmCPOuter
    End Function
End Class
Friend NotInheritable Class AnnotationGetter22
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSlCPInner
    End Function
End Class
Friend NotInheritable Class AnnotationGetter23
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSlCPOuter
    End Function
End Class
''' <summary>
''' Getters 24 and 25 close the set with the two HContactCS angular dimensions, CSm before CSl, in
''' the same order as 18 and 19.
''' </summary>
Friend NotInheritable Class AnnotationGetter24
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHContactCSmAngle
    End Function
End Class
Friend NotInheritable Class AnnotationGetter25
    Friend Shared Function Fetch(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHContactCSlAngle
    End Function
End Class
