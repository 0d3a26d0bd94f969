' Declares state for the partial Bottom class. It holds Rhino geometry: NurbsCurve sole outlines,
' Brep bodies and cutters, a SubD body, local planes, and annotation dimensions with their helper
' curves. Many items come in sets that share a name stem, with a geometry property, a String
' property and a Guid property. There are only auto-properties and no logic, so no call order is
' imposed here, and values persist on the instance between calls made by other parts of the class.
Imports Rhino.Geometry

Partial Public Class Bottom
#Region "Sole exterior dimensions"
    ' Sole exterior dimensions
    Public Property CSBHeelBack As NurbsCurve ' CSB cylinder posterior side
    ''' <summary>
    ''' Together with CSBHeelBack there are eight NurbsCurve properties, one per cylinder side. They
    ''' are typed as NurbsCurve and not Curve, so a general Curve result must be converted, for
    ''' example with ToNurbsCurve, before it is stored.
    ''' </summary>
    Public Property CSBHeel As NurbsCurve ' CSB cylinder heel side
    Public Property CSBArch As NurbsCurve ' CSB cylinder arch side
    Public Property CSBInstep As NurbsCurve ' CSB cylinder instep side
    Public Property CSBWaist As NurbsCurve ' CSB cylinder waist side
    Public Property CSBBall As NurbsCurve ' CSB cylinder ball side
    Public Property CSBToe As NurbsCurve ' CSB cylinder toe side
    Public Property CSBToeFront As NurbsCurve ' CSB cylinder front of toe
#End Region

#Region "Strings"

    ''' <summary>
    ''' Each String here matches a geometry or ID property by name. As auto-properties they start as
    ''' Nothing, not as an empty string, until assigned.
    ''' </summary>
    Public Property HeelBottomEdgeString As String
    Public Property ProfileString As String
    Public Property MedialQuadrantCurveString As String
    Public Property LateralQuadrantCurveString As String
    Public Property QuadrantCurveString As String
    Public Property MedialMidwayCurveString As String
    Public Property LateralMidwayCurveString As String
    Public Property MidwayCurveString As String
    Public Property CSBString As String
    Public Property CSTString As String
    Public Property CSBHeelBackString As String
    Public Property CSBHeelString As String
    Public Property CSBArchString As String
    Public Property CSBInstepString As String
    Public Property CSBWaistString As String
    Public Property CSBBallString As String
    Public Property CSBToeString As String
    Public Property CSBToeFrontString As String

#End Region

#Region "IDs"

    ''' <summary>
    ''' Guid is a structure, so these IDs can never be Nothing. An unassigned ID holds Guid.Empty,
    ''' which is what a caller must compare against to tell whether an ID was ever recorded.
    ''' </summary>
    Public Property HeelBottomEdgeID As Guid
    ''' <summary>
    ''' Unlike HeelBottomEdgeID, ScalpEndEdgeID has no String or geometry partner declared in this
    ''' class.
    ''' </summary>
    Public Property ScalpEndEdgeID As Guid
    Public Property ProfileID As Guid
    Public Property MedialQuadrantCurveID As Guid
    Public Property LateralQuadrantCurveID As Guid
    Public Property QuadrantCurveID As Guid
    Public Property MedialMidwayCurveID As Guid
    Public Property LateralMidwayCurveID As Guid
    Public Property MidwayCurveID As Guid
    Public Property CSBID As Guid
    Public Property CSTID As Guid
    Public Property CSBHeelBackID As Guid
    Public Property CSBHeelID As Guid
    Public Property CSBArchID As Guid
    Public Property CSBInstepID As Guid
    Public Property CSBWaistID As Guid
    Public Property CSBBallID As Guid
    Public Property CSBToeID As Guid
    Public Property CSBToeFrontID As Guid

#End Region
    ''' <summary>
    ''' Brep is a reference type, so this and every other Brep property below stays Nothing until
    ''' something assigns it, and readers must allow for that.
    ''' </summary>
    Public Property SupportSideWallAnteriorOffsetExtended As Brep

    Public Property HeelFrontCutterBrep As Brep ' Tool Solid to create the posterior face of the bottom body

    Public Property HeelFront As Brep ' Tool brep to create the posterior face

    ' Part Bodies
#Region "Bodies"

    ''' <summary>
    ''' BodyMain pairs with BodyMainString here and with BodyMainID in the Body IDs region.
    ''' </summary>
    Public Property BodyMain As Brep
    Public Property BodyMainString As String

    Public Property BodyExtra As Brep

    Public Property BodyExtraString As String

    ''' <summary>
    ''' SubD is a separate RhinoCommon type from Brep, so BodyMainSubD and BodyMain are independent
    ''' objects. Each has its own String and its own ID (BodyMainSubDID).
    ''' </summary>
    Public Property BodyMainSubD As SubD
    Public Property BodyMainSubDString As String

    ' Body Solid dependencies

    '-List of Objects used create body solids

    'Exterior extruded breps representing the body solid before fitting on support

    Public Property OffsetBLB As Brep
    ''' <summary>
    ''' OffsetBLB, declared just above, has no String partner, while OffsetBLT and OffsetBAT each
    ''' have one.
    ''' </summary>
    Public Property OffsetBLT As Brep
    Public Property OffsetBLTString As String
    Public Property OffsetBAT As Brep
    Public Property OffsetBATString As String
    Public Property BottomProfileCurveExtrudedSurfaceBrep As Brep
    Public Property BottomProfileCurveExtrudedSurfaceBrepString As String

    ' Heel cap
    Public Property HeelTop As Brep

    'Support Solidification
    '- the body solids need to be trimmed and joined to form part of the support
    Public Property BodySoleCutterMain As Brep
    Public Property BodySoleCutterHeel As Brep
    ''' <summary>
    ''' The joined and trimmed cutters have their own properties, so storing a result here does not
    ''' overwrite BodySoleCutterMain or BodySoleCutterHeel.
    ''' </summary>
    Public Property BodySoleCutterJoined As Brep
    Public Property BodySoleCutterHeelTrimmed As Brep
    Public Property BodySoleCutterMainTrimmed As Brep

    ' Extended Support Surfaces and Objects created for support solidification
    Public Property SupportSideWallExtendedFurtherAndOffset As Brep
    ''' <summary>
    ''' Pairs by name with BodyScrapID and BodyScrapSecondaryID in the Body IDs region.
    ''' </summary>
    Public Property BodyScrapCutter As Brep

#End Region

    Public Property SoleBottom As Brep
    Public Property BottomSideWall As Brep
#Region "Body IDs"

    ''' <summary>
    ''' The three Secondary IDs have no Brep property declared beside them, so they exist here only
    ''' as IDs.
    ''' </summary>
    Public Property BodyMainID As Guid
    Public Property BodyExtraID As Guid
    Public Property BodyMainSubDID As Guid
    Public Property BodyMainSecondaryID As Guid
    Public Property BodyScrapID As Guid
    Public Property BodyScrapSecondaryID As Guid
    Public Property BodySoleID As Guid
    Public Property BodySoleSecondaryID As Guid
#End Region

    ''' <summary>
    ''' Plane is a structure, so an unassigned plane here is the default structure with zero axes,
    ''' not Plane.WorldXY. Code reading these must make sure they were set first.
    ''' </summary>
    Public Property HeelProfileLocalPlane As Plane
    Public Property HeelQuadrantLocalPlane As Plane
    Public Property HeelMidwayLocalPlane As Plane

    ' Dimensions
#Region "Dimensions"
    ''' <summary>
    ''' The dimensions use three RhinoCommon annotation types: AngularDimension for angles,
    ''' RadialDimension for droops and extra space, and LinearDimension for lengths, widths and
    ''' thicknesses.
    ''' </summary>
    Public Property DPlatformToeExitAngle As AngularDimension ' Measures the toe exit angle in XY view
    Public Property DExtraSpaceUnderBallFromPlatform As RadialDimension

    Public Property DExtraSpaceUnderToeFromPlatform As RadialDimension

    Public Property DTopPieceThickness As LinearDimension

    ' HEEL
    Public Property DHeelGapTotal As LinearDimension
    Public Property DHeelTopLength As LinearDimension
    Public Property DBottomBodyThicknessUnderBall As LinearDimension
    Public Property DBottomBodyThicknessUnderToe As LinearDimension
    ''' <summary>
    ''' The droop values at heel, ball and toe are stored as RadialDimension, like the extra space
    ''' under ball and toe, and not as LinearDimension.
    ''' </summary>
    Public Property DDroopAtHeel As RadialDimension
    Public Property DDroopAtBall As RadialDimension
    Public Property DDroopAtToe As RadialDimension

    ''' <summary>
    ''' Each heel bottom offset, length and width is held twice, once per target (heel bottom and
    ''' heel profile or quadrant). The two copies are separate objects and can hold different
    ''' values.
    ''' </summary>
    Public Property DHeelBottomForwardOffsetForHeelBottom As LinearDimension
    Public Property DHeelBottomForwardOffsetForHeelProfile As LinearDimension
    Public Property DHeelBottomLengthForHeelBottom As LinearDimension
    Public Property DHeelBottomLengthForHeelProfile As LinearDimension
    Public Property DHeelBottomWidthForHeelBottom As LinearDimension
    Public Property DHeelBottomWidthForHeelQuadrant As LinearDimension

    ''' <summary>
    ''' Each border set groups two LinearDimension values with suffixes CPp and CPa and three Curve
    ''' properties numbered 1 to 3. The same five-member shape repeats for the lateral and support
    ''' bottom borders below, so adding a border means declaring all five.
    ''' </summary>
    Public Property DPosteriorMedialBorderCPp As LinearDimension
    Public Property DPosteriorMedialBorderCPa As LinearDimension
    Public Property DPosteriorMedialBorder1 As Curve
    Public Property DPosteriorMedialBorder2 As Curve
    Public Property DPosteriorMedialBorder3 As Curve

    Public Property DPosteriorLateralBorderCPp As LinearDimension
    Public Property DPosteriorLateralBorderCPa As LinearDimension
    Public Property DPosteriorLateralBorder1 As Curve
    Public Property DPosteriorLateralBorder2 As Curve
    Public Property DPosteriorLateralBorder3 As Curve

    ''' <summary>
    ''' The support bottom border sets cover all four combinations of medial or lateral with
    ''' posterior or anterior, each in the same CPp, CPa and three-curve shape.
    ''' </summary>
    Public Property DSupportBottomBorderXYMedialPosteriorCPp As LinearDimension
    Public Property DSupportBottomBorderXYMedialPosteriorCPa As LinearDimension
    Public Property DSupportBottomBorderXYMedialPosterior1 As Curve
    Public Property DSupportBottomBorderXYMedialPosterior2 As Curve
    Public Property DSupportBottomBorderXYMedialPosterior3 As Curve

    Public Property DSupportBottomBorderXYLateralPosteriorCPp As LinearDimension
    Public Property DSupportBottomBorderXYLateralPosteriorCPa As LinearDimension
    Public Property DSupportBottomBorderXYLateralPosterior1 As Curve
    Public Property DSupportBottomBorderXYLateralPosterior2 As Curve
    Public Property DSupportBottomBorderXYLateralPosterior3 As Curve

    Public Property DSupportBottomBorderXYMedialAnteriorCPp As LinearDimension
    Public Property DSupportBottomBorderXYMedialAnteriorCPa As LinearDimension
    Public Property DSupportBottomBorderXYMedialAnterior1 As Curve
    Public Property DSupportBottomBorderXYMedialAnterior2 As Curve
    Public Property DSupportBottomBorderXYMedialAnterior3 As Curve

    Public Property DSupportBottomBorderXYLateralAnteriorCPp As LinearDimension
    Public Property DSupportBottomBorderXYLateralAnteriorCPa As LinearDimension
    Public Property DSupportBottomBorderXYLateralAnterior1 As Curve
    Public Property DSupportBottomBorderXYLateralAnterior2 As Curve
    Public Property DSupportBottomBorderXYLateralAnterior3 As Curve

    ''' <summary>
    ''' The vector to the midpoint is kept as two separate LinearDimension values, one for X and one
    ''' for Y, for each side.
    ''' </summary>
    Public Property DSupportBottomBorderXYMedialVectorToMidPointX As LinearDimension
    Public Property DSupportBottomBorderXYMedialVectorToMidPointY As LinearDimension
    Public Property DSupportBottomBorderXYLateralVectorToMidPointX As LinearDimension
    Public Property DSupportBottomBorderXYLateralVectorToMidPointY As LinearDimension

    ''' <summary>
    ''' The heel front profile is split into an inferior part and a superior part, each with CPi and
    ''' CPs dimensions and three curves. The radius and angle to the inflection point and the
    ''' inflection angle sit between them.
    ''' </summary>
    Public Property DHeelFrontProfileRadiusToInflectionPoint As LinearDimension
    Public Property DHeelFrontProfileAngleToInflectionPoint As AngularDimension
    Public Property DHeelFrontProfileInferiorCPi As LinearDimension
    Public Property DHeelFrontProfileInferiorCPs As LinearDimension
    Public Property DHeelFrontProfileInferior1 As Curve
    Public Property DHeelFrontProfileInferior2 As Curve
    Public Property DHeelFrontProfileInferior3 As Curve
    Public Property DHeelFrontProfileInferiorStartAngle As AngularDimension
    Public Property DHeelFrontProfileInflectionAngle As AngularDimension
    Public Property DHeelFrontProfileSuperiorCPi As LinearDimension
    Public Property DHeelFrontProfileSuperiorCPs As LinearDimension
    Public Property DHeelFrontProfileSuperior1 As Curve
    Public Property DHeelFrontProfileSuperior2 As Curve
    Public Property DHeelFrontProfileSuperior3 As Curve
    Public Property DHeelFrontProfileSuperiorEndAngle As AngularDimension

    ''' <summary>
    ''' The corner extension curves use the CPi and CPs naming with a single start angle per side,
    ''' while the border sets above use CPp and CPa.
    ''' </summary>
    Public Property DMedialCornerExtensionCurveStartAngle As AngularDimension
    Public Property DMedialCornerExtensionCurveCPi As LinearDimension
    Public Property DMedialCornerExtensionCurveCPs As LinearDimension
    Public Property DMedialCornerExtensionCurve1 As Curve
    Public Property DMedialCornerExtensionCurve2 As Curve
    Public Property DMedialCornerExtensionCurve3 As Curve
    Public Property DLateralCornerExtensionCurveStartAngle As AngularDimension
    Public Property DLateralCornerExtensionCurveCPi As LinearDimension
    Public Property DLateralCornerExtensionCurveCPs As LinearDimension
    Public Property DLateralCornerExtensionCurve1 As Curve
    Public Property DLateralCornerExtensionCurve2 As Curve
    Public Property DLateralCornerExtensionCurve3 As Curve

    ''' <summary>
    ''' Corner curves follow the same start angle, CPi, CPs and three-curve shape as the corner
    ''' extension curves.
    ''' </summary>
    Public Property DMedialCornerCurveStartAngle As AngularDimension
    Public Property DMedialCornerCurveCPi As LinearDimension
    Public Property DMedialCornerCurveCPs As LinearDimension
    Public Property DMedialCornerCurve1 As Curve
    Public Property DMedialCornerCurve2 As Curve
    Public Property DMedialCornerCurve3 As Curve
    Public Property DLateralCornerCurveStartAngle As AngularDimension

    Public Property DLateralCornerCurveCPi As LinearDimension
    Public Property DLateralCornerCurveCPs As LinearDimension
    Public Property DLateralCornerCurve1 As Curve
    Public Property DLateralCornerCurve2 As Curve
    Public Property DLateralCornerCurve3 As Curve

    ''' <summary>
    ''' Quadrant curves carry both a start angle and an end angle, while the corner sets above have
    ''' only a start angle.
    ''' </summary>
    Public Property DMedialQuadrantCurveStartAngle As AngularDimension
    Public Property DMedialQuadrantCurveEndAngle As AngularDimension
    Public Property DMedialQuadrantCurveCPi As LinearDimension
    Public Property DMedialQuadrantCurveCPs As LinearDimension
    Public Property DMedialQuadrantCurve1 As Curve
    Public Property DMedialQuadrantCurve2 As Curve
    Public Property DMedialQuadrantCurve3 As Curve

    Public Property DLateralQuadrantCurveStartAngle As AngularDimension
    Public Property DLateralQuadrantCurveEndAngle As AngularDimension
    Public Property DLateralQuadrantCurveCPi As LinearDimension
    Public Property DLateralQuadrantCurveCPs As LinearDimension

#End Region
End Class
