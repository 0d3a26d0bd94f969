''' <summary>
''' Eighty-one setter classes, each copying one Double into a single property of a Last. The numeric
''' suffix is all that tells the classes apart, and the property each one writes is fixed by its
''' body, not by any order or grouping of the suffixes. No setter checks its value, and none itself
''' writes a second property. Values that come in pairs, such as a tilt with and without a Degrees
''' suffix, or a rotation center given as a percent and as a distance, therefore change one at a
''' time, through separate calls.
''' </summary>
Friend NotInheritable Class ToeStyleSetter01
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ManualFootPositioning = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter02
    Friend Shared Sub Apply(o As Last, value As Double)
        o.GradeToeBoxHeightWithBallGirthHeight = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter03
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ManualVampCSShape = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter04 and ToeStyleSetter06 write ManualWaistGirth and ManualArchGirth; neither class
''' itself writes the WaistGirth that ThirdValueReader reads.
''' </summary>
Friend NotInheritable Class ToeStyleSetter04
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ManualWaistGirth = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter05 and ToeStyleSetter07 write the two Auto properties, each with a plain Double,
''' just as the Manual setters around them do.
''' </summary>
Friend NotInheritable Class ToeStyleSetter05
    Friend Shared Sub Apply(o As Last, value As Double)
        o.AutoDorsalAngleAtIp = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter06
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ManualArchGirth = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter07
    Friend Shared Sub Apply(o As Last, value As Double)
        o.AutoHoodDesign = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter08
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ManualToeWallCurveExitAngles = value
    End Sub
End Class

''' <summary>
''' Writes ToeWallParametersRelativeToToeSpring on a Last only; the ToeSpring read from a Foot by
''' ToeReader is a separate value that this class never writes.
''' </summary>
Friend NotInheritable Class ToeStyleSetter09
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ToeWallParametersRelativeToToeSpring = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter10
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ManualBallBreakPointAngle = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter11
    Friend Shared Sub Apply(o As Last, value As Double)
        o.DetachableJoint = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter12
    Friend Shared Sub Apply(o As Last, value As Double)
        o.CreateLatexMask = value
    End Sub
End Class

''' <summary>
''' RoundVampToe, RoundToe and SharpToe each have their own setter, and none of them itself writes
''' the other two, so whatever mix callers set is what is stored.
''' </summary>
Friend NotInheritable Class ToeStyleSetter13
    Friend Shared Sub Apply(o As Last, value As Double)
        o.RoundVampToe = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter14
    Friend Shared Sub Apply(o As Last, value As Double)
        o.RoundToe = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter15
    Friend Shared Sub Apply(o As Last, value As Double)
        o.SharpToe = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter16 to ToeStyleSetter18 write the morph, build and tracking credit properties, one
''' property per class.
''' </summary>
Friend NotInheritable Class ToeStyleSetter16
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MorphCreditUsed = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter17
    Friend Shared Sub Apply(o As Last, value As Double)
        o.BuildCreditUsed = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter18
    Friend Shared Sub Apply(o As Last, value As Double)
        o.TrackingCreditUsed = value
    End Sub
End Class

''' <summary>
''' Writes TrimLastByInsertSurface only; no trim is performed by this class.
''' </summary>
Friend NotInheritable Class ToeStyleSetter19
    Friend Shared Sub Apply(o As Last, value As Double)
        o.TrimLastByInsertSurface = value
    End Sub
End Class

''' <summary>
''' Writes MakeSubD only; this class builds no SubD, BLIASubD included.
''' </summary>
Friend NotInheritable Class ToeStyleSetter20
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MakeSubD = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter21
    Friend Shared Sub Apply(o As Last, value As Double)
        o.IncludeChopToe = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter22
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ManualEstablishSelection = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter23
    Friend Shared Sub Apply(o As Last, value As Double)
        o.NoConeSurfacing = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter24 and ToeStyleSetter25 store their values as given, with no range check on the
''' percent.
''' </summary>
Friend NotInheritable Class ToeStyleSetter24
    Friend Shared Sub Apply(o As Last, value As Double)
        o.PercentDistanceFromBackOfLast = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter25
    Friend Shared Sub Apply(o As Last, value As Double)
        o.RailGuideEdgeLengthCommonForAllSizes = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter26 writes NoThimble alone; the Thymbol diameters and depths set by
