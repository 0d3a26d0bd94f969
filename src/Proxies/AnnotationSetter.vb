''' <summary>
''' Twenty-five Insert writers, AnnotationSetter01 to AnnotationSetter25, each assign one dimension
''' annotation to one member through a shared Assign signature. Setter N targets the member that
''' AnnotationGetterN returns and takes the same dimension type, so the compiler rejects a
''' LinearDimension passed to AnnotationSetter16, which expects an AngularDimension. When a
''' dimension is rebuilt, the matching getter and setter must share a number, or the new object
''' lands in a different member.
''' </summary>
Friend NotInheritable Class AnnotationSetter01
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DArchLength = value
    End Sub
End Class
''' <summary>
''' Setters 02 to 07 take RadialDimension values, for the twist angles and the percent members
''' alike, so a linear or angular dimension cannot be passed here.
''' </summary>
Friend NotInheritable Class AnnotationSetter02
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.RadialDimension)
        o.DForeFootTwistAngle = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter03
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.RadialDimension)
        o.DForeFootTwistLengthAsPercentLastLength = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter04
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.RadialDimension)
        o.DRearFootTwistAngle = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter05
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.RadialDimension)
        o.DRearFootTwistLengthAsPercentLastLength = value
    End Sub
End Class
''' <summary>
''' Setters 06 and 07 set the ThreeQuarterOrthotic dimensions, the last radial setters in this file.
''' </summary>
Friend NotInheritable Class AnnotationSetter06
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.RadialDimension)
        o.DThreeQuarterOrthoticRotationFromBallLine = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter07
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.RadialDimension)
        o.DThreeQuarterOrthoticPercentDistanceBehindBallLine = value
    End Sub
End Class
''' <summary>
''' Setters 08 to 15 take LinearDimension values for the HProfileCS, HContactDepth and TProfileCS
''' members, in the same interleaved order as getters 08 to 15.
''' </summary>
Friend NotInheritable Class AnnotationSetter08
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHProfileCSHeight = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter09
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHProfileCSLength = value
    End Sub
End Class
''' <summary>
''' DHContactDepth is assigned between HProfileCS setters, so number order does not follow member
''' groups; look up the member, not the position.
''' </summary>
Friend NotInheritable Class AnnotationSetter10
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHContactDepth = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter11
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTProfileCSHeight = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter12
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHProfileCSCPInner = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter13
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHProfileCSCPOuter = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter14
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTProfileCSCPPosterior = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter15
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTProfileCSCPAnterior = value
    End Sub
End Class
''' <summary>
''' Setters 16 and 17 take AngularDimension values for DHProfileCSAngle and DTProfileCSAngle, and
''' are the only angular setters before 24.
''' </summary>
Friend NotInheritable Class AnnotationSetter16
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DHProfileCSAngle = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter17
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DTProfileCSAngle = value
    End Sub
End Class
''' <summary>
''' Setters 18 to 23 assign LinearDimension values to the HContactCS heights, then to the CSmCP and
''' CSlCP inner and outer members, in the same order as getters 18 to 23.
''' </summary>
Friend NotInheritable Class AnnotationSetter18
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHContactCSmHeight = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter19
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHContactCSlHeight = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter20
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHContactCSmCPInner = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter21
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHContactCSmCPOuter = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter22
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHContactCSlCPInner = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter23
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHContactCSlCPOuter = value
    End Sub
End Class
''' <summary>
''' Setters 24 and 25 assign the two HContactCS angular dimensions, CSm first, matching getters 24
''' and 25.
''' </summary>
Friend NotInheritable Class AnnotationSetter24
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DHContactCSmAngle = value
    End Sub
End Class
Friend NotInheritable Class AnnotationSetter25
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DHContactCSlAngle = value
    End Sub
End Class
