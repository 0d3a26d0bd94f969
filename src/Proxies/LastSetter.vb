''' <summary>
''' Fifty-nine small classes, numbered 01 to 59, each expose one shared SetValue that assigns a
''' Double straight to a single Last property, with no validation or conversion. A caller picks the
''' class for the property it edits. Classes 01 to 38 write the same properties, in the same order,
''' as LastValueSetter01 to LastValueSetter38. They differ only in the method name, SetValue here
''' and Assign there.
''' </summary>
Friend NotInheritable Class LastSetter01
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ThymbolDiameter = value
    End Sub
End Class
''' <summary>
''' Writes ThymbolDepth, like LastParamSetterB and LastValueSetter02.
''' </summary>
Friend NotInheritable Class LastSetter02
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ThymbolDepth = value
    End Sub
End Class
''' <summary>
''' Writes ThymbolHeadDiameter, like LastParamSetterC and LastValueSetter03.
''' </summary>
Friend NotInheritable Class LastSetter03
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ThymbolHeadDiameter = value
    End Sub
End Class
''' <summary>
''' Writes ThymbolHeadDepth, like LastParamSetterD and LastValueSetter04.
''' </summary>
Friend NotInheritable Class LastSetter04
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ThymbolHeadDepth = value
    End Sub
End Class
''' <summary>
''' Writes ThymbolFixingScrewHoleDiameter, like LastParamSetterE and LastValueSetter05.
''' </summary>
Friend NotInheritable Class LastSetter05
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ThymbolFixingScrewHoleDiameter = value
    End Sub
End Class
''' <summary>
''' Writes ThymbolFixingScrewHoleDepth, like LastParamSetterF and LastValueSetter06.
''' </summary>
Friend NotInheritable Class LastSetter06
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ThymbolFixingScrewHoleDepth = value
    End Sub
End Class
''' <summary>
''' Writes PercentDistanceFromBackOfLast, which LastPinPositionReader returns.
''' </summary>
Friend NotInheritable Class LastSetter07
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.PercentDistanceFromBackOfLast = value
    End Sub
End Class
''' <summary>
''' Writes RailGuideEdgeLengthCommonForAllSizes; LastValueSetter08 does the same.
''' </summary>
Friend NotInheritable Class LastSetter08
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.RailGuideEdgeLengthCommonForAllSizes = value
    End Sub
End Class
''' <summary>
''' Writes UpperWasherCavityRadius; LastValueSetter09 does the same.
''' </summary>
Friend NotInheritable Class LastSetter09
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.UpperWasherCavityRadius = value
    End Sub
End Class
''' <summary>
''' Writes UpperWasherCavityHeight; LastValueSetter10 does the same.
''' </summary>
Friend NotInheritable Class LastSetter10
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.UpperWasherCavityHeight = value
    End Sub
End Class
''' <summary>
''' Writes RailGuideLengthReduction; LastValueSetter11 does the same.
''' </summary>
Friend NotInheritable Class LastSetter11
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.RailGuideLengthReduction = value
    End Sub
End Class
''' <summary>
''' Writes PercentAlongDorsalProfileOfCutPosition; LastValueSetter12 does the same.
''' </summary>
Friend NotInheritable Class LastSetter12
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.PercentAlongDorsalProfileOfCutPosition = value
    End Sub
End Class
''' <summary>
''' Writes PercentAlongLastBottomWidthOfCutPosition; LastValueSetter13 does the same.
''' </summary>
Friend NotInheritable Class LastSetter13
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.PercentAlongLastBottomWidthOfCutPosition = value
    End Sub
End Class
''' <summary>
''' Writes TiltOfCutFromInstepGirthPlane; LastValueSetter14 does the same.
''' </summary>
Friend NotInheritable Class LastSetter14
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.TiltOfCutFromInstepGirthPlane = value
    End Sub
End Class
''' <summary>
''' Writes RailGuideClearance; LastValueSetter15 does the same.
''' </summary>
Friend NotInheritable Class LastSetter15
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.RailGuideClearance = value
    End Sub
End Class
''' <summary>
''' Writes MovingScrewHoleRadius; LastValueSetter16 does the same.
''' </summary>
Friend NotInheritable Class LastSetter16
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.MovingScrewHoleRadius = value
    End Sub
End Class
''' <summary>
''' Writes StationaryScrewHoleRadius; LastValueSetter17 does the same.
''' </summary>
Friend NotInheritable Class LastSetter17
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.StationaryScrewHoleRadius = value
    End Sub
End Class
''' <summary>
''' Writes ThicknessAboveFasteners; LastValueSetter18 does the same.
''' </summary>
Friend NotInheritable Class LastSetter18
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ThicknessAboveFasteners = value
    End Sub
