' Declares the shared state of the partial Bottom class as auto-implemented properties, with no
' logic of their own. Most of the Double values come in pairs: a base value and a partner with the
' Mult suffix. The CP-suffixed control values and the fixed material thicknesses have no such
' partner, and only the thickness comments give a unit (mm). The NurbsCurve properties from
' Rhino.Geometry are split by their own comments into calculation curves, display curves and
' curves attached by offset to a host curve's closest point, so any code that reads one depends on
' other code having assigned it first. Until assignment the Doubles hold zero, and each NurbsCurve
' and the SupportToeCurves list hold Nothing.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Commands

Partial Public Class Bottom

#Region "Properties and Variables"

    'DECLARE SOLNETIA POINTS
    'SoleWallThicknessOffset
    'SoleWallThicknessOffsetMult
    Property SoleWallThicknessOffsetMult As Double

    'SoleThicknessUnderBall
    Property SoleThicknessUnderBall As Double

    'SoleThicknessUnderBallMult
    Property SoleThicknessUnderBallMult As Double

    'SoleThicknessUnderToe
    Property SoleThicknessUnderToe As Double

    'SoleThicknessUnderToeMult
    Property SoleThicknessUnderToeMult As Double

    'DroopAtHeelMult
    Property DroopAtHeelMult As Double

    'DroopAtHeel
    Property DroopAtHeel As Double

    'DroopAtBallMult
    Property DroopAtBallMult As Double

    'DroopAtBall
    Property DroopAtBall As Double

    'DroopAtToeMult
    Property DroopAtToeMult As Double

    'DroopAtToe
    Property DroopAtToe As Double

    'PlatformToeExitAngle
    Property PlatformToeExitAngle As Double

    'PlatformToeExitAngleMult
    Property PlatformToeExitAngleMult As Double

    'HEEL___________

    'HeelBottomForwardOffset
    Property HeelBottomForwardOffset As Double

    'HeelBottomForwardOffsetMult
    Property HeelBottomForwardOffsetMult As Double

    'HeelBottomLength
    Property HeelBottomLength As Double

    'HeelBottomLengthMult
    Property HeelBottomLengthMult As Double

    'HeelBottomWidth
    Property HeelBottomWidth As Double

    'HeelBottomWidthMult
    Property HeelBottomWidthMult As Double

    'PosteriorMedialBorderCPp
    Property PosteriorMedialBorderCPp As Double

    'PosteriorMedialBorderCPa
    Property PosteriorMedialBorderCPa As Double

    'PosteriorLateralBorderCPp
    Property PosteriorLateralBorderCPp As Double

    'PosteriorLateralBorderCPa
    Property PosteriorLateralBorderCPa As Double

    'SupportBottomBorderXYMedialPosteriorCPp
    Property SupportBottomBorderXYMedialPosteriorCPp As Double

    'SupportBottomBorderXYMedialPosteriorCPa
    Property SupportBottomBorderXYMedialPosteriorCPa As Double

    'SupportBottomBorderXYLateralPosteriorCPp
    Property SupportBottomBorderXYLateralPosteriorCPp As Double

    'SupportBottomBorderXYLateralPosteriorCPa
    Property SupportBottomBorderXYLateralPosteriorCPa As Double

    '______________

    'SupportBottomBorderXYMedialAnteriorCPp
    Property SupportBottomBorderXYMedialAnteriorCPp As Double

    'SupportBottomBorderXYMedialAnteriorCPa
    Property SupportBottomBorderXYMedialAnteriorCPa As Double

    'SupportBottomBorderXYLateralAnteriorCPp
    Property SupportBottomBorderXYLateralAnteriorCPp As Double

    'SupportBottomBorderXYLateralAnteriorCPa
    Property SupportBottomBorderXYLateralAnteriorCPa As Double

    'SupportBottomBorderXYMedialVectorToMidPointX
    Property SupportBottomBorderXYMedialVectorToMidPointX As Double

    'SupportBottomBorderXYMedialVectorToMidPointXMult
    Property SupportBottomBorderXYMedialVectorToMidPointXMult As Double

    'SupportBottomBorderXYMedialVectorToMidPointY
    Property SupportBottomBorderXYMedialVectorToMidPointY As Double

    'SupportBottomBorderXYMedialVectorToMidPointYMult
    Property SupportBottomBorderXYMedialVectorToMidPointYMult As Double

    'SupportBottomBorderXYLateralVectorToMidPointX
    Property SupportBottomBorderXYLateralVectorToMidPointX As Double

    'SupportBottomBorderXYLateralVectorToMidPointXMult
    Property SupportBottomBorderXYLateralVectorToMidPointXMult As Double

    'SupportBottomBorderXYLateralVectorToMidPointY
    Property SupportBottomBorderXYLateralVectorToMidPointY As Double

    'SupportBottomBorderXYLateralVectorToMidPointYMult
    Property SupportBottomBorderXYLateralVectorToMidPointYMult As Double

    'HeelFrontProfileRadiusToInflectionPoint
    Property HeelFrontProfileRadiusToInflectionPoint As Double

    'HeelFrontProfileRadiusToInflectionPointMult
    Property HeelFrontProfileRadiusToInflectionPointMult As Double

    'HeelFrontProfileAngleToInflectionPoint
    Property HeelFrontProfileAngleToInflectionPoint As Double

    'HeelFrontProfileAngleToInflectionPointMult
    Property HeelFrontProfileAngleToInflectionPointMult As Double

    'HeelFrontProfileInferiorCPi
    Property HeelFrontProfileInferiorCPi As Double

    'HeelFrontProfileInferiorCPs
    Property HeelFrontProfileInferiorCPs As Double

    'HeelFrontProfileSuperiorCPi
    Property HeelFrontProfileSuperiorCPi As Double

    'HeelFrontProfileSuperiorCPs
    Property HeelFrontProfileSuperiorCPs As Double

    'HeelFrontProfileInferiorStartAngle
    Property HeelFrontProfileInferiorStartAngle As Double

    'HeelFrontProfileInferiorStartAngleMult
    Property HeelFrontProfileInferiorStartAngleMult As Double

    'HeelFrontProfileInflectionAngle
    Property HeelFrontProfileInflectionAngle As Double

    'HeelFrontProfileInflectionAngleMult
    Property HeelFrontProfileInflectionAngleMult As Double

    'HeelFrontProfileSuperiorEndAngle
    Property HeelFrontProfileSuperiorEndAngle As Double

    'HeelFrontProfileSuperiorEndAngleMult
    Property HeelFrontProfileSuperiorEndAngleMult As Double

    'MedialQuadrantCurveStartAngle
    Property MedialQuadrantCurveStartAngle As Double

    'MedialQuadrantCurveStartAngleMult
    Property MedialQuadrantCurveStartAngleMult As Double

    'MedialQuadrantCurveEndAngle
    Property MedialQuadrantCurveEndAngle As Double

    'MedialQuadrantCurveEndAngleMult
    Property MedialQuadrantCurveEndAngleMult As Double

    'MedialQuadrantCurveCPi
    Property MedialQuadrantCurveCPi As Double

    'MedialQuadrantCurveCPs
    Property MedialQuadrantCurveCPs As Double

    'LateralQuadrantCurveStartAngle
    Property LateralQuadrantCurveStartAngle As Double

    'LateralQuadrantCurveStartAngleMult
    Property LateralQuadrantCurveStartAngleMult As Double

    'LateralQuadrantCurveEndAngle
    Property LateralQuadrantCurveEndAngle As Double

    'LateralQuadrantCurveEndAngleMult
    Property LateralQuadrantCurveEndAngleMult As Double

    'LateralQuadrantCurveCPi
    Property LateralQuadrantCurveCPi As Double

    'LateralQuadrantCurveCPs
    Property LateralQuadrantCurveCPs As Double

    'MedialMidwayCurveStartAngle
    Property MedialMidwayCurveStartAngle As Double

    'MedialMidwayCurveStartAngleMult
    Property MedialMidwayCurveStartAngleMult As Double

    'MedialMidwayCurveEndAngle
    Property MedialMidwayCurveEndAngle As Double

    'MedialMidwayCurveEndAngleMult
    Property MedialMidwayCurveEndAngleMult As Double

    'MedialMidwayCurveCPi
    Property MedialMidwayCurveCPi As Double

    'MedialMidwayCurveCPs
    Property MedialMidwayCurveCPs As Double

    'LateralMidwayCurveStartAngle
    Property LateralMidwayCurveStartAngle As Double

    'LateralMidwayCurveStartAngleMult
    Property LateralMidwayCurveStartAngleMult As Double

    'LateralMidwayCurveEndAngle
    Property LateralMidwayCurveEndAngle As Double

    'LateralMidwayCurveEndAngleMult
    Property LateralMidwayCurveEndAngleMult As Double

    'LateralMidwayCurveCPi
    Property LateralMidwayCurveCPi As Double

    'LateralMidwayCurveCPs
    Property LateralMidwayCurveCPs As Double

    'WedgeCutBehindBallLine
    Property WedgeCutBehindBallLine As Double

    'WedgeCutBehindBallLineMult
    Property WedgeCutBehindBallLineMult As Double

    'PosteriorCurveInferiorCPi
    Property PosteriorCurveInferiorCPi As Double

    'PosteriorCurveInferiorCPs
    Property PosteriorCurveInferiorCPs As Double

    'PosteriorCurveSuperiorCPi
    Property PosteriorCurveSuperiorCPi As Double

    'PosteriorCurveSuperiorCPs
    Property PosteriorCurveSuperiorCPs As Double

    'PosteriorCurveInferiorStartAngle
    Property PosteriorCurveInferiorStartAngle As Double

    'PosteriorCurveInferiorStartAngleMult
    Property PosteriorCurveInferiorStartAngleMult As Double

    'PosteriorCurveInflectionAngle
    Property PosteriorCurveInflectionAngle As Double

    'PosteriorCurveInflectionAngleMult
    Property PosteriorCurveInflectionAngleMult As Double

    'PosteriorCurveSuperiorEndAngle
    Property PosteriorCurveSuperiorEndAngle As Double

    'PosteriorCurveSuperiorEndAngleMult
    Property PosteriorCurveSuperiorEndAngleMult As Double

    'PosteriorCurveRadiusToInflectionPoint
    Property PosteriorCurveRadiusToInflectionPoint As Double

    'PosteriorCurveRadiusToInflectionPointMult
    Property PosteriorCurveRadiusToInflectionPointMult As Double

    'PosteriorCurveAngleToInflectionPoint
    Property PosteriorCurveAngleToInflectionPoint As Double

    'PosteriorCurveAngleToInflectionPointMult
    Property PosteriorCurveAngleToInflectionPointMult As Double

    'SquareBottomMedialCornerX
    Property SquareBottomMedialCornerX As Double

    'SquareBottomMedialCornerXMult
    Property SquareBottomMedialCornerXMult As Double

    'SquareBottomMedialCornerY
    Property SquareBottomMedialCornerY As Double

    'SquareBottomMedialCornerYMult
    Property SquareBottomMedialCornerYMult As Double

    'SquareBottomMedialCornerFillet
    Property SquareBottomMedialCornerFillet As Double

    'SquareBottomMedialCornerFilletMult
    Property SquareBottomMedialCornerFilletMult As Double

    'SquareBottomLateralCornerX
    Property SquareBottomLateralCornerX As Double

    'SquareBottomLateralCornerXMult
    Property SquareBottomLateralCornerXMult As Double

    'SquareBottomLateralCornerY
    Property SquareBottomLateralCornerY As Double

    'SquareBottomLateralCornerYMult
    Property SquareBottomLateralCornerYMult As Double

    'SquareBottomLateralCornerFillet
    Property SquareBottomLateralCornerFillet As Double

    'SquareBottomLateralCornerFilletMult
    Property SquareBottomLateralCornerFilletMult As Double

    'SupportToeLateralAngle
    Property SupportToeLateralAngle As Double

    'SupportToeLateralAngleMult
    Property SupportToeLateralAngleMult As Double

    'SupportToeAnteriorAngle
    Property SupportToeAnteriorAngle As Double

    'SupportToeAnteriorAngleMult
    Property SupportToeAnteriorAngleMult As Double

    'SupportToeMedialAngle
    Property SupportToeMedialAngle As Double

    'SupportToeMedialAngleMult
    Property SupportToeMedialAngleMult As Double

    'ScalpQuadrantHeight
    Property ScalpQuadrantHeight As Double

    'ScalpQuadrantHeightMult
    Property ScalpQuadrantHeightMult As Double

    'ScalpQuadrantLength
    Property ScalpQuadrantLength As Double

    'ScalpQuadrantLengthMult
    Property ScalpQuadrantLengthMult As Double

    'ScalppCPp
    Property ScalppCPp As Double

    'ScalppCPa
    Property ScalppCPa As Double

    'ScalpaCPp
    Property ScalpaCPp As Double

    'ScalpaCPa
    Property ScalpaCPa As Double

    'ScalpStartAngle
    Property ScalpStartAngle As Double

    'ScalpStartAngleMult
    Property ScalpStartAngleMult As Double

    'ScalpEndAngle
    Property ScalpEndAngle As Double

    'ScalpEndAngleMult
    Property ScalpEndAngleMult As Double

    'ScalpEndPointFromBallX
    Property ScalpEndPointFromBallX As Double

    'ScalpEndPointFromBallXMult
    Property ScalpEndPointFromBallXMult As Double

    'ScalpEndPointFromBallZ
    Property ScalpEndPointFromBallZ As Double

    'ScalpEndPointFromBallZMult
    Property ScalpEndPointFromBallZMult As Double

    'ScalpEndPointCenterSetback
    Property ScalpEndPointCenterSetback As Double

    'ScalpEndPointCenterSetbackMult
    Property ScalpEndPointCenterSetbackMult As Double

    'ScalpQuadrantAngle
    Property ScalpQuadrantAngle As Double

    'ScalpQuadrantAngleMult
    Property ScalpQuadrantAngleMult As Double

    '__________________

    'MODEL SETTINGS (MM, IN, RADIANS, DEGREES ETC)
    'LINING THICKNESS
    Property LiningThickness As Double 'mm

    'COUNTER THICKNESS
    Property CounterThickness As Double 'mm

    'UPPER THICKNESS
    Property UpperThickness As Double 'mm

    'INSOLE THICKNESS
    Property InsoleThickness As Double 'mm

    'SHANK THICKNESS
    Property ShankBoardThickness As Double 'mm

    'HEEL COVER THICKNESS
    Property HeelCoverThickness As Double 'mm

    'VARIABLE COMPONENT THICKNESS UNDER
    Property SoleUnderBall As Double
    'SOLE ABOVE HEEL
    Property SoleAboveHeel As Double
    'SOLE MEDIAL HEEL
    Property SoleBelowHeel As Double
    'SOLE ON FRONT FACE
    Property SoleOnHeelFrontFace As Double
    '__________________

    'DECLARE SOLNETIA NURBSCURVES
    'Calculation curves
    'TopCutterHeelFrontCutterEdge
    Property TopCutterHeelFrontCutterEdge As NurbsCurve

    'TopUCurve
    Property TopUCurve As NurbsCurve

    'SupportTopEdge
    Property SupportTopEdge As NurbsCurve

    'SupportBottomBorderXY
    Property SupportBottomBorderXY As NurbsCurve

    'BackProfile
    Property BackProfile As NurbsCurve

    'PosteriorCurveInferior
    Property PosteriorCurveInferior As NurbsCurve

    'PosteriorCurveSuperior
    Property PosteriorCurveSuperior As NurbsCurve

    'PosteriorCurveArc
    Property PosteriorCurveArc As NurbsCurve

    'CornerJoiningCurve
    Property CornerJoiningCurve As NurbsCurve

    'BottomBodyThicknessUnderBallCurve
    Property BottomBodyThicknessUnderBallCurve As NurbsCurve

    'Display curves

    'FrontProfile
    Property FrontProfile As NurbsCurve

    'MedialQuadrantCurve
    Property MedialQuadrantCurve As NurbsCurve

    'QuadrantCurve
    Property QuadrantCurve As NurbsCurve

    'LateralQuadrantCurve
    Property LateralQuadrantCurve As NurbsCurve

    'SupportToeCurves
    Property SupportToeCurves As List(Of NurbsCurve)

    'MedialMidwayCurve
    Property MedialMidwayCurve As NurbsCurve

    'LateralMidwayCurve
    Property LateralMidwayCurve As NurbsCurve

    'MidwayCurve
    Property MidwayCurve As NurbsCurve

    'SupportBottomBorderXYMedialPosterior
    Property SupportBottomBorderXYMedialPosterior As NurbsCurve

    'SupportBottomBorderXYLateralPosterior
    Property SupportBottomBorderXYLateralPosterior As NurbsCurve

    'SupportBottomBorderXYMedialAnterior
    Property SupportBottomBorderXYMedialAnterior As NurbsCurve

    'SupportBottomBorderXYLateralAnterior
    Property SupportBottomBorderXYLateralAnterior As NurbsCurve

    'SupportBottomBorderXYPosterior
    Property SupportBottomBorderXYPosterior As NurbsCurve

    'HeelFrontProfile
    Property HeelFrontProfile As NurbsCurve

    'HeelFrontProfileLine
    Property HeelFrontProfileLine As NurbsCurve

    'HeelFrontProfileInferior
    Property HeelFrontProfileInferior As NurbsCurve

    'HeelFrontProfileSuperior
    Property HeelFrontProfileSuperior As NurbsCurve

    'TopCurve1
    Property TopCurve1 As NurbsCurve

    'TopCurve2
    Property TopCurve2 As NurbsCurve

    'TopAnteriorCurve
    Property TopAnteriorCurve As NurbsCurve

    'CURVES THAT USE OFFSET TO ATTACH TO HOST CURVE CLOSEST POINT

    'Profile
    Property Profile As NurbsCurve

    'SupportBottomEdgeXY
    Property SupportBottomEdgeXY As NurbsCurve

    'SupportBottomEdgeComplete
    Property SupportBottomEdgeComplete As NurbsCurve

    'ScalpEndEdge
    Property ScalpEndEdge As NurbsCurve

    'HeelBottomEndCurve
    Property HeelBottomEndCurve As NurbsCurve

    'PosteriorMedialBorder
    Property PosteriorMedialBorder As NurbsCurve

    'PosteriorLateralBorder
    Property PosteriorLateralBorder As NurbsCurve

    'PosteriorPosteriorBorder
    Property PosteriorPosteriorBorder As NurbsCurve

    'CuveOnBLBTrimmed
    Property CuveOnBLBTrimmed As NurbsCurve

    'CuveOnBLBTrimmedOffset
    Property CuveOnBLBTrimmedOffset As NurbsCurve

    'HeelQuadrantTop
    Property HeelQuadrantTop As NurbsCurve

    'HeelQuadrantBottom
    Property HeelQuadrantBottom As NurbsCurve

    'medial scalp    
    'middle across scalp
    Property MedialScalpMiddleP As NurbsCurve
    'arc
    Property MedialScalpTransitionArcCurve As NurbsCurve
    'arc to from top of medial scalp to toward rounded end to join below
    Property MedialScalpMiddleA As NurbsCurve

    'lateral scalp
    'middle across scalp
    Property LateralScalpMiddleP As NurbsCurve
    'arc
    Property LateralScalpTransitionArcCurve As NurbsCurve
    'arc to from top of lateral scalp to toward rounded end to join below
    Property LateralScalpMiddleA As NurbsCurve

    'center scalp
    'middle across scalp
    Property CenterScalpMiddleP As NurbsCurve
    ''' <summary>
    ''' Second of three center scalp curves, following the same MiddleP, TransitionArcCurve, MiddleA
    ''' pattern as the medial and lateral scalp groups above. Renaming one member of a group without
    ''' the others breaks that symmetry for any code that handles the three scalps alike. Like every
    ''' curve property here, it is Nothing until some other part of the class assigns it, so readers
    ''' must check for Nothing before using it.
    ''' </summary>
    Property CenterScalpTransitionArcCurve As NurbsCurve
    ''' <summary>
    ''' Last of the center scalp trio, matching MedialScalpMiddleA and LateralScalpMiddleA. Unlike
    ''' those two, the center group carries no descriptive comments, so the medial and lateral
    ''' comments are the only guide to its role. It is an auto-implemented property with no
    ''' validation, so it keeps whatever curve was last assigned, or Nothing.
    ''' </summary>
    Property CenterScalpMiddleA As NurbsCurve

    'CurveScalBall
    'bodybottomstart
    'CSB
    Property CSB As NurbsCurve

    'CurveScalTran
    'bodyrefcurve
    'CST
    Property CST As NurbsCurve

    '_________

#End Region

End Class
