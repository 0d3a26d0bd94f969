''' <summary>
''' Wraps single numeric members of Last in 56 separate classes, LastGetter01 to LastGetter56, each
''' with one Friend Shared GetValue that takes a Last and returns one member as a Double. The
''' classes hold no fields, so a caller needs no instance, no setup and no call order, and the
''' result is whatever the passed Last holds for that member at call time. The number in a class
''' name is the only key to which member it reads, so renumbering or swapping bodies changes the
''' value a caller receives without any compile error. No getter scales, converts or checks
''' anything, and none calls another getter.
''' </summary>
Friend NotInheritable Class LastGetter01
    ''' <summary>
    ''' Reads the same member as LastHoleDiameterReader.GetHoleDiameter, so changing the member read
    ''' here without changing that reader makes the two disagree.
    ''' </summary>
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ThymbolDiameter
    End Function
End Class
Friend NotInheritable Class LastGetter02
    ''' <summary>
    ''' Reads ThymbolDepth, the member LastHoleDepthReader.GetHoleDepth also reads; the two paths
    ''' stay interchangeable only while both bodies point at it.
    ''' </summary>
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ThymbolDepth
    End Function
End Class
''' <summary>
''' LastGetter03 and LastGetter04 read the head members, which are separate from the diameter and
''' depth read by LastGetter01 and LastGetter02; no relation between them is enforced here.
''' </summary>
Friend NotInheritable Class LastGetter03
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ThymbolHeadDiameter
    End Function
End Class
Friend NotInheritable Class LastGetter04
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ThymbolHeadDepth
    End Function
End Class
''' <summary>
''' LastGetter05 and LastGetter06 form another diameter-and-depth pair; each is read on its own, so
''' a caller needing both makes two calls on the same Last.
''' </summary>
Friend NotInheritable Class LastGetter05
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ThymbolFixingScrewHoleDiameter
    End Function
End Class
Friend NotInheritable Class LastGetter06
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ThymbolFixingScrewHoleDepth
    End Function
End Class
Friend NotInheritable Class LastGetter07
    ''' <summary>
    ''' The percent is passed through as stored; no conversion to a distance happens in this getter.
    ''' </summary>
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.PercentDistanceFromBackOfLast
    End Function
End Class
Friend NotInheritable Class LastGetter08
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.RailGuideEdgeLengthCommonForAllSizes
    End Function
End Class
Friend NotInheritable Class LastGetter09
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.UpperWasherCavityRadius
    End Function
End Class
Friend NotInheritable Class LastGetter10
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.UpperWasherCavityHeight
    End Function
End Class
Friend NotInheritable Class LastGetter11
    ''' <summary>
    ''' Returns the reduction amount itself; no length is reduced here.
    ''' </summary>
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.RailGuideLengthReduction
    End Function
End Class
''' <summary>
''' LastGetter12 and LastGetter13 read two different percent members; both come back unscaled.
''' </summary>
Friend NotInheritable Class LastGetter12
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.PercentAlongDorsalProfileOfCutPosition
    End Function
End Class
Friend NotInheritable Class LastGetter13
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.PercentAlongLastBottomWidthOfCutPosition
    End Function
End Class
''' <summary>
''' Reads TiltOfCutFromInstepGirthPlane, a member distinct from TiltFromInstepGirthPlane read by
''' LastGetter43; the similar names do not make them the same value.
''' </summary>
Friend NotInheritable Class LastGetter14
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.TiltOfCutFromInstepGirthPlane
    End Function
End Class
Friend NotInheritable Class LastGetter15
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.RailGuideClearance
    End Function
End Class
Friend NotInheritable Class LastGetter16
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.MovingScrewHoleRadius
    End Function
End Class
Friend NotInheritable Class LastGetter17
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.StationaryScrewHoleRadius
    End Function
End Class
Friend NotInheritable Class LastGetter18
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ThicknessAboveFasteners
    End Function
End Class
Friend NotInheritable Class LastGetter19
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ExtraGrooveDepthForScrewCavities
    End Function
End Class
Friend NotInheritable Class LastGetter20
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ExtraGrooveDepthForSquareWasher
    End Function
End Class
Friend NotInheritable Class LastGetter21
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LowerWasherCavityWidth
    End Function
End Class
Friend NotInheritable Class LastGetter22
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LowerWasherCavityHeight
    End Function
End Class
Friend NotInheritable Class LastGetter23
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.NutCavityWidth
    End Function
End Class
Friend NotInheritable Class LastGetter24
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.MovingScrewHoleSetBack
    End Function