''' ToeStyleSetter27 to ToeStyleSetter32 are separate writes that it leaves as they were.
''' </summary>
Friend NotInheritable Class ToeStyleSetter26
    Friend Shared Sub Apply(o As Last, value As Double)
        o.NoThimble = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter27
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ThymbolDiameter = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter28
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ThymbolDepth = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter29
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ThymbolHeadDiameter = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter30
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ThymbolHeadDepth = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter31
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ThymbolFixingScrewHoleDiameter = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter32
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ThymbolFixingScrewHoleDepth = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter33 and ToeStyleSetter34 set the upper washer cavity; the lower cavity has its own
''' pair in ToeStyleSetter45 and ToeStyleSetter46.
''' </summary>
Friend NotInheritable Class ToeStyleSetter33
    Friend Shared Sub Apply(o As Last, value As Double)
        o.UpperWasherCavityRadius = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter34
    Friend Shared Sub Apply(o As Last, value As Double)
        o.UpperWasherCavityHeight = value
    End Sub
End Class

''' <summary>
''' RailGuideLengthReduction is one of three rail guide values, along with ToeStyleSetter25 and
''' ToeStyleSetter39, and each is written on its own.
''' </summary>
Friend NotInheritable Class ToeStyleSetter35
    Friend Shared Sub Apply(o As Last, value As Double)
        o.RailGuideLengthReduction = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter36 to ToeStyleSetter38 write the cut position percents and tilt; the alpha cut has
''' its own setters in 63, 69 and 70.
''' </summary>
Friend NotInheritable Class ToeStyleSetter36
    Friend Shared Sub Apply(o As Last, value As Double)
        o.PercentAlongDorsalProfileOfCutPosition = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter37
    Friend Shared Sub Apply(o As Last, value As Double)
        o.PercentAlongLastBottomWidthOfCutPosition = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter38
    Friend Shared Sub Apply(o As Last, value As Double)
        o.TiltOfCutFromInstepGirthPlane = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter39
    Friend Shared Sub Apply(o As Last, value As Double)
        o.RailGuideClearance = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter40 and ToeStyleSetter41 write the moving and stationary screw hole radii
''' separately; the moving hole's set back is written by ToeStyleSetter48.
''' </summary>
Friend NotInheritable Class ToeStyleSetter40
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MovingScrewHoleRadius = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter41
    Friend Shared Sub Apply(o As Last, value As Double)
        o.StationaryScrewHoleRadius = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter42
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ThicknessAboveFasteners = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter43
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ExtraGrooveDepthForScrewCavities = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter44
    Friend Shared Sub Apply(o As Last, value As Double)
        o.ExtraGrooveDepthForSquareWasher = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter45
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LowerWasherCavityWidth = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter46
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LowerWasherCavityHeight = value
    End Sub
End Class

''' <summary>
''' Writes NutCavityWidth only; no nut cavity height is written by any setter here.
''' </summary>
Friend NotInheritable Class ToeStyleSetter47
    Friend Shared Sub Apply(o As Last, value As Double)
        o.NutCavityWidth = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter48
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MovingScrewHoleSetBack = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter49
    Friend Shared Sub Apply(o As Last, value As Double)
        o.FilletRadMultiplier = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter50 to ToeStyleSetter52 write MaxRGSF, MaxRGLSF and RGSFBackOff, one property each,
''' as given.
''' </summary>
Friend NotInheritable Class ToeStyleSetter50
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MaxRGSF = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter51
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MaxRGLSF = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter52
    Friend Shared Sub Apply(o As Last, value As Double)
        o.RGSFBackOff = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter53 to ToeStyleSetter61 cover the lock values, and each class writes exactly one of
''' them.
''' </summary>
Friend NotInheritable Class ToeStyleSetter53
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LockingScrewSpaceWithoutContact = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter54
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LockGrooveWidth = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter55
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LockGrooveDepth = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter56
    Friend Shared Sub Apply(o As Last, value As Double)
        o.DistFromArrowCorner = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter57
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LockScrewHeadHoleDiamter = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter58
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LockScrewNeckHoleDiamter = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter59
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LockScrewNeckLength = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter60
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MaterialWidthBeyondLockGrooveStop = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter61
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MaterialWidthBeyondLockGrooveStart = value
    End Sub
End Class

''' <summary>
''' Writes MetalSpring only; the spring path values are set by ToeStyleSetter78 to ToeStyleSetter81.
''' </summary>
Friend NotInheritable Class ToeStyleSetter62
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MetalSpring = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter63
    Friend Shared Sub Apply(o As Last, value As Double)
        o.PercentAlongDorsalProfileOfAlphaCutPosition = value
    End Sub