End Class
''' <summary>
''' Writes ExtraGrooveDepthForScrewCavities; LastValueSetter19 does the same.
''' </summary>
Friend NotInheritable Class LastSetter19
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ExtraGrooveDepthForScrewCavities = value
    End Sub
End Class
''' <summary>
''' Writes ExtraGrooveDepthForSquareWasher; LastValueSetter20 does the same.
''' </summary>
Friend NotInheritable Class LastSetter20
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.ExtraGrooveDepthForSquareWasher = value
    End Sub
End Class
''' <summary>
''' Writes LowerWasherCavityWidth; LastValueSetter21 does the same.
''' </summary>
Friend NotInheritable Class LastSetter21
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LowerWasherCavityWidth = value
    End Sub
End Class
''' <summary>
''' Writes LowerWasherCavityHeight; LastValueSetter22 does the same.
''' </summary>
Friend NotInheritable Class LastSetter22
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LowerWasherCavityHeight = value
    End Sub
End Class
''' <summary>
''' Writes NutCavityWidth; LastValueSetter23 does the same.
''' </summary>
Friend NotInheritable Class LastSetter23
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.NutCavityWidth = value
    End Sub
End Class
''' <summary>
''' Writes MovingScrewHoleSetBack; LastValueSetter24 does the same.
''' </summary>
Friend NotInheritable Class LastSetter24
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.MovingScrewHoleSetBack = value
    End Sub
End Class
''' <summary>
''' Writes FilletRadMultiplier; LastValueSetter25 does the same.
''' </summary>
Friend NotInheritable Class LastSetter25
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.FilletRadMultiplier = value
    End Sub
End Class
''' <summary>
''' Writes MaxRGSF; LastValueSetter26 does the same.
''' </summary>
Friend NotInheritable Class LastSetter26
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.MaxRGSF = value
    End Sub
End Class
''' <summary>
''' Writes MaxRGLSF; LastValueSetter27 does the same.
''' </summary>
Friend NotInheritable Class LastSetter27
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.MaxRGLSF = value
    End Sub
End Class
''' <summary>
''' Writes RGSFBackOff; LastValueSetter28 does the same.
''' </summary>
Friend NotInheritable Class LastSetter28
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.RGSFBackOff = value
    End Sub
End Class
''' <summary>
''' Writes LockingScrewSpaceWithoutContact; LastValueSetter29 does the same.
''' </summary>
Friend NotInheritable Class LastSetter29
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LockingScrewSpaceWithoutContact = value
    End Sub
End Class
''' <summary>
''' Writes LockGrooveWidth; LastValueSetter30 does the same.
''' </summary>
Friend NotInheritable Class LastSetter30
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LockGrooveWidth = value
    End Sub
End Class
''' <summary>
''' Writes LockGrooveDepth; LastValueSetter31 does the same.
''' </summary>
Friend NotInheritable Class LastSetter31
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LockGrooveDepth = value
    End Sub
End Class
''' <summary>
''' Writes DistFromArrowCorner; LastValueSetter32 does the same.
''' </summary>
Friend NotInheritable Class LastSetter32
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.DistFromArrowCorner = value
    End Sub
End Class
''' <summary>
''' Writes LockScrewHeadHoleDiamter, spelled as the property is; LastValueSetter33 matches.
''' </summary>
Friend NotInheritable Class LastSetter33
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LockScrewHeadHoleDiamter = value
    End Sub
End Class
''' <summary>
''' Writes LockScrewNeckHoleDiamter, spelled as the property is; LastValueSetter34 matches.
''' </summary>
Friend NotInheritable Class LastSetter34
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LockScrewNeckHoleDiamter = value
    End Sub
End Class
''' <summary>
''' Writes LockScrewNeckLength; LastValueSetter35 does the same.
''' </summary>
Friend NotInheritable Class LastSetter35
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LockScrewNeckLength = value
    End Sub
End Class
''' <summary>
''' Writes MaterialWidthBeyondLockGrooveStop; LastValueSetter36 does the same.
''' </summary>
Friend NotInheritable Class LastSetter36
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.MaterialWidthBeyondLockGrooveStop = value
    End Sub
End Class
''' <summary>
''' Writes MaterialWidthBeyondLockGrooveStart; LastValueSetter37 does the same.
''' </summary>
Friend NotInheritable Class LastSetter37
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.MaterialWidthBeyondLockGrooveStart = value
    End Sub
End Class
''' <summary>
''' Writes RailRecess; LastValueSetter38 is the last mirrored entry.
''' </summary>
Friend NotInheritable Class LastSetter38
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.RailRecess = value
    End Sub