End Class
Friend NotInheritable Class LastGetter25
    ''' <summary>
    ''' The multiplier is returned as a bare factor; no radius is multiplied by it in this getter.
    ''' </summary>
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.FilletRadMultiplier
    End Function
End Class
''' <summary>
''' LastGetter26 to LastGetter28 read MaxRGSF, MaxRGLSF and RGSFBackOff by those exact names; a
''' rename in Last has to be repeated here for this to compile.
''' </summary>
Friend NotInheritable Class LastGetter26
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.MaxRGSF
    End Function
End Class
Friend NotInheritable Class LastGetter27
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.MaxRGLSF
    End Function
End Class
Friend NotInheritable Class LastGetter28
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.RGSFBackOff
    End Function
End Class
Friend NotInheritable Class LastGetter29
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LockingScrewSpaceWithoutContact
    End Function
End Class
Friend NotInheritable Class LastGetter30
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LockGrooveWidth
    End Function
End Class
Friend NotInheritable Class LastGetter31
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LockGrooveDepth
    End Function
End Class
Friend NotInheritable Class LastGetter32
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.DistFromArrowCorner
    End Function
End Class
''' <summary>
''' VB matches member names without regard to case but letter for letter, so
''' LockScrewHeadHoleDiamter and LockScrewNeckHoleDiamter must match Last's declarations exactly as
''' written.
''' </summary>
Friend NotInheritable Class LastGetter33
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LockScrewHeadHoleDiamter
    End Function
End Class
Friend NotInheritable Class LastGetter34
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LockScrewNeckHoleDiamter
    End Function
End Class
Friend NotInheritable Class LastGetter35
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LockScrewNeckLength
    End Function
End Class
''' <summary>
''' LastGetter36 and LastGetter37 read the Stop and Start widths separately; neither is derived from
''' the other here.
''' </summary>
Friend NotInheritable Class LastGetter36
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.MaterialWidthBeyondLockGrooveStop
    End Function
End Class
Friend NotInheritable Class LastGetter37
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.MaterialWidthBeyondLockGrooveStart
    End Function
End Class
Friend NotInheritable Class LastGetter38
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.RailRecess
    End Function
End Class
Friend NotInheritable Class LastGetter39
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.MetalSpring
    End Function
End Class
Friend NotInheritable Class LastGetter40
    ''' <summary>
    ''' Reads PercentAlongDorsalProfileOfAlphaCutPosition, separate from
    ''' PercentAlongDorsalProfileOfCutPosition read by LastGetter12.
    ''' </summary>
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.PercentAlongDorsalProfileOfAlphaCutPosition
    End Function
End Class
Friend NotInheritable Class LastGetter41
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.MinThimbleClearance
    End Function
End Class
''' <summary>
''' LastGetter42 and LastGetter43 read two separate members, one named with Degrees; no conversion
''' between them happens here, and each returns its member unchanged.
''' </summary>
Friend NotInheritable Class LastGetter42
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.TiltFromInstepGirthPlaneDegrees
    End Function
End Class
Friend NotInheritable Class LastGetter43
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.TiltFromInstepGirthPlane
    End Function
End Class
''' <summary>
''' The same split holds for LastGetter44 and LastGetter45, which read TiltFromWedgeAngleDegrees and
''' TiltFromWedgeAnglePerp as two independent members.
''' </summary>
Friend NotInheritable Class LastGetter44
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.TiltFromWedgeAngleDegrees
    End Function
End Class
Friend NotInheritable Class LastGetter45
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.TiltFromWedgeAnglePerp
    End Function
End Class
''' <summary>
''' LastGetter46 and LastGetter47 repeat the pattern for the alpha cut tilt: one Degrees member and
''' one plain member, each read on its own.
''' </summary>
Friend NotInheritable Class LastGetter46
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.AlphaCutTiltFromMainPlaneDegrees
    End Function
End Class
Friend NotInheritable Class LastGetter47
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.AlphaCutTiltFromMainPlane
    End Function
End Class
''' <summary>
''' LastGetter48 returns the percent member and LastGetter49 the distance member; neither getter
''' computes one from the other, so whether they agree rests on Last.
''' </summary>
Friend NotInheritable Class LastGetter48
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.PercentDistanceOfRotationCenterFromBottom
    End Function
End Class
Friend NotInheritable Class LastGetter49
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.DistanceOfRotationCenterFromBottom
    End Function
End Class
''' <summary>
''' LastGetter50 to LastGetter54 read the disc members one each; none combines them, so radius,
''' spacing, width and wiggle room stay separate values.
''' </summary>
Friend NotInheritable Class LastGetter50
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.DiscRadius
    End Function
End Class
Friend NotInheritable Class LastGetter51
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.DistanceBetweenDiscs
    End Function
End Class
Friend NotInheritable Class LastGetter52
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.LateralOffsetToSpringCenter
    End Function
End Class
Friend NotInheritable Class LastGetter53
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.DiscWidth
    End Function
End Class
Friend NotInheritable Class LastGetter54
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.DiscWiggleRoom
    End Function
End Class
''' <summary>
''' LastGetter55 and LastGetter56 close the sequence with the Degrees and plain spring path rotation
''' members, again returned without conversion.
''' </summary>
Friend NotInheritable Class LastGetter55
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.SpringPathRotationDegrees
    End Function
End Class
Friend NotInheritable Class LastGetter56
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.SpringPathRotation
    End Function
End Class
