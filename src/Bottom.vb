Imports Rhino.Geometry
Imports Rhino
Imports System.Math
Imports Rhino.DocObjects
Imports System.CodeDom
Imports System.Security.Cryptography
Imports BrariRex.Utilities
Imports BrariRex.BuildMeasurements

<System.Serializable()>
Partial Public Class Bottom

#Region " private properies =============================================================="
    ' Medial Midway Curve
    ' Lateral Midway Curve

    ' Curves

    ' Breps

    ' Planes

    ' DIMENSIONS

    Private _DLateralQuadrantCurve1 As Curve
    ''' <summary>
    ''' Because the class is marked Serializable, every field here is part of its serialized state
    ''' unless marked NonSerialized, so renaming or retyping one can stop data serialized before the
    ''' change from loading.
    ''' </summary>
    Private _DLateralQuadrantCurve2 As Curve
    Private _DLateralQuadrantCurve3 As Curve
    ''' <summary>
    ''' The medial midway group uses a layout that the lateral midway group repeats: a start and an
    ''' end AngularDimension, a CPi and a CPs LinearDimension, then three numbered Curve fields.
    ''' </summary>
    Private _DMedialMidwayCurveStartAngle As AngularDimension
    Private _DMedialMidwayCurveEndAngle As AngularDimension
    Private _DMedialMidwayCurveCPi As LinearDimension
    Private _DMedialMidwayCurveCPs As LinearDimension
    ''' <summary>
    ''' Curve is a reference type, so assigning one here stores a reference and not a copy. If the
    ''' same curve object is held elsewhere, a change made through either variable shows in both;
    ''' Curve.DuplicateCurve gives an independent copy.
    ''' </summary>
    Private _DMedialMidwayCurve1 As Curve
    Private _DMedialMidwayCurve2 As Curve
    Private _DMedialMidwayCurve3 As Curve
    Private _DLateralMidwayCurveStartAngle As AngularDimension
    Private _DLateralMidwayCurveEndAngle As AngularDimension
    Private _DLateralMidwayCurveCPi As LinearDimension
    Private _DLateralMidwayCurveCPs As LinearDimension
    Private _DLateralMidwayCurve1 As Curve
    Private _DLateralMidwayCurve2 As Curve
    Private _DLateralMidwayCurve3 As Curve
    ''' <summary>
    ''' The posterior curve is split into an inferior and a superior part. Each part has its own
    ''' CPi/CPs pair and three numbered Curve fields, and the angle and inflection-point fields for
    ''' the whole curve come after both parts.
    ''' </summary>
    Private _DPosteriorCurveInferiorCPi As LinearDimension
    Private _DPosteriorCurveInferiorCPs As LinearDimension
    Private _DPosteriorCurveInferior1 As Curve
    Private _DPosteriorCurveInferior2 As Curve
    Private _DPosteriorCurveInferior3 As Curve
    Private _DPosteriorCurveSuperiorCPi As LinearDimension
    Private _DPosteriorCurveSuperiorCPs As LinearDimension
    Private _DPosteriorCurveSuperior1 As Curve
    Private _DPosteriorCurveSuperior2 As Curve
    Private _DPosteriorCurveSuperior3 As Curve
    ''' <summary>
    ''' Posterior angles are listed in the order inferior start, inflection, superior end, with the
    ''' radius and the angle to the inflection point right after them.
    ''' </summary>
    Private _DPosteriorCurveInferiorStartAngle As AngularDimension
    Private _DPosteriorCurveInflectionAngle As AngularDimension
    Private _DPosteriorCurveSuperiorEndAngle As AngularDimension
    Private _DPosteriorCurveRadiusToInflectionPoint As LinearDimension
    Private _DPosteriorCurveAngleToInflectionPoint As AngularDimension
    ''' <summary>
    ''' Each square bottom corner, medial first and then lateral, keeps X and Y as LinearDimension
    ''' fields and its fillet as a RadialDimension.
    ''' </summary>
    Private _DSquareBottomMedialCornerX As LinearDimension
    Private _DSquareBottomMedialCornerY As LinearDimension
    Private _DSquareBottomMedialCornerFillet As RadialDimension
    Private _DSquareBottomLateralCornerX As LinearDimension
    Private _DSquareBottomLateralCornerY As LinearDimension
    Private _DSquareBottomLateralCornerFillet As RadialDimension
    Private _DSupportToeLateralAngle As RadialDimension
    Private _DSupportToeAnteriorAngle As RadialDimension
    Private _DSupportToeMedialAngle As RadialDimension
    ''' <summary>
    ''' The scalp fields use CPp and CPa suffixes where the posterior and midway groups use CPi and
    ''' CPs. They split into a Scalpp group and a Scalpa group, each with its own pair and three
    ''' numbered Curve fields.
    ''' </summary>
    Private _DScalpQuadrantHeight As LinearDimension
    Private _DScalpQuadrantLength As LinearDimension
    Private _DScalppCPp As LinearDimension
    Private _DScalppCPa As LinearDimension
    Private _DScalpp1 As Curve
    Private _DScalpp2 As Curve
    Private _DScalpp3 As Curve
    Private _DScalpaCPp As LinearDimension
    Private _DScalpaCPa As LinearDimension
    Private _DScalpa1 As Curve
    Private _DScalpa2 As Curve
    Private _DScalpa3 As Curve
    Private _DScalpStartAngle As AngularDimension
    Private _DScalpEndAngle As AngularDimension
    Private _DScalpEndPointFromBallX As LinearDimension
    Private _DScalpEndPointFromBallZ As LinearDimension
    Private _DScalpEndPointCenterSetback As LinearDimension
    Private _DScalpQuadrantAngle As AngularDimension
    ''' <summary>
    ''' This is the last dimension field, and its ID, _DWedgeCutBehindBallLineID, likewise closes
    ''' the ID list.
    ''' </summary>
    Private _DWedgeCutBehindBallLine As RadialDimension

    ' UNIQUE DIMENSION IDS
    Private _DPlatformToeExitAngleID As Guid
    ''' <summary>
    ''' Each ID here shares its name with a dimension field above, with ID added to the end. A
    ''' rename must be made to both fields.
    ''' </summary>
    Private _DExtraSpaceUnderBallFromPlatformID As Guid
    ''' <summary>
    ''' Guid is a structure, so these IDs are never Nothing and copying one copies its value. Two ID
    ''' fields hold the same ID only when their values are equal, not when they share an object.
    ''' </summary>
    Private _DExtraSpaceUnderToeFromPlatformID As Guid
    Private _DTopPieceThicknessID As Guid
    Private _DHeelGapTotalID As Guid
    Private _DHeelTopLengthID As Guid
    Private _DBottomBodyThicknessUnderBallID As Guid
    Private _DBottomBodyThicknessUnderToeID As Guid
    Private _DDroopAtHeelID As Guid
    Private _DDroopAtBallID As Guid
    Private _DDroopAtToeID As Guid
    ''' <summary>
    ''' The heel bottom IDs come in pairs that differ only in their For ending (ForHeelBottom,
    ''' ForHeelProfile, ForHeelQuadrant). A similar-looking name may therefore point at a different
    ''' dimension, so the whole name must match.
    ''' </summary>
    Private _DHeelBottomForwardOffsetForHeelBottomID As Guid
    Private _DHeelBottomForwardOffsetForHeelProfileID As Guid
    Private _DHeelBottomLengthForHeelBottomID As Guid
    Private _DHeelBottomLengthForHeelProfileID As Guid
    Private _DHeelBottomWidthForHeelBottomID As Guid
    Private _DHeelBottomWidthForHeelQuadrantID As Guid
    ''' <summary>
    ''' Border IDs use the CPp/CPa suffixes, as the scalp fields do, while the heel front profile
    ''' and corner curve IDs below use CPi/CPs.
    ''' </summary>
    Private _DPosteriorMedialBorderCPpID As Guid
    Private _DPosteriorMedialBorderCPaID As Guid
    Private _DPosteriorLateralBorderCPpID As Guid
    Private _DPosteriorLateralBorderCPaID As Guid
    Private _DSupportBottomBorderXYMedialPosteriorCPpID As Guid
    Private _DSupportBottomBorderXYMedialPosteriorCPaID As Guid
    Private _DSupportBottomBorderXYLateralPosteriorCPpID As Guid
    Private _DSupportBottomBorderXYLateralPosteriorCPaID As Guid
    Private _DSupportBottomBorderXYMedialAnteriorCPpID As Guid
    Private _DSupportBottomBorderXYMedialAnteriorCPaID As Guid
    Private _DSupportBottomBorderXYLateralAnteriorCPpID As Guid
    Private _DSupportBottomBorderXYLateralAnteriorCPaID As Guid
    ''' <summary>
    ''' The vector-to-midpoint IDs come as an X and a Y per side, giving two for the medial side and
    ''' two for the lateral side.
    ''' </summary>
    Private _DSupportBottomBorderXYMedialVectorToMidPointXID As Guid
    Private _DSupportBottomBorderXYMedialVectorToMidPointYID As Guid
    Private _DSupportBottomBorderXYLateralVectorToMidPointXID As Guid
    Private _DSupportBottomBorderXYLateralVectorToMidPointYID As Guid
    Private _DHeelFrontProfileRadiusToInflectionPointID As Guid
    Private _DHeelFrontProfileAngleToInflectionPointID As Guid
    Private _DHeelFrontProfileInferiorCPiID As Guid
    Private _DHeelFrontProfileInferiorCPsID As Guid
    Private _DHeelFrontProfileInferiorStartAngleID As Guid
    Private _DHeelFrontProfileInflectionAngleID As Guid
    Private _DHeelFrontProfileSuperiorCPiID As Guid
    Private _DHeelFrontProfileSuperiorCPsID As Guid
    Private _DHeelFrontProfileSuperiorEndAngleID As Guid
    ''' <summary>
    ''' The corner and corner extension groups each hold one start angle ID and a CPi/CPs pair,
    ''' medial before lateral. None of them has an end angle ID, unlike the quadrant and midway
    ''' groups below.
    ''' </summary>
    Private _DMedialCornerExtensionCurveStartAngleID As Guid
    Private _DMedialCornerExtensionCurveCPiID As Guid
    Private _DMedialCornerExtensionCurveCPsID As Guid
    Private _DLateralCornerExtensionCurveStartAngleID As Guid
    Private _DLateralCornerExtensionCurveCPiID As Guid
    Private _DLateralCornerExtensionCurveCPsID As Guid
    Private _DMedialCornerCurveStartAngleID As Guid
    Private _DMedialCornerCurveCPiID As Guid
    Private _DMedialCornerCurveCPsID As Guid
    Private _DLateralCornerCurveStartAngleID As Guid
    Private _DLateralCornerCurveCPiID As Guid
    Private _DLateralCornerCurveCPsID As Guid

    ''' <summary>
    ''' The quadrant curve IDs carry both a start and an end angle ID, the same shape as the midway
    ''' curve IDs after them.
    ''' </summary>
    Private _DMedialQuadrantCurveStartAngleID As Guid
    Private _DMedialQuadrantCurveEndAngleID As Guid
    Private _DMedialQuadrantCurveCPiID As Guid
    Private _DMedialQuadrantCurveCPsID As Guid
    Private _DLateralQuadrantCurveStartAngleID As Guid
    Private _DLateralQuadrantCurveEndAngleID As Guid
    Private _DLateralQuadrantCurveCPiID As Guid
    Private _DLateralQuadrantCurveCPsID As Guid
    ''' <summary>
    ''' From the midway curve IDs onward, this list follows the order of the dimension fields at the
    ''' top of the class. A new dimension field and its ID can therefore go in matching positions.
    ''' </summary>
    Private _DMedialMidwayCurveStartAngleID As Guid
    Private _DMedialMidwayCurveEndAngleID As Guid
    Private _DMedialMidwayCurveCPiID As Guid
    Private _DMedialMidwayCurveCPsID As Guid
    Private _DLateralMidwayCurveStartAngleID As Guid
    Private _DLateralMidwayCurveEndAngleID As Guid
    Private _DLateralMidwayCurveCPiID As Guid
    Private _DLateralMidwayCurveCPsID As Guid
    Private _DPosteriorCurveInferiorCPiID As Guid
    Private _DPosteriorCurveInferiorCPsID As Guid
    ''' <summary>
    ''' In this ID list, only the posterior curve's numbered Curve fields have Guids of their own.
    ''' The other numbered Curve fields have no ID.
    ''' </summary>
    Private _DPosteriorCurveInferior1ID As Guid
    Private _DPosteriorCurveInferior2ID As Guid
    Private _DPosteriorCurveInferior3ID As Guid
    ''' <summary>
    ''' The superior part repeats the inferior pattern: CPi, CPs, then one ID for each of its three
    ''' numbered curves.
    ''' </summary>
    Private _DPosteriorCurveSuperiorCPiID As Guid
    Private _DPosteriorCurveSuperiorCPsID As Guid
    Private _DPosteriorCurveSuperior1ID As Guid
    Private _DPosteriorCurveSuperior2ID As Guid
    Private _DPosteriorCurveSuperior3ID As Guid
    Private _DPosteriorCurveInferiorStartAngleID As Guid
    Private _DPosteriorCurveInflectionAngleID As Guid
    Private _DPosteriorCurveSuperiorEndAngleID As Guid
    Private _DPosteriorCurveRadiusToInflectionPointID As Guid
    Private _DPosteriorCurveAngleToInflectionPointID As Guid
    ''' <summary>
    ''' These IDs mirror the square bottom fields at the top: X, Y and fillet for the medial corner,
    ''' then the same three for the lateral corner.
    ''' </summary>
    Private _DSquareBottomMedialCornerXID As Guid
    Private _DSquareBottomMedialCornerYID As Guid
    Private _DSquareBottomMedialCornerFilletID As Guid
    Private _DSquareBottomLateralCornerXID As Guid
    Private _DSquareBottomLateralCornerYID As Guid
    Private _DSquareBottomLateralCornerFilletID As Guid
    Private _DSupportToeLateralAngleID As Guid
    Private _DSupportToeAnteriorAngleID As Guid
    ''' <summary>
    ''' VB identifiers are case-insensitive, so this "Id" spelling names the same thing as "ID". A
    ''' second field spelled _DSupportToeMedialAngleID would be a duplicate declaration.
    ''' </summary>
    Private _DSupportToeMedialAngleId As Guid
    ''' <summary>
    ''' The scalp IDs keep the order of the scalp dimension fields at the top, from quadrant height
    ''' and length through the CPp/CPa pairs and angles to the end point and quadrant angle IDs.
    ''' </summary>
    Private _DScalpQuadrantHeightID As Guid
    Private _DScalpQuadrantLengthID As Guid
    Private _DScalppCPpID As Guid
    Private _DScalppCPaID As Guid
    Private _DScalpaCPpID As Guid
    Private _DScalpaCPaID As Guid
    Private _DScalpStartAngleID As Guid
    Private _DScalpEndAngleID As Guid
    Private _DScalpEndPointFromBallXID As Guid
    Private _DScalpEndPointFromBallZID As Guid
    Private _DScalpEndPointCenterSetbackID As Guid
    Private _DScalpQuadrantAngleID As Guid
    Private _DWedgeCutBehindBallLineID As Guid
    Private _Mc As Point3d
    ''' <summary>
    ''' Point3d is a structure, so these fields are never Nothing and are copied on every read. To
    ''' move one of these points, assign a new value to the field; changing the X, Y or Z of a copy
    ''' leaves the field unchanged.
    ''' </summary>
    Private _MedialTransition As Point3d
    Private _LateralTransition As Point3d
    ''' <summary>
    ''' Like the transition points, this is a Point3d, so until it is assigned it holds the default
    ''' (0,0,0). An unassigned center therefore cannot be told apart from one set to the origin.
    ''' </summary>
    Private _ScalpEndPointCenter As Point3d

#End Region
End Class
