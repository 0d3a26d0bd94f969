' Holds toe-style settings for a last and copies its named style parameters into a dictionary the
' caller supplies, keyed by name. CollectLastToeStyleParameters is the only path out: it reads
' each property once and adds one Double entry per name, so switches and measurements travel
' together in one map. The properties declared here carry no logic of their own, and the method
' only reads them and never changes them.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Geometry.Collections
Imports Rhino.DocObjects
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math
Imports Rhino.UI
Imports System.Security.AccessControl
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.CompilerServices
Imports Rhino.Commands
Partial Public Class Last
#Region "Boolean Properties"
    ''' <summary>
    ''' These are plain auto-properties whose backing fields start as False, and nothing in this
    ''' file sets them. Of these five, MakeCreditUsed is not written into the dictionary by
    ''' CollectLastToeStyleParameters, while the other four are.
    ''' </summary>
    Public Property MakeCreditUsed As Boolean
    Public Property CreateLatexMask As Boolean
    ''' <summary>
    ''' RoundVampToe, RoundToe and SharpToe are separate flags, and nothing here stops more than one
    ''' of them from being True at once.
    ''' </summary>
    Public Property RoundVampToe As Boolean
    Public Property RoundToe As Boolean
    Public Property SharpToe As Boolean


    ''' <summary>
    ''' This starts as Nothing and is not among the entries that CollectLastToeStyleParameters adds
    ''' to the Double-valued dictionary.
    ''' </summary>
    Public Property ColorGenderAge As String


#End Region

#Region "Doubles"


    ''' <summary>
    ''' This starts as Nothing until it is assigned, so code that reads it must expect a null list.
    ''' It is not among the collected dictionary entries.
    ''' </summary>
    Public Property ExtremCurves As List(Of NurbsCurve)

    ''' <summary>
    ''' This single curve is Nothing until it is assigned, and like the list above it is not part of
    ''' the collected parameters.
    ''' </summary>
    Public Property CASt As NurbsCurve


#End Region

#Region "Last Style Parameter Methods"
    ''' <summary>
    ''' Adds one entry per parameter to the dictionary the caller passes in. Dictionary.Add throws
    ''' ArgumentException when a key already exists, so the dictionary must not already hold any of
    ''' these names. Calling this twice on the same dictionary fails partway through and leaves the
    ''' entries added so far in place. A Nothing dictionary fails at the first Add with
    ''' NullReferenceException. The dictionary is filled in place, and the reference itself is never
    ''' reassigned.
    ''' </summary>
    Public Sub CollectLastToeStyleParameters(ByRef LastStyleParameterDictionary As System.Collections.Generic.Dictionary(Of String, Double))

        'Boolean
        LastStyleParameterDictionary.Add("ManualFootPositioning", Me.ManualFootPositioning)
        LastStyleParameterDictionary.Add("GradeToeBoxHeightWithBallGirthHeight", Me.GradeToeBoxHeightWithBallGirthHeight)
        LastStyleParameterDictionary.Add("ManualVampCSShape", Me.ManualVampCSShape)
        LastStyleParameterDictionary.Add("ManualWaistGirth", Me.ManualWaistGirth)
        LastStyleParameterDictionary.Add("AutoDorsalAngleAtIp", Me.AutoDorsalAngleAtIp)
        LastStyleParameterDictionary.Add("ManualArchGirth", Me.ManualArchGirth)
        LastStyleParameterDictionary.Add("AutoHoodDesign", Me.AutoHoodDesign)
        LastStyleParameterDictionary.Add("ManualToeWallCurveExitAngles", Me.ManualToeWallCurveExitAngles)
        LastStyleParameterDictionary.Add("ToeWallParametersRelativeToToeSpring", Me.ToeWallParametersRelativeToToeSpring)
        LastStyleParameterDictionary.Add("ManualBallBreakPointAngle", Me.ManualBallBreakPointAngle)
        LastStyleParameterDictionary.Add("DetachableJoint", Me.DetachableJoint)
        ' Visual Basic's conversion widens Boolean values into the Double map, giving -1 for True
        ' and 0 for False, not 1. Code that reads these keys back should therefore test for
        ' non-zero rather than for equality with 1.
        LastStyleParameterDictionary.Add("CreateLatexMask", Me.CreateLatexMask)

        ' The toe shape flags go in under separate keys, so a reader sees each switch on its own
        ' rather than as one combined choice.
        LastStyleParameterDictionary.Add("RoundVampToe", Me.RoundVampToe)
        LastStyleParameterDictionary.Add("RoundToe", Me.RoundToe)
        LastStyleParameterDictionary.Add("SharpToe", Me.SharpToe)

        ''CreditUsed
        LastStyleParameterDictionary.Add("MorphCreditUsed", Me.MorphCreditUsed)
        LastStyleParameterDictionary.Add("BuildCreditUsed", Me.BuildCreditUsed)
        LastStyleParameterDictionary.Add("TrackingCreditUsed", Me.TrackingCreditUsed)

        LastStyleParameterDictionary.Add("TrimLastByInsertSurface", Me.TrimLastByInsertSurface)
        LastStyleParameterDictionary.Add("MakeSubD", Me.MakeSubD)

        LastStyleParameterDictionary.Add("IncludeChopToe", Me.IncludeChopToe)
        LastStyleParameterDictionary.Add("ManualEstablishSelection", Me.ManualEstablishSelection)
        LastStyleParameterDictionary.Add("NoConeSurfacing", Me.NoConeSurfacing)


        'Double
        LastStyleParameterDictionary.Add("PercentDistanceFromBackOfLast", Me.PercentDistanceFromBackOfLast)
        LastStyleParameterDictionary.Add("RailGuideEdgeLengthCommonForAllSizes", Me.RailGuideEdgeLengthCommonForAllSizes)
        LastStyleParameterDictionary.Add("NoThimble", Me.NoThimble)
        LastStyleParameterDictionary.Add("ThymbolDiameter", Me.ThymbolDiameter)
        LastStyleParameterDictionary.Add("ThymbolDepth", Me.ThymbolDepth)
        LastStyleParameterDictionary.Add("ThymbolHeadDiameter", Me.ThymbolHeadDiameter)
        LastStyleParameterDictionary.Add("ThymbolHeadDepth", Me.ThymbolHeadDepth)
        LastStyleParameterDictionary.Add("ThymbolFixingScrewHoleDiameter", Me.ThymbolFixingScrewHoleDiameter)
        LastStyleParameterDictionary.Add("ThymbolFixingScrewHoleDepth", Me.ThymbolFixingScrewHoleDepth)
        LastStyleParameterDictionary.Add("UpperWasherCavityRadius", Me.UpperWasherCavityRadius)
        LastStyleParameterDictionary.Add("UpperWasherCavityHeight", Me.UpperWasherCavityHeight)

        LastStyleParameterDictionary.Add("RailGuideLengthReduction", Me.RailGuideLengthReduction)
        LastStyleParameterDictionary.Add("PercentAlongDorsalProfileOfCutPosition", Me.PercentAlongDorsalProfileOfCutPosition)
        LastStyleParameterDictionary.Add("PercentAlongLastBottomWidthOfCutPosition", Me.PercentAlongLastBottomWidthOfCutPosition)
        LastStyleParameterDictionary.Add("TiltOfCutFromInstepGirthPlane", Me.TiltOfCutFromInstepGirthPlane)
        LastStyleParameterDictionary.Add("RailGuideClearance", Me.RailGuideClearance)
        LastStyleParameterDictionary.Add("MovingScrewHoleRadius", Me.MovingScrewHoleRadius)
        LastStyleParameterDictionary.Add("StationaryScrewHoleRadius", Me.StationaryScrewHoleRadius)
        LastStyleParameterDictionary.Add("ThicknessAboveFasteners", Me.ThicknessAboveFasteners)
        LastStyleParameterDictionary.Add("ExtraGrooveDepthForScrewCavities", Me.ExtraGrooveDepthForScrewCavities)
        LastStyleParameterDictionary.Add("ExtraGrooveDepthForSquareWasher", Me.ExtraGrooveDepthForSquareWasher)
        LastStyleParameterDictionary.Add("LowerWasherCavityWidth", Me.LowerWasherCavityWidth)
        LastStyleParameterDictionary.Add("LowerWasherCavityHeight", Me.LowerWasherCavityHeight)

        LastStyleParameterDictionary.Add("NutCavityWidth", Me.NutCavityWidth)
        LastStyleParameterDictionary.Add("MovingScrewHoleSetBack", Me.MovingScrewHoleSetBack)
        LastStyleParameterDictionary.Add("FilletRadMultiplier", Me.FilletRadMultiplier)

        LastStyleParameterDictionary.Add("MaxRGSF", Me.MaxRGSF)
        LastStyleParameterDictionary.Add("MaxRGLSF", Me.MaxRGLSF)
        LastStyleParameterDictionary.Add("RGSFBackOff", Me.RGSFBackOff)
        LastStyleParameterDictionary.Add("LockingScrewSpaceWithoutContact", Me.LockingScrewSpaceWithoutContact)
        LastStyleParameterDictionary.Add("LockGrooveWidth", Me.LockGrooveWidth)
        LastStyleParameterDictionary.Add("LockGrooveDepth", Me.LockGrooveDepth)
        LastStyleParameterDictionary.Add("DistFromArrowCorner", Me.DistFromArrowCorner)
        ' Names such as LockScrewHeadHoleDiamter and the Thymbol entries must be looked up spelled
        ' exactly as they stand here, or the lookup misses.
        LastStyleParameterDictionary.Add("LockScrewHeadHoleDiamter", Me.LockScrewHeadHoleDiamter)
        LastStyleParameterDictionary.Add("LockScrewNeckHoleDiamter", Me.LockScrewNeckHoleDiamter)
        LastStyleParameterDictionary.Add("LockScrewNeckLength", Me.LockScrewNeckLength)
        LastStyleParameterDictionary.Add("MaterialWidthBeyondLockGrooveStop", Me.MaterialWidthBeyondLockGrooveStop)

        LastStyleParameterDictionary.Add("MaterialWidthBeyondLockGrooveStart", Me.MaterialWidthBeyondLockGrooveStart)
        LastStyleParameterDictionary.Add("MetalSpring", Me.MetalSpring)
        LastStyleParameterDictionary.Add("PercentAlongDorsalProfileOfAlphaCutPosition", Me.PercentAlongDorsalProfileOfAlphaCutPosition)
        LastStyleParameterDictionary.Add("MinThimbleClearance", Me.MinThimbleClearance)

        ' Paired names such as TiltFromInstepGirthPlaneDegrees and TiltFromInstepGirthPlane are
        ' stored as two independent entries. This method copies each one as it stands, does not
        ' derive one from the other and does not check that they agree.
        LastStyleParameterDictionary.Add("TiltFromInstepGirthPlaneDegrees", Me.TiltFromInstepGirthPlaneDegrees)
        LastStyleParameterDictionary.Add("TiltFromInstepGirthPlane", Me.TiltFromInstepGirthPlane)
        LastStyleParameterDictionary.Add("TiltFromWedgeAngleDegrees", Me.TiltFromWedgeAngleDegrees)
        LastStyleParameterDictionary.Add("TiltFromWedgeAnglePerp", Me.TiltFromWedgeAnglePerp)
        LastStyleParameterDictionary.Add("AlphaCutTiltFromMainPlaneDegrees", Me.AlphaCutTiltFromMainPlaneDegrees)
        LastStyleParameterDictionary.Add("AlphaCutTiltFromMainPlane", Me.AlphaCutTiltFromMainPlane)
        LastStyleParameterDictionary.Add("PercentDistanceOfRotationCenterFromBottom", Me.PercentDistanceOfRotationCenterFromBottom)
        LastStyleParameterDictionary.Add("DistanceOfRotationCenterFromBottom", Me.DistanceOfRotationCenterFromBottom)
        LastStyleParameterDictionary.Add("DiscRadius", Me.DiscRadius)
        LastStyleParameterDictionary.Add("DistanceBetweenDiscs", Me.DistanceBetweenDiscs)
        LastStyleParameterDictionary.Add("LateralOffsetToSpringCenter", Me.LateralOffsetToSpringCenter)

        LastStyleParameterDictionary.Add("DiscWidth", Me.DiscWidth)
        LastStyleParameterDictionary.Add("DiscWiggleRoom", Me.DiscWiggleRoom)
        LastStyleParameterDictionary.Add("SpringPathRotationDegrees", Me.SpringPathRotationDegrees)
        LastStyleParameterDictionary.Add("SpringPathRotation", Me.SpringPathRotation)
        LastStyleParameterDictionary.Add("SpringPathRotationFromWedgeAngle", Me.SpringPathRotationFromWedgeAngle)


        LastStyleParameterDictionary.Add("SpringPathOffset", Me.SpringPathOffset)
        LastStyleParameterDictionary.Add("SpringPinHoleSpacing", Me.SpringPinHoleSpacing)
        LastStyleParameterDictionary.Add("SpringPinHoleDiameter", Me.SpringPinHoleDiameter)
        LastStyleParameterDictionary.Add("SpringChannelExtraLengthPerSide", Me.SpringChannelExtraLengthPerSide)
        LastStyleParameterDictionary.Add("SpringChannelHeight", Me.SpringChannelHeight)
        LastStyleParameterDictionary.Add("SpringChannelExtraHeight", Me.SpringChannelExtraHeight)
        LastStyleParameterDictionary.Add("SpringChannelWidth", Me.SpringChannelWidth)
        LastStyleParameterDictionary.Add("JointSlippageCompensation", Me.JointSlippageCompensation)

        LastStyleParameterDictionary.Add("EllipseLength", Me.EllipseLength)
        LastStyleParameterDictionary.Add("EllipseHeight", Me.EllipseHeight)
        LastStyleParameterDictionary.Add("EllipseOffset", Me.EllipseOffset)
        LastStyleParameterDictionary.Add("SpringStretch", Me.SpringStretch)
        ' This is the final key added. If any earlier Add throws, this key and every key between
        ' the failing one and here are absent from the dictionary.
        LastStyleParameterDictionary.Add("SpringHoleDiameter", Me.SpringHoleDiameter)

    End Sub
#End Region

End Class