End Class
''' <summary>
''' Writes MetalSpring; from here on no LastValueSetter twin exists.
''' </summary>
Friend NotInheritable Class LastSetter39
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.MetalSpring = value
    End Sub
End Class
''' <summary>
''' Writes PercentAlongDorsalProfileOfAlphaCutPosition, separate from the property LastSetter12
''' writes.
''' </summary>
Friend NotInheritable Class LastSetter40
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.PercentAlongDorsalProfileOfAlphaCutPosition = value
    End Sub
End Class
''' <summary>
''' Writes MinThimbleClearance as given, with no minimum enforced here.
''' </summary>
Friend NotInheritable Class LastSetter41
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.MinThimbleClearance = value
    End Sub
End Class
''' <summary>
''' Writes TiltFromInstepGirthPlaneDegrees; LastSetter43 sets the separate TiltFromInstepGirthPlane.
''' </summary>
Friend NotInheritable Class LastSetter42
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.TiltFromInstepGirthPlaneDegrees = value
    End Sub
End Class
''' <summary>
''' Writes TiltFromInstepGirthPlane, independent of the Degrees property LastSetter42 sets.
''' </summary>
Friend NotInheritable Class LastSetter43
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.TiltFromInstepGirthPlane = value
    End Sub
End Class
''' <summary>
''' Writes TiltFromWedgeAngleDegrees; LastSetter45 sets TiltFromWedgeAnglePerp separately.
''' </summary>
Friend NotInheritable Class LastSetter44
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.TiltFromWedgeAngleDegrees = value
    End Sub
End Class
''' <summary>
''' Writes TiltFromWedgeAnglePerp, independent of LastSetter44's property.
''' </summary>
Friend NotInheritable Class LastSetter45
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.TiltFromWedgeAnglePerp = value
    End Sub
End Class
''' <summary>
''' Writes AlphaCutTiltFromMainPlaneDegrees; LastSetter47 sets AlphaCutTiltFromMainPlane separately.
''' </summary>
Friend NotInheritable Class LastSetter46
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.AlphaCutTiltFromMainPlaneDegrees = value
    End Sub
End Class
''' <summary>
''' Writes AlphaCutTiltFromMainPlane, independent of the Degrees property LastSetter46 sets.
''' </summary>
Friend NotInheritable Class LastSetter47
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.AlphaCutTiltFromMainPlane = value
    End Sub
End Class
''' <summary>
''' Writes PercentDistanceOfRotationCenterFromBottom; LastSetter49 sets the plain distance
''' separately.
''' </summary>
Friend NotInheritable Class LastSetter48
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.PercentDistanceOfRotationCenterFromBottom = value
    End Sub
End Class
''' <summary>
''' Writes DistanceOfRotationCenterFromBottom, independent of the percent that LastSetter48 sets.
''' </summary>
Friend NotInheritable Class LastSetter49
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.DistanceOfRotationCenterFromBottom = value
    End Sub
End Class
''' <summary>
''' Writes DiscRadius as given, with no sign check.
''' </summary>
Friend NotInheritable Class LastSetter50
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.DiscRadius = value
    End Sub
End Class
''' <summary>
''' Writes DistanceBetweenDiscs as given.
''' </summary>
Friend NotInheritable Class LastSetter51
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.DistanceBetweenDiscs = value
    End Sub
End Class
''' <summary>
''' Writes LateralOffsetToSpringCenter as given.
''' </summary>
Friend NotInheritable Class LastSetter52
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.LateralOffsetToSpringCenter = value
    End Sub
End Class
''' <summary>
''' Writes DiscWidth as given.
''' </summary>
Friend NotInheritable Class LastSetter53
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.DiscWidth = value
    End Sub
End Class
''' <summary>
''' Writes DiscWiggleRoom as given.
''' </summary>
Friend NotInheritable Class LastSetter54
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.DiscWiggleRoom = value
    End Sub
End Class
''' <summary>
''' Writes SpringPathRotationDegrees; LastSetter56 sets SpringPathRotation separately.
''' </summary>
Friend NotInheritable Class LastSetter55
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.SpringPathRotationDegrees = value
    End Sub
End Class
''' <summary>
''' Writes SpringPathRotation, independent of the Degrees property LastSetter55 sets.
''' </summary>
Friend NotInheritable Class LastSetter56
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.SpringPathRotation = value
    End Sub
End Class
''' <summary>
''' Writes SpringPathRotationFromWedgeAngle as given.
''' </summary>
Friend NotInheritable Class LastSetter57
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.SpringPathRotationFromWedgeAngle = value
    End Sub
End Class
''' <summary>
''' Writes SpringPathOffset as given.
''' </summary>
Friend NotInheritable Class LastSetter58
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.SpringPathOffset = value
    End Sub
End Class
''' <summary>
''' Writes SpringPinHoleSpacing, the final numbered setter.
''' </summary>
Friend NotInheritable Class LastSetter59
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.SpringPinHoleSpacing = value
    End Sub
End Class