End Class

''' <summary>
''' Writes MinThimbleClearance alone; this class does not itself rebuild
''' ThymbolHeadForClearanceCheckBrep.
''' </summary>
Friend NotInheritable Class ToeStyleSetter64
    Friend Shared Sub Apply(o As Last, value As Double)
        o.MinThimbleClearance = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter65 to ToeStyleSetter68 write four tilt properties, two with a Degrees suffix. No
''' class converts between a pair, so a caller that sets one member of a pair leaves the other as it
''' was.
''' </summary>
Friend NotInheritable Class ToeStyleSetter65
    Friend Shared Sub Apply(o As Last, value As Double)
        o.TiltFromInstepGirthPlaneDegrees = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter66
    Friend Shared Sub Apply(o As Last, value As Double)
        o.TiltFromInstepGirthPlane = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter67
    Friend Shared Sub Apply(o As Last, value As Double)
        o.TiltFromWedgeAngleDegrees = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter68
    Friend Shared Sub Apply(o As Last, value As Double)
        o.TiltFromWedgeAnglePerp = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter69 and ToeStyleSetter70 write the Degrees and plain alpha cut tilts as two
''' separate writes.
''' </summary>
Friend NotInheritable Class ToeStyleSetter69
    Friend Shared Sub Apply(o As Last, value As Double)
        o.AlphaCutTiltFromMainPlaneDegrees = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter70
    Friend Shared Sub Apply(o As Last, value As Double)
        o.AlphaCutTiltFromMainPlane = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter71 and ToeStyleSetter72 write the rotation center as a percent and as a distance;
''' neither class computes one from the other.
''' </summary>
Friend NotInheritable Class ToeStyleSetter71
    Friend Shared Sub Apply(o As Last, value As Double)
        o.PercentDistanceOfRotationCenterFromBottom = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter72
    Friend Shared Sub Apply(o As Last, value As Double)
        o.DistanceOfRotationCenterFromBottom = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter73 to ToeStyleSetter77 write the disc radius, spacing, offset, width and wiggle
''' room, one property each.
''' </summary>
Friend NotInheritable Class ToeStyleSetter73
    Friend Shared Sub Apply(o As Last, value As Double)
        o.DiscRadius = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter74
    Friend Shared Sub Apply(o As Last, value As Double)
        o.DistanceBetweenDiscs = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter75
    Friend Shared Sub Apply(o As Last, value As Double)
        o.LateralOffsetToSpringCenter = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter76
    Friend Shared Sub Apply(o As Last, value As Double)
        o.DiscWidth = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter77
    Friend Shared Sub Apply(o As Last, value As Double)
        o.DiscWiggleRoom = value
    End Sub
End Class

''' <summary>
''' ToeStyleSetter78 and ToeStyleSetter79 write the Degrees and plain spring path rotations
''' separately, and nothing in these classes keeps the two in step.
''' </summary>
Friend NotInheritable Class ToeStyleSetter78
    Friend Shared Sub Apply(o As Last, value As Double)
        o.SpringPathRotationDegrees = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter79
    Friend Shared Sub Apply(o As Last, value As Double)
        o.SpringPathRotation = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter80
    Friend Shared Sub Apply(o As Last, value As Double)
        o.SpringPathRotationFromWedgeAngle = value
    End Sub
End Class

Friend NotInheritable Class ToeStyleSetter81
    Friend Shared Sub Apply(o As Last, value As Double)
        o.SpringPathOffset = value
    End Sub
End Class
