Imports Rhino, Rhino.Geometry, Rhino.Input, Rhino.Input.Custom, Rhino.UI, Rhino.Commands, Rhino.Display
Imports System.Drawing
Imports BrariRex.Functions

Partial Public Class Bottom

#Region " Public Properties "


#Region " Lateral Quadrant Curve "

  ''' <summary>
  ''' The getter returns the stored Curve instance itself, not a duplicate. Geometry changes made
  ''' through that reference are seen by every later reader of this property. Store a duplicate when
  ''' the kept curve must not follow later edits.
  ''' </summary>
  Public Property DLateralQuadrantCurve1() As Rhino.Geometry.Curve
    Get
      ' Because the getter hands back the field itself, two reads with no assignment between them
      ' give the same object, so a caller can test with Is whether the curve was replaced while it
      ' held an earlier reference.
      Return _DLateralQuadrantCurve1
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      ' The setter stores whatever reference it receives, Nothing included, and checks neither
      ' validity nor shape. Readers of DLateralQuadrantCurve1 therefore need their own Nothing
      ' test before calling curve methods, or they get a NullReferenceException.
      _DLateralQuadrantCurve1 = value
    End Set
  End Property

  ''' <summary>
  ''' The three lateral quadrant curves live in three separate fields rather than a collection.
  ''' Replacing curve 2 leaves curves 1 and 3 as they were, so code that rebuilds the whole quadrant
  ''' has to assign all three, or old and new segments end up mixed.
  ''' </summary>
  Public Property DLateralQuadrantCurve2() As Rhino.Geometry.Curve
    Get
      Return _DLateralQuadrantCurve2
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DLateralQuadrantCurve2 = value
    End Set
  End Property

  ''' <summary>
  ''' If one Curve object is passed to two of these numbered setters, both properties share that
  ''' object, and a transform applied through either one moves the geometry seen through the other.
  ''' </summary>
  Public Property DLateralQuadrantCurve3() As Rhino.Geometry.Curve
    Get
      Return _DLateralQuadrantCurve3
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      ' The setter enforces no order or end-to-end join between curve 3 and the other two, so it
      ' accepts a curve whose ends do not meet them.
      _DLateralQuadrantCurve3 = value
    End Set
  End Property

  ''' <summary>
  ''' The unqualified AngularDimension resolves through the Rhino.Geometry import at the top of the
  ''' file, so it is the same class that the scalp angles below write out in full.
  ''' </summary>
  Public Property DMedialMidwayCurveStartAngle() As AngularDimension
    Get
      Return _DMedialMidwayCurveStartAngle
    End Get
    Set(ByVal value As AngularDimension)
      ' Nothing compares this start angle with DMedialMidwayCurveEndAngle when it is stored. The
      ' pair may describe their angles in either order, and a reader must not assume start is the
      ' smaller.
      _DMedialMidwayCurveStartAngle = value
    End Set
  End Property

  Public Property DMedialMidwayCurveEndAngle() As AngularDimension
    Get
      Return _DMedialMidwayCurveEndAngle
    End Get
    Set(ByVal value As AngularDimension)
      ' Assigning the end angle replaces only the end angle reference. The start angle and the
      ' medial midway curves stay as they were and are not rebuilt from it.
      _DMedialMidwayCurveEndAngle = value
    End Set
  End Property

  ''' <summary>
  ''' CPi is held as a LinearDimension object, not as a number. A caller wanting the measured length
  ''' takes it from that object, since this property stores and returns the reference with no
  ''' conversion.
  ''' </summary>
  Public Property DMedialMidwayCurveCPi() As Rhino.Geometry.LinearDimension
    Get
      Return _DMedialMidwayCurveCPi
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      ' Assigning a new LinearDimension drops this class's hold on the old one. Any other code
      ' still holding the old object keeps it unchanged, so the two can diverge.
      _DMedialMidwayCurveCPi = value
    End Set
  End Property

  ''' <summary>
  ''' CPs sits beside CPi with no link between them, so a caller updating both control measurements
  ''' of the medial midway curve has to call both setters.
  ''' </summary>
  Public Property DMedialMidwayCurveCPs() As Rhino.Geometry.LinearDimension
    Get
      Return _DMedialMidwayCurveCPs
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DMedialMidwayCurveCPs = value
    End Set
  End Property

  ''' <summary>
  ''' The medial midway curves are a set apart from the lateral midway curves further down. Nothing
  ''' here copies a medial assignment to the lateral side, so each side needs its own setter calls.
  ''' </summary>
  Public Property DMedialMidwayCurve1() As Rhino.Geometry.Curve
    Get
      Return _DMedialMidwayCurve1
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      ' Storing a new curve does not touch DMedialMidwayCurveCPi or DMedialMidwayCurveCPs, so
      ' those dimensions can still describe the previous curve after this assignment.
      _DMedialMidwayCurve1 = value
    End Set
  End Property

  Public Property DMedialMidwayCurve2() As Rhino.Geometry.Curve
    Get
      Return _DMedialMidwayCurve2
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DMedialMidwayCurve2 = value
    End Set
  End Property

  Public Property DMedialMidwayCurve3() As Rhino.Geometry.Curve
    Get
      Return _DMedialMidwayCurve3
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DMedialMidwayCurve3 = value
    End Set
  End Property


  ''' <summary>
  ''' The lateral midway start angle matches DMedialMidwayCurveStartAngle in type only. The two
  ''' fields are set and read apart, and equal values on both sides come only from callers assigning
  ''' them.
  ''' </summary>
  Public Property DLateralMidwayCurveStartAngle() As AngularDimension
    Get
      Return _DLateralMidwayCurveStartAngle
    End Get
    Set(ByVal value As AngularDimension)
      _DLateralMidwayCurveStartAngle = value
    End Set
  End Property

  Public Property DLateralMidwayCurveEndAngle() As AngularDimension
    Get
      Return _DLateralMidwayCurveEndAngle
    End Get
    Set(ByVal value As AngularDimension)
      _DLateralMidwayCurveEndAngle = value
    End Set
  End Property

  ''' <summary>
  ''' DLateralMidwayCurveCPi and DMedialMidwayCurveCPi are distinct fields even when both hold
  ''' dimensions of equal length, so reading one side says nothing about the other.
  ''' </summary>
  Public Property DLateralMidwayCurveCPi() As Rhino.Geometry.LinearDimension
    Get
      Return _DLateralMidwayCurveCPi
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DLateralMidwayCurveCPi = value
    End Set
  End Property

  Public Property DLateralMidwayCurveCPs() As Rhino.Geometry.LinearDimension
    Get
      Return _DLateralMidwayCurveCPs
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DLateralMidwayCurveCPs = value
    End Set
  End Property

  ''' <summary>
  ''' As with the medial set, the three lateral midway curves are assigned one at a time. Reading
  ''' curve 1 does not show whether curves 2 and 3 are in place yet.
  ''' </summary>
  Public Property DLateralMidwayCurve1() As Rhino.Geometry.Curve
    Get
      Return _DLateralMidwayCurve1
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DLateralMidwayCurve1 = value
    End Set
  End Property

  Public Property DLateralMidwayCurve2() As Rhino.Geometry.Curve
    Get
      Return _DLateralMidwayCurve2
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DLateralMidwayCurve2 = value
    End Set
  End Property

  Public Property DLateralMidwayCurve3() As Rhino.Geometry.Curve
    Get
      Return _DLateralMidwayCurve3
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DLateralMidwayCurve3 = value
    End Set
  End Property

#End Region

#Region " Posterior Curves "


  ' Posterior Inferior Curve

  ' Linear Dimensions
  ''' <summary>
  ''' CPi and CPs are separate dimensions. Setting one leaves the other untouched, and either may be
  ''' Nothing while the curves are already set.
  ''' </summary>
  Public Property DPosteriorCurveInferiorCPi() As Rhino.Geometry.LinearDimension
    Get
      ' The getter returns whatever was last assigned, which can be Nothing, so code drawing or
      ' measuring this dimension must test for Nothing first.
      Return _DPosteriorCurveInferiorCPi
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DPosteriorCurveInferiorCPi = value
    End Set
  End Property

  Public Property DPosteriorCurveInferiorCPs() As Rhino.Geometry.LinearDimension
    Get
      Return _DPosteriorCurveInferiorCPs
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DPosteriorCurveInferiorCPs = value
    End Set
  End Property

  ' Curves
  Public Property DPosteriorCurveInferior1() As Rhino.Geometry.Curve
    Get
      ' The inferior curves are numbered 1 to 3 like the quadrant and midway sets. They are stored
      ' apart from DPosteriorCurveInferiorCPi and DPosteriorCurveInferiorCPs, which do not change
      ' when a curve is replaced.
      Return _DPosteriorCurveInferior1
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DPosteriorCurveInferior1 = value
    End Set
  End Property


  Public Property DPosteriorCurveInferior2() As Rhino.Geometry.Curve
    Get
      Return _DPosteriorCurveInferior2
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DPosteriorCurveInferior2 = value
    End Set
  End Property

  Public Property DPosteriorCurveInferior3() As Rhino.Geometry.Curve
    Get
      Return _DPosteriorCurveInferior3
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DPosteriorCurveInferior3 = value
    End Set
  End Property

  ' Posterior Superior Curve

  ' Linear Dimensions
  ''' <summary>
  ''' The superior dimensions follow the same pattern as the inferior ones. Each is assigned on its
  ''' own, and nothing checks the two sets against each other.
  ''' </summary>
  Public Property DPosteriorCurveSuperiorCPi() As Rhino.Geometry.LinearDimension
    Get
      ' Superior CPi holds a separate LinearDimension from inferior CPi. Passing one object to
      ' both setters makes them share it, so a change made to that object shows on both.
      Return _DPosteriorCurveSuperiorCPi
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DPosteriorCurveSuperiorCPi = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperiorCPs() As Rhino.Geometry.LinearDimension
    Get
      Return _DPosteriorCurveSuperiorCPs
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DPosteriorCurveSuperiorCPs = value
    End Set
  End Property

  ' Curves
  Public Property DPosteriorCurveSuperior1() As Rhino.Geometry.Curve
    Get
      ' Assigning the superior curves leaves the inferior curves unchanged. Neither set is checked
      ' to meet the other at a shared end point.
      Return _DPosteriorCurveSuperior1
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DPosteriorCurveSuperior1 = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperior2() As Rhino.Geometry.Curve
    Get
      Return _DPosteriorCurveSuperior2
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DPosteriorCurveSuperior2 = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperior3() As Rhino.Geometry.Curve
    Get
      Return _DPosteriorCurveSuperior3
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DPosteriorCurveSuperior3 = value
    End Set
  End Property

  ' Angles

  ''' <summary>
  ''' The start, inflection and end angles of the posterior curve are three independent fields. No
  ''' relation between their values is enforced here.
  ''' </summary>
  Public Property DPosteriorCurveInferiorStartAngle() As AngularDimension
    Get
      ' The property keeps the AngularDimension reference, so the angle a reader sees is whatever
      ' that object holds when read, not a value captured at assignment.
      Return _DPosteriorCurveInferiorStartAngle
    End Get
    Set(ByVal value As AngularDimension)
      _DPosteriorCurveInferiorStartAngle = value
    End Set
  End Property

  ''' <summary>
  ''' The inflection angle has its own field and its own ID property further down,
  ''' DPosteriorCurveInflectionAngleID. Setting this dimension does not fill in that ID.
  ''' </summary>
  Public Property DPosteriorCurveInflectionAngle() As AngularDimension
    Get
      Return _DPosteriorCurveInflectionAngle
    End Get
    Set(ByVal value As AngularDimension)
      _DPosteriorCurveInflectionAngle = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperiorEndAngle() As AngularDimension
    Get
      Return _DPosteriorCurveSuperiorEndAngle
    End Get
    Set(ByVal value As AngularDimension)
      _DPosteriorCurveSuperiorEndAngle = value
    End Set
  End Property

  ''' <summary>
  ''' This radius is a LinearDimension, while DPosteriorCurveAngleToInflectionPoint is an
  ''' AngularDimension. They are stored apart, so one being set tells nothing about the other.
  ''' </summary>
  Public Property DPosteriorCurveRadiusToInflectionPoint() As Rhino.Geometry.LinearDimension
    Get
      Return _DPosteriorCurveRadiusToInflectionPoint
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DPosteriorCurveRadiusToInflectionPoint = value
    End Set
  End Property

  ''' <summary>
  ''' Assigning Nothing here clears the angle reference without touching
  ''' DPosteriorCurveRadiusToInflectionPoint.
  ''' </summary>
  Public Property DPosteriorCurveAngleToInflectionPoint() As AngularDimension
    Get
      Return _DPosteriorCurveAngleToInflectionPoint
    End Get
    Set(ByVal value As AngularDimension)
      _DPosteriorCurveAngleToInflectionPoint = value
    End Set
  End Property

#End Region

#Region " Square Bottom "


  '**********************************************************
  '*                         Square Bottom                  *
  '**********************************************************

  ' medial corner
  ''' <summary>
  ''' Each corner's X and Y offsets are two independent LinearDimension objects. Moving the corner
  ''' means setting both.
  ''' </summary>
  Public Property DSquareBottomMedialCornerX() As Rhino.Geometry.LinearDimension
    Get
      Return _DSquareBottomMedialCornerX
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      ' Storing an X offset leaves DSquareBottomMedialCornerY as it was. If only X is updated, a
      ' reader of the pair sees the new X with the old Y.
      _DSquareBottomMedialCornerX = value
    End Set
  End Property

  Public Property DSquareBottomMedialCornerY() As Rhino.Geometry.LinearDimension
    Get
      Return _DSquareBottomMedialCornerY
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DSquareBottomMedialCornerY = value
    End Set
  End Property

  ''' <summary>
  ''' The fillet is typed RadialDimension, unlike the LinearDimension X and Y offsets. A
  ''' LinearDimension cannot be stored here, and readers receive either a RadialDimension or
  ''' Nothing.
  ''' </summary>
  Public Property DSquareBottomMedialCornerFillet() As Rhino.Geometry.RadialDimension
    Get
      Return _DSquareBottomMedialCornerFillet
    End Get
    Set(ByVal value As Rhino.Geometry.RadialDimension)
      _DSquareBottomMedialCornerFillet = value
    End Set
  End Property

  ' lateral corner
  Public Property DSquareBottomLateralCornerX() As Rhino.Geometry.LinearDimension
    Get
      ' The lateral corner repeats the medial corner's three properties with fields of its own, so
      ' setting the medial corner does not move the lateral one.
      Return _DSquareBottomLateralCornerX
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DSquareBottomLateralCornerX = value
    End Set
  End Property

  Public Property DSquareBottomLateralCornerY() As Rhino.Geometry.LinearDimension
    Get
      Return _DSquareBottomLateralCornerY
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DSquareBottomLateralCornerY = value
    End Set
  End Property

  ''' <summary>
  ''' The lateral fillet is independent of the medial fillet. The two radii can differ, and nothing
  ''' here requires either to fit within its corner's X and Y offsets.
  ''' </summary>
  Public Property DSquareBottomLateralCornerFillet() As Rhino.Geometry.RadialDimension
    Get
      Return _DSquareBottomLateralCornerFillet
    End Get
    Set(ByVal value As Rhino.Geometry.RadialDimension)
      _DSquareBottomLateralCornerFillet = value
    End Set
  End Property

#End Region

#Region " Support Toe "

  '**********************************************************
  '*                    Support Toe                         *
  '**********************************************************

  ' angles
  ''' <summary>
  ''' The support-toe angles are declared as RadialDimension, not AngularDimension. An
  ''' AngularDimension cannot be stored in them, and readers get a RadialDimension back.
  ''' </summary>
  Public Property DSupportToeLateralAngle() As Rhino.Geometry.RadialDimension
    Get
      Return _DSupportToeLateralAngle
    End Get
    Set(ByVal value As Rhino.Geometry.RadialDimension)
      ' The setter accepts any RadialDimension reference, Nothing included, and runs no range
      ' check on the angle it carries.
      _DSupportToeLateralAngle = value
    End Set
  End Property

  ''' <summary>
  ''' The anterior angle sits between the lateral and medial angles in declaration order only. The
  ''' code keeps no sum or ordering rule across the three.
  ''' </summary>
  Public Property DSupportToeAnteriorAngle() As Rhino.Geometry.RadialDimension
    Get
      Return _DSupportToeAnteriorAngle
    End Get
    Set(ByVal value As Rhino.Geometry.RadialDimension)
      _DSupportToeAnteriorAngle = value
    End Set
  End Property

  Public Property DSupportToeMedialAngle() As Rhino.Geometry.RadialDimension
    Get
      Return _DSupportToeMedialAngle
    End Get
    Set(ByVal value As Rhino.Geometry.RadialDimension)
      _DSupportToeMedialAngle = value
    End Set
  End Property

#End Region

#Region " Scalp Points"

  ' Scalp dimensions internal to Scalp Points

  ''' <summary>
  ''' Quadrant height and length are stored separately from DScalpQuadrantAngle. Changing either of
  ''' them does not update the stored angle.
  ''' </summary>
  Public Property DScalpQuadrantHeight() As Rhino.Geometry.LinearDimension
    Get
      Return _DScalpQuadrantHeight
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      ' Replacing the height stores the new reference and leaves DScalpQuadrantLength and
      ' DScalpQuadrantAngle holding their earlier objects.
      _DScalpQuadrantHeight = value
    End Set
  End Property

  ''' <summary>
  ''' The length is a LinearDimension like the height. Neither property derives anything, so a
  ''' caller must read both before forming any ratio between them.
  ''' </summary>
  Public Property DScalpQuadrantLength() As Rhino.Geometry.LinearDimension
    Get
      Return _DScalpQuadrantLength
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DScalpQuadrantLength = value
    End Set
  End Property

  ' Linear dimensions

  ''' <summary>
  ''' The pCP and aCP dimensions, and the curve groups that follow them, are assigned one by one.
  ''' Nothing here requires a full group to be present before any member is read.
  ''' </summary>
  Public Property DScalppCPp() As Rhino.Geometry.LinearDimension
    Get
      Return _DScalppCPp
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DScalppCPp = value
    End Set
  End Property

  ''' <summary>
  ''' pCPa follows pCPp with no shared state, so a caller moving both measurements of the p group
  ''' assigns each in turn.
  ''' </summary>
  Public Property DScalppCPa() As Rhino.Geometry.LinearDimension
    Get
      Return _DScalppCPa
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DScalppCPa = value
    End Set
  End Property

  ' Curves
  Public Property DScalpp1() As Rhino.Geometry.Curve
    Get
      ' The p and a curve groups are stored in six separate fields. Replacing a p curve has no
      ' effect on DScalpa1 to DScalpa3.
      Return _DScalpp1
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DScalpp1 = value
    End Set
  End Property

  Public Property DScalpp2() As Rhino.Geometry.Curve
    Get
      Return _DScalpp2
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DScalpp2 = value
    End Set
  End Property

  Public Property DScalpp3() As Rhino.Geometry.Curve
    Get
      Return _DScalpp3
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DScalpp3 = value
    End Set
  End Property

  ' Linear Dimensions
  Public Property DScalpaCPp() As Rhino.Geometry.LinearDimension
    Get
      ' The a group dimensions mirror the p group in type and pattern but are separate fields.
      ' Values set on DScalppCPp are not copied to DScalpaCPp.
      Return _DScalpaCPp
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DScalpaCPp = value
    End Set
  End Property

  Public Property DScalpaCPa() As Rhino.Geometry.LinearDimension
    Get
      Return _DScalpaCPa
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DScalpaCPa = value
    End Set
  End Property

  ' Curves
  Public Property DScalpa1() As Rhino.Geometry.Curve
    Get
      Return _DScalpa1
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DScalpa1 = value
    End Set
  End Property

  Public Property DScalpa2() As Rhino.Geometry.Curve
    Get
      Return _DScalpa2
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DScalpa2 = value
    End Set
  End Property

  Public Property DScalpa3() As Rhino.Geometry.Curve
    Get
      Return _DScalpa3
    End Get
    Set(ByVal value As Rhino.Geometry.Curve)
      _DScalpa3 = value
    End Set
  End Property

  ' angles
  ''' <summary>
  ''' The start and end angles are independent. Their order and range are not checked when set.
  ''' </summary>
  Public Property DScalpStartAngle() As Rhino.Geometry.AngularDimension
    Get
      Return _DScalpStartAngle
    End Get
    Set(ByVal value As Rhino.Geometry.AngularDimension)
      ' A start angle assigned here is kept as the given AngularDimension object. It is not
      ' converted or normalised into any range.
      _DScalpStartAngle = value
    End Set
  End Property


  ''' <summary>
  ''' The end angle is stored in its own field, and assigning it leaves DScalpStartAngle as it was.
  ''' A caller swapping the pair must set both.
  ''' </summary>
  Public Property DScalpEndAngle() As Rhino.Geometry.AngularDimension
    Get
      Return _DScalpEndAngle
    End Get
    Set(ByVal value As Rhino.Geometry.AngularDimension)
      _DScalpEndAngle = value
    End Set
  End Property

  ' Linear Dimensions
  ''' <summary>
  ''' The X and Z offsets from the ball are two separate dimensions. Placing the end point needs
  ''' both to be set.
  ''' </summary>
  Public Property DScalpEndPointFromBallX() As Rhino.Geometry.LinearDimension
    Get
      Return _DScalpEndPointFromBallX
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DScalpEndPointFromBallX = value
    End Set
  End Property

  ''' <summary>
  ''' The Z offset is a LinearDimension like X, so a caller updating only X leaves the older Z in
  ''' place.
  ''' </summary>
  Public Property DScalpEndPointFromBallZ() As Rhino.Geometry.LinearDimension
    Get
      Return _DScalpEndPointFromBallZ
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DScalpEndPointFromBallZ = value
    End Set
  End Property

  ''' <summary>
  ''' The centre setback is a third LinearDimension beside the X and Z offsets. It has its own field
  ''' and no link to ScalpEndPointCenter further down, so setting one does not move the other.
  ''' </summary>
  Public Property DScalpEndPointCenterSetback() As Rhino.Geometry.LinearDimension
    Get
      Return _DScalpEndPointCenterSetback
    End Get
    Set(ByVal value As Rhino.Geometry.LinearDimension)
      _DScalpEndPointCenterSetback = value
    End Set
  End Property

  ' calculated ending proportions
  ''' <summary>
  ''' This value sits under the calculated proportions, but nothing in the class calculates it.
  ''' Whatever derives it must assign it again when any of its inputs change, or it stays stale.
  ''' </summary>
  Public Property DScalpQuadrantAngle() As Rhino.Geometry.AngularDimension
    Get
      Return _DScalpQuadrantAngle
    End Get
    Set(ByVal value As Rhino.Geometry.AngularDimension)
      ' The setter replaces the stored angle object. It does not compare the new value with
      ' DScalpQuadrantHeight or DScalpQuadrantLength.
      _DScalpQuadrantAngle = value
    End Set
  End Property

#End Region

#Region " Wedge "

  '**********************************************************
  '*                    Wedge                               *
  '**********************************************************

  ''' <summary>
  ''' The wedge cut is held as a RadialDimension. Its ID is kept in DWedgeCutBehindBallLineID, which
  ''' must be set on its own.
  ''' </summary>
  Public Property DWedgeCutBehindBallLine() As Rhino.Geometry.RadialDimension
    Get
      Return _DWedgeCutBehindBallLine
    End Get
    Set(ByVal value As Rhino.Geometry.RadialDimension)
      ' Assigning Nothing clears the wedge cut reference and leaves DWedgeCutBehindBallLineID as
      ' it was.
      _DWedgeCutBehindBallLine = value
    End Set
  End Property

#End Region


#Region " Plugin Guids "


  ''' <summary>
  ''' System.Guid is a value type, so this getter returns a copy and the setter copies the value in.
  ''' Two ID properties set from the same Guid hold equal values but share nothing, and reassigning
  ''' one leaves the other unchanged.
  ''' </summary>
  Public Property DPlatformToeExitAngleID() As System.Guid
    Get
      Return _DPlatformToeExitAngleID
    End Get
    Set(ByVal value As System.Guid)
      ' The setter stores any Guid as given. It does not check that an object with that ID exists.
      _DPlatformToeExitAngleID = value
    End Set
  End Property

#Region " Apply Extras "


  ''' <summary>
  ''' IDs compare by value. Two Guid properties are equal under = or Equals when their 128-bit
  ''' values match, which lets a caller find which property holds a given ID.
  ''' </summary>
  Public Property DExtraSpaceUnderBallFromPlatformID() As System.Guid
    Get
      Return _DExtraSpaceUnderBallFromPlatformID
    End Get
    Set(ByVal value As System.Guid)
      _DExtraSpaceUnderBallFromPlatformID = value
    End Set
  End Property

  Public Property DExtraSpaceUnderToeFromPlatformID() As System.Guid
    Get
      Return _DExtraSpaceUnderToeFromPlatformID
    End Get
    Set(ByVal value As System.Guid)
      _DExtraSpaceUnderToeFromPlatformID = value
    End Set
  End Property

  ''' <summary>
  ''' Like the others in Apply Extras, this property keeps only the Guid, so whatever it identifies
  ''' has to be looked up from the ID when needed.
  ''' </summary>
  Public Property DTopPieceThicknessID() As System.Guid
    Get
      Return _DTopPieceThicknessID
    End Get
    Set(ByVal value As System.Guid)
      _DTopPieceThicknessID = value
    End Set
  End Property

  Public Property DHeelGapTotalID() As System.Guid
    Get
      Return _DHeelGapTotalID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelGapTotalID = value
    End Set
  End Property

  Public Property DHeelTopLengthID() As System.Guid
    Get
      Return _DHeelTopLengthID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelTopLengthID = value
    End Set
  End Property

  ''' <summary>
  ''' The under-ball and under-toe thickness IDs are two fields, and setting one leaves the other as
  ''' it was.
  ''' </summary>
  Public Property DBottomBodyThicknessUnderBallID() As System.Guid
    Get
      Return _DBottomBodyThicknessUnderBallID
    End Get
    Set(ByVal value As System.Guid)
      _DBottomBodyThicknessUnderBallID = value
    End Set
  End Property

  Public Property DBottomBodyThicknessUnderToeID() As System.Guid
    Get
      Return _DBottomBodyThicknessUnderToeID
    End Get
    Set(ByVal value As System.Guid)
      _DBottomBodyThicknessUnderToeID = value
    End Set
  End Property

  ''' <summary>
  ''' The three droop IDs for heel, ball and toe are independent, so a caller replacing the droop
  ''' set assigns all three.
  ''' </summary>
  Public Property DDroopAtHeelID() As System.Guid
    Get
      Return _DDroopAtHeelID
    End Get
    Set(ByVal value As System.Guid)
      _DDroopAtHeelID = value
    End Set
  End Property

  Public Property DDroopAtBallID() As System.Guid
    Get
      Return _DDroopAtBallID
    End Get
    Set(ByVal value As System.Guid)
      _DDroopAtBallID = value
    End Set
  End Property

  Public Property DDroopAtToeID() As System.Guid
    Get
      Return _DDroopAtToeID
    End Get
    Set(ByVal value As System.Guid)
      _DDroopAtToeID = value
    End Set
  End Property

  ''' <summary>
  ''' The HeelBottom and HeelProfile forms of the forward offset ID are two fields. This setter
  ''' writes only its own field, so giving both the same Guid takes two assignments.
  ''' </summary>
  Public Property DHeelBottomForwardOffsetForHeelBottomID() As System.Guid
    Get
      Return _DHeelBottomForwardOffsetForHeelBottomID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelBottomForwardOffsetForHeelBottomID = value
    End Set
  End Property

  Public Property DHeelBottomForwardOffsetForHeelProfileID() As System.Guid
    Get
      Return _DHeelBottomForwardOffsetForHeelProfileID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelBottomForwardOffsetForHeelProfileID = value
    End Set
  End Property

  ''' <summary>
  ''' The length IDs follow the same split between HeelBottom and HeelProfile as the forward offset
  ''' IDs above.
  ''' </summary>
  Public Property DHeelBottomLengthForHeelBottomID() As System.Guid
    Get
      Return _DHeelBottomLengthForHeelBottomID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelBottomLengthForHeelBottomID = value
    End Set
  End Property

  Public Property DHeelBottomLengthForHeelProfileID() As System.Guid
    Get
      Return _DHeelBottomLengthForHeelProfileID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelBottomLengthForHeelProfileID = value
    End Set
  End Property

  ''' <summary>
  ''' The width ID for the heel bottom and the one for the heel quadrant are separate, and assigning
  ''' one does not write the other.
  ''' </summary>
  Public Property DHeelBottomWidthForHeelBottomID() As System.Guid
    Get
      Return _DHeelBottomWidthForHeelBottomID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelBottomWidthForHeelBottomID = value
    End Set
  End Property

  Public Property DHeelBottomWidthForHeelQuadrantID() As System.Guid
    Get
      Return _DHeelBottomWidthForHeelQuadrantID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelBottomWidthForHeelQuadrantID = value
    End Set
  End Property

#Region " Square Bottom "

  ''' <summary>
  ''' Within the square bottom IDs, CPp and CPa come as pairs for each border. Each member of a pair
  ''' is its own Guid field, and replacing one leaves its partner unchanged.
  ''' </summary>
  Public Property DPosteriorMedialBorderCPpID() As System.Guid
    Get
      Return _DPosteriorMedialBorderCPpID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorMedialBorderCPpID = value
    End Set
  End Property

  Public Property DPosteriorMedialBorderCPaID() As System.Guid
    Get
      Return _DPosteriorMedialBorderCPaID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorMedialBorderCPaID = value
    End Set
  End Property

  Public Property DPosteriorLateralBorderCPpID() As System.Guid
    Get
      Return _DPosteriorLateralBorderCPpID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorLateralBorderCPpID = value
    End Set
  End Property

  Public Property DPosteriorLateralBorderCPaID() As System.Guid
    Get
      Return _DPosteriorLateralBorderCPaID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorLateralBorderCPaID = value
    End Set
  End Property

  ''' <summary>
  ''' The support bottom border IDs span eight fields: medial and lateral, posterior and anterior,
  ''' each with CPp and CPa. Updating one border means assigning both of its IDs.
  ''' </summary>
  Public Property DSupportBottomBorderXYMedialPosteriorCPpID() As System.Guid
    Get
      Return _DSupportBottomBorderXYMedialPosteriorCPpID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYMedialPosteriorCPpID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYMedialPosteriorCPaID() As System.Guid
    Get
      Return _DSupportBottomBorderXYMedialPosteriorCPaID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYMedialPosteriorCPaID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYLateralPosteriorCPpID() As System.Guid
    Get
      Return _DSupportBottomBorderXYLateralPosteriorCPpID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYLateralPosteriorCPpID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYLateralPosteriorCPaID() As System.Guid
    Get
      Return _DSupportBottomBorderXYLateralPosteriorCPaID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYLateralPosteriorCPaID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYMedialAnteriorCPpID() As System.Guid
    Get
      Return _DSupportBottomBorderXYMedialAnteriorCPpID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYMedialAnteriorCPpID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYMedialAnteriorCPaID() As System.Guid
    Get
      Return _DSupportBottomBorderXYMedialAnteriorCPaID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYMedialAnteriorCPaID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYLateralAnteriorCPpID() As System.Guid
    Get
      Return _DSupportBottomBorderXYLateralAnteriorCPpID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYLateralAnteriorCPpID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYLateralAnteriorCPaID() As System.Guid
    Get
      Return _DSupportBottomBorderXYLateralAnteriorCPaID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYLateralAnteriorCPaID = value
    End Set
  End Property

  ''' <summary>
  ''' The vector to the midpoint is split into X and Y ID properties. One vector needs both set,
  ''' since nothing joins them.
  ''' </summary>
  Public Property DSupportBottomBorderXYMedialVectorToMidPointXID() As System.Guid
    Get
      Return _DSupportBottomBorderXYMedialVectorToMidPointXID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYMedialVectorToMidPointXID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYMedialVectorToMidPointYID() As System.Guid
    Get
      Return _DSupportBottomBorderXYMedialVectorToMidPointYID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYMedialVectorToMidPointYID = value
    End Set
  End Property

  ''' <summary>
  ''' The lateral vector IDs are separate from the medial ones above, with the same X and Y split.
  ''' </summary>
  Public Property DSupportBottomBorderXYLateralVectorToMidPointXID() As System.Guid
    Get
      Return _DSupportBottomBorderXYLateralVectorToMidPointXID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYLateralVectorToMidPointXID = value
    End Set
  End Property

  Public Property DSupportBottomBorderXYLateralVectorToMidPointYID() As System.Guid
    Get
      Return _DSupportBottomBorderXYLateralVectorToMidPointYID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportBottomBorderXYLateralVectorToMidPointYID = value
    End Set
  End Property

#End Region

#Region " Heel Front Profile "

  ' GuidIDs for the posterior inferior curve
  ''' <summary>
  ''' The heel front profile IDs are separate from the posterior curve IDs of the same kind. Setting
  ''' either set leaves the other unchanged.
  ''' </summary>
  Public Property DHeelFrontProfileRadiusToInflectionPointID() As System.Guid
    Get
      Return _DHeelFrontProfileRadiusToInflectionPointID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileRadiusToInflectionPointID = value
    End Set
  End Property

  ''' <summary>
  ''' The angle-to-inflection ID is stored apart from the radius ID above, so one can change without
  ''' the other.
  ''' </summary>
  Public Property DHeelFrontProfileAngleToInflectionPointID() As System.Guid
    Get
      Return _DHeelFrontProfileAngleToInflectionPointID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileAngleToInflectionPointID = value
    End Set
  End Property

  ''' <summary>
  ''' Inferior CPi and CPs are separate Guids, and assigning CPi leaves CPs holding its earlier
  ''' value.
  ''' </summary>
  Public Property DHeelFrontProfileInferiorCPiID() As System.Guid
    Get
      Return _DHeelFrontProfileInferiorCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileInferiorCPiID = value
    End Set
  End Property

  Public Property DHeelFrontProfileInferiorCPsID() As System.Guid
    Get
      Return _DHeelFrontProfileInferiorCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileInferiorCPsID = value
    End Set
  End Property

  ''' <summary>
  ''' The inferior start angle ID and the inflection angle ID below are independent fields, and
  ''' neither setter touches the other.
  ''' </summary>
  Public Property DHeelFrontProfileInferiorStartAngleID() As System.Guid
    Get
      Return _DHeelFrontProfileInferiorStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileInferiorStartAngleID = value
    End Set
  End Property

  Public Property DHeelFrontProfileInflectionAngleID() As System.Guid
    Get
      Return _DHeelFrontProfileInflectionAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileInflectionAngleID = value
    End Set
  End Property

  ' GuidIDs for the posterior superior curve
  Public Property DHeelFrontProfileSuperiorCPiID() As System.Guid
    Get
      ' The superior CPi, CPs and end angle IDs form the second half of the heel front profile
      ' set. They are assigned apart from the inferior IDs above.
      Return _DHeelFrontProfileSuperiorCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileSuperiorCPiID = value
    End Set
  End Property

  Public Property DHeelFrontProfileSuperiorCPsID() As System.Guid
    Get
      Return _DHeelFrontProfileSuperiorCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileSuperiorCPsID = value
    End Set
  End Property

  Public Property DHeelFrontProfileSuperiorEndAngleID() As System.Guid
    Get
      Return _DHeelFrontProfileSuperiorEndAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DHeelFrontProfileSuperiorEndAngleID = value
    End Set
  End Property

#End Region

#Region " Medial Corner Extension Curve "


  ''' <summary>
  ''' The medial corner extension curve keeps a start angle ID and CPi and CPs IDs, three
  ''' independent fields set one by one.
  ''' </summary>
  Public Property DMedialCornerExtensionCurveStartAngleID() As System.Guid
    Get
      Return _DMedialCornerExtensionCurveStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialCornerExtensionCurveStartAngleID = value
    End Set
  End Property

  Public Property DMedialCornerExtensionCurveCPiID() As System.Guid
    Get
      Return _DMedialCornerExtensionCurveCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialCornerExtensionCurveCPiID = value
    End Set
  End Property

  Public Property DMedialCornerExtensionCurveCPsID() As System.Guid
    Get
      Return _DMedialCornerExtensionCurveCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialCornerExtensionCurveCPsID = value
    End Set
  End Property

#End Region

#Region " Lateral "

  ''' <summary>
  ''' The lateral corner extension IDs repeat the medial trio with their own fields, so medial
  ''' values are not shared.
  ''' </summary>
  Public Property DLateralCornerExtensionCurveStartAngleID() As System.Guid
    Get
      Return _DLateralCornerExtensionCurveStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralCornerExtensionCurveStartAngleID = value
    End Set
  End Property

  Public Property DLateralCornerExtensionCurveCPiID() As System.Guid
    Get
      Return _DLateralCornerExtensionCurveCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralCornerExtensionCurveCPiID = value
    End Set
  End Property

  Public Property DLateralCornerExtensionCurveCPsID() As System.Guid
    Get
      Return _DLateralCornerExtensionCurveCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralCornerExtensionCurveCPsID = value
    End Set
  End Property

  ''' <summary>
  ''' These medial corner curve IDs differ from the medial corner extension curve IDs above. The two
  ''' sets are separate fields even though both hold a start angle, CPi and CPs.
  ''' </summary>
  Public Property DMedialCornerCurveStartAngleID() As System.Guid
    Get
      Return _DMedialCornerCurveStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialCornerCurveStartAngleID = value
    End Set
  End Property

  Public Property DMedialCornerCurveCPiID() As System.Guid
    Get
      Return _DMedialCornerCurveCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialCornerCurveCPiID = value
    End Set
  End Property

  Public Property DMedialCornerCurveCPsID() As System.Guid
    Get
      Return _DMedialCornerCurveCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialCornerCurveCPsID = value
    End Set
  End Property

  ''' <summary>
  ''' The lateral corner curve IDs likewise stand apart from the lateral corner extension IDs.
  ''' </summary>
  Public Property DLateralCornerCurveStartAngleID() As System.Guid
    Get
      Return _DLateralCornerCurveStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralCornerCurveStartAngleID = value
    End Set
  End Property

  Public Property DLateralCornerCurveCPiID() As System.Guid
    Get
      Return _DLateralCornerCurveCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralCornerCurveCPiID = value
    End Set
  End Property

  Public Property DLateralCornerCurveCPsID() As System.Guid
    Get
      Return _DLateralCornerCurveCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralCornerCurveCPsID = value
    End Set
  End Property

#End Region

#Region " Lateral Quadrant Curve "

  ''' <summary>
  ''' The quadrant curve IDs, unlike the corner ones, include both a start and an end angle ID
  ''' beside CPi and CPs, four fields per side.
  ''' </summary>
  Public Property DMedialQuadrantCurveStartAngleID() As System.Guid
    Get
      Return _DMedialQuadrantCurveStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialQuadrantCurveStartAngleID = value
    End Set
  End Property


  Public Property DMedialQuadrantCurveEndAngleID() As System.Guid
    Get
      Return _DMedialQuadrantCurveEndAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialQuadrantCurveEndAngleID = value
    End Set
  End Property

  Public Property DMedialQuadrantCurveCPiID() As System.Guid
    Get
      Return _DMedialQuadrantCurveCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialQuadrantCurveCPiID = value
    End Set
  End Property

  Public Property DMedialQuadrantCurveCPsID() As System.Guid
    Get
      Return _DMedialQuadrantCurveCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialQuadrantCurveCPsID = value
    End Set
  End Property

  ''' <summary>
  ''' The lateral set's four IDs are assigned independently of the medial set above.
  ''' </summary>
  Public Property DLateralQuadrantCurveStartAngleID() As System.Guid
    Get
      Return _DLateralQuadrantCurveStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralQuadrantCurveStartAngleID = value
    End Set
  End Property


  Public Property DLateralQuadrantCurveEndAngleID() As System.Guid
    Get
      Return _DLateralQuadrantCurveEndAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralQuadrantCurveEndAngleID = value
    End Set
  End Property

  Public Property DLateralQuadrantCurveCPiID() As System.Guid
    Get
      Return _DLateralQuadrantCurveCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralQuadrantCurveCPiID = value
    End Set
  End Property

  Public Property DLateralQuadrantCurveCPsID() As System.Guid
    Get
      Return _DLateralQuadrantCurveCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralQuadrantCurveCPsID = value
    End Set
  End Property

#End Region

#Region " Medial Midway Curve "

  ''' <summary>
  ''' The midway curve IDs pair with properties such as DMedialMidwayCurveStartAngle, but assigning
  ''' one side does not fill in the other.
  ''' </summary>
  Public Property DMedialMidwayCurveStartAngleID() As System.Guid
    Get
      Return _DMedialMidwayCurveStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialMidwayCurveStartAngleID = value
    End Set
  End Property

  Public Property DMedialMidwayCurveEndAngleID() As System.Guid
    Get
      Return _DMedialMidwayCurveEndAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialMidwayCurveEndAngleID = value
    End Set
  End Property

  Public Property DMedialMidwayCurveCPiID() As System.Guid
    Get
      Return _DMedialMidwayCurveCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialMidwayCurveCPiID = value
    End Set
  End Property

  Public Property DMedialMidwayCurveCPsID() As System.Guid
    Get
      Return _DMedialMidwayCurveCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DMedialMidwayCurveCPsID = value
    End Set
  End Property

#End Region

#Region " Lateral Midway Curve "

  Public Property DLateralMidwayCurveStartAngleID() As System.Guid
    Get
      Return _DLateralMidwayCurveStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralMidwayCurveStartAngleID = value
    End Set
  End Property

  Public Property DLateralMidwayCurveEndAngleID() As System.Guid
    Get
      Return _DLateralMidwayCurveEndAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralMidwayCurveEndAngleID = value
    End Set
  End Property

  Public Property DLateralMidwayCurveCPiID() As System.Guid
    Get
      Return _DLateralMidwayCurveCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralMidwayCurveCPiID = value
    End Set
  End Property

  Public Property DLateralMidwayCurveCPsID() As System.Guid
    Get
      Return _DLateralMidwayCurveCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DLateralMidwayCurveCPsID = value
    End Set
  End Property

#End Region

#Region " Posterior Curve "

  ' Posterior Inferior Curve
  ' Curve GuidIDs
  ''' <summary>
  ''' These IDs are the document-side counterparts of the posterior dimension and curve properties.
  ''' Each pair is set separately.
  ''' </summary>
  Public Property DPosteriorCurveInferiorCPiID() As System.Guid
    Get
      Return _DPosteriorCurveInferiorCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveInferiorCPiID = value
    End Set
  End Property

  Public Property DPosteriorCurveInferiorCPsID() As System.Guid
    Get
      Return _DPosteriorCurveInferiorCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveInferiorCPsID = value
    End Set
  End Property

  ''' <summary>
  ''' Curve IDs 1 to 3 match the three inferior Curve properties by number only. Nothing here
  ''' relates a Guid to the curve object it identifies.
  ''' </summary>
  Public Property DPosteriorCurveInferior1ID() As System.Guid
    Get
      Return _DPosteriorCurveInferior1ID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveInferior1ID = value
    End Set
  End Property

  Public Property DPosteriorCurveInferior2ID() As System.Guid
    Get
      Return _DPosteriorCurveInferior2ID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveInferior2ID = value
    End Set
  End Property

  Public Property DPosteriorCurveInferior3ID() As System.Guid
    Get
      Return _DPosteriorCurveInferior3ID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveInferior3ID = value
    End Set
  End Property
  ' Posterior Superior Curve
  ' Curve GuidIDs
  Public Property DPosteriorCurveSuperiorCPiID() As System.Guid
    Get
      ' The superior IDs are set apart from the inferior ones, so a partly updated posterior curve
      ' can hold new inferior IDs beside older superior ones.
      Return _DPosteriorCurveSuperiorCPiID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveSuperiorCPiID = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperiorCPsID() As System.Guid
    Get
      Return _DPosteriorCurveSuperiorCPsID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveSuperiorCPsID = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperior1ID() As System.Guid
    Get
      Return _DPosteriorCurveSuperior1ID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveSuperior1ID = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperior2ID() As System.Guid
    Get
      Return _DPosteriorCurveSuperior2ID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveSuperior2ID = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperior3ID() As System.Guid
    Get
      Return _DPosteriorCurveSuperior3ID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveSuperior3ID = value
    End Set
  End Property

  ' Angle GuidIDs
  ''' <summary>
  ''' The angle IDs are set on their own, apart from the angle dimension objects they correspond to.
  ''' </summary>
  Public Property DPosteriorCurveInferiorStartAngleID() As System.Guid
    Get
      Return _DPosteriorCurveInferiorStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveInferiorStartAngleID = value
    End Set
  End Property

  Public Property DPosteriorCurveInflectionAngleID() As System.Guid
    Get
      Return _DPosteriorCurveInflectionAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveInflectionAngleID = value
    End Set
  End Property

  Public Property DPosteriorCurveSuperiorEndAngleID() As System.Guid
    Get
      Return _DPosteriorCurveSuperiorEndAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveSuperiorEndAngleID = value
    End Set
  End Property

  ''' <summary>
  ''' The radius and angle-to-inflection-point IDs are separate fields matching the two posterior
  ''' properties of those names.
  ''' </summary>
  Public Property DPosteriorCurveRadiusToInflectionPointID() As System.Guid
    Get
      Return _DPosteriorCurveRadiusToInflectionPointID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveRadiusToInflectionPointID = value
    End Set
  End Property

  Public Property DPosteriorCurveAngleToInflectionPointID() As System.Guid
    Get
      Return _DPosteriorCurveAngleToInflectionPointID
    End Get
    Set(ByVal value As System.Guid)
      _DPosteriorCurveAngleToInflectionPointID = value
    End Set
  End Property

#End Region

#Region " Square Bottom "

  ''' <summary>
  ''' The square bottom corner IDs hold X, Y and fillet for each corner, six fields that mirror the
  ''' square bottom dimension properties one for one.
  ''' </summary>
  Public Property DSquareBottomMedialCornerXID() As System.Guid
    Get
      Return _DSquareBottomMedialCornerXID
    End Get
    Set(ByVal value As System.Guid)
      _DSquareBottomMedialCornerXID = value
    End Set
  End Property

  Public Property DSquareBottomMedialCornerYID() As System.Guid
    Get
      Return _DSquareBottomMedialCornerYID
    End Get
    Set(ByVal value As System.Guid)
      _DSquareBottomMedialCornerYID = value
    End Set
  End Property

  Public Property DSquareBottomMedialCornerFilletID() As System.Guid
    Get
      Return _DSquareBottomMedialCornerFilletID
    End Get
    Set(ByVal value As System.Guid)
      _DSquareBottomMedialCornerFilletID = value
    End Set
  End Property

  ' GuidIDs for lateral corner
  Public Property DSquareBottomLateralCornerXID() As System.Guid
    Get
      Return _DSquareBottomLateralCornerXID
    End Get
    Set(ByVal value As System.Guid)
      _DSquareBottomLateralCornerXID = value
    End Set
  End Property

  Public Property DSquareBottomLateralCornerYID() As System.Guid
    Get
      Return _DSquareBottomLateralCornerYID
    End Get
    Set(ByVal value As System.Guid)
      _DSquareBottomLateralCornerYID = value
    End Set
  End Property

  Public Property DSquareBottomLateralCornerFilletID() As System.Guid
    Get
      Return _DSquareBottomLateralCornerFilletID
    End Get
    Set(ByVal value As System.Guid)
      _DSquareBottomLateralCornerFilletID = value
    End Set
  End Property

#End Region

#Region " Support Toe "

  'GuidIDs for support toe
  ''' <summary>
  ''' The support toe angle IDs pair with the RadialDimension properties above. Each is assigned on
  ''' its own.
  ''' </summary>
  Public Property DSupportToeLateralAngleID() As System.Guid
    Get
      Return _DSupportToeLateralAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportToeLateralAngleID = value
    End Set
  End Property

  Public Property DSupportToeAnteriorAngleID() As System.Guid
    Get
      Return _DSupportToeAnteriorAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DSupportToeAnteriorAngleID = value
    End Set
  End Property

  ''' <summary>
  ''' VB names are case-insensitive, so this property can also be written DSupportToeMedialAngleID
  ''' in code, and it is the same member either way.
  ''' </summary>
  Public Property DSupportToeMedialAngleId() As System.Guid
    Get
      Return _DSupportToeMedialAngleId
    End Get
    Set(ByVal value As System.Guid)
      _DSupportToeMedialAngleId = value
    End Set
  End Property

#End Region

#Region " Scalp Points "

  ' scalp points GuidIDs
  ''' <summary>
  ''' The scalp point IDs mirror the scalp dimensions one for one. Neither side updates the other.
  ''' </summary>
  Public Property DScalpQuadrantHeightID() As System.Guid
    Get
      Return _DScalpQuadrantHeightID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpQuadrantHeightID = value
    End Set
  End Property


  Public Property DScalpQuadrantLengthID() As System.Guid
    Get
      Return _DScalpQuadrantLengthID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpQuadrantLengthID = value
    End Set
  End Property

  Public Property DScalppCPpID() As System.Guid
    Get
      Return _DScalppCPpID
    End Get
    Set(ByVal value As System.Guid)
      _DScalppCPpID = value
    End Set
  End Property


  Public Property DScalppCPaID() As System.Guid
    Get
      Return _DScalppCPaID
    End Get
    Set(ByVal value As System.Guid)
      _DScalppCPaID = value
    End Set
  End Property

  Public Property DScalpaCPpID() As System.Guid
    Get
      Return _DScalpaCPpID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpaCPpID = value
    End Set
  End Property

  Public Property DScalpaCPaID() As System.Guid
    Get
      Return _DScalpaCPaID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpaCPaID = value
    End Set
  End Property

  Public Property DScalpStartAngleID() As System.Guid
    Get
      Return _DScalpStartAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpStartAngleID = value
    End Set
  End Property


  Public Property DScalpEndAngleID() As System.Guid
    Get
      Return _DScalpEndAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpEndAngleID = value
    End Set
  End Property

  Public Property DScalpEndPointFromBallXID() As System.Guid
    Get
      Return _DScalpEndPointFromBallXID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpEndPointFromBallXID = value
    End Set
  End Property

  Public Property DScalpEndPointFromBallZID() As System.Guid
    Get
      Return _DScalpEndPointFromBallZID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpEndPointFromBallZID = value
    End Set
  End Property

  Public Property DScalpEndPointCenterSetbackID() As System.Guid
    Get
      Return _DScalpEndPointCenterSetbackID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpEndPointCenterSetbackID = value
    End Set
  End Property

  ''' <summary>
  ''' The quadrant angle ID is stored like the rest. Storing it does not recompute or check
  ''' DScalpQuadrantAngle.
  ''' </summary>
  Public Property DScalpQuadrantAngleID() As System.Guid
    Get
      Return _DScalpQuadrantAngleID
    End Get
    Set(ByVal value As System.Guid)
      _DScalpQuadrantAngleID = value
    End Set
  End Property

#End Region

#Region " Wedge "

  'GuidIDs for wedge
  ''' <summary>
  ''' The wedge ID must be set along with DWedgeCutBehindBallLine, because nothing links the two.
  ''' </summary>
  Public Property DWedgeCutBehindBallLineID() As System.Guid
    Get
      Return _DWedgeCutBehindBallLineID
    End Get
    Set(ByVal value As System.Guid)
      _DWedgeCutBehindBallLineID = value
    End Set
  End Property

#End Region

#End Region

#End Region

#End Region

#Region " Private Properties "


  ''' <summary>
  ''' Point3d is a structure, so this getter returns a copy. Setting a coordinate on the returned
  ''' point changes only that copy. To move the stored point, read it, change the local copy and
  ''' assign it back.
  ''' </summary>
  Public Property Mc() As Rhino.Geometry.Point3d
    Get
      Return _Mc
    End Get
    Set(ByVal value As Rhino.Geometry.Point3d)
      _Mc = value
    End Set
  End Property

  ''' <summary>
  ''' The medial and lateral transition points are independent Point3d fields, and assigning one
  ''' leaves the other where it was.
  ''' </summary>
  Public Property MedialTransition() As Rhino.Geometry.Point3d
    Get
      Return _MedialTransition
    End Get
    Set(ByVal value As Rhino.Geometry.Point3d)
      _MedialTransition = value
    End Set
  End Property

  Public Property LateralTransition() As Rhino.Geometry.Point3d
    Get
      Return _LateralTransition
    End Get
    Set(ByVal value As Rhino.Geometry.Point3d)
      _LateralTransition = value
    End Set
  End Property

  ''' <summary>
  ''' ScalpEndPointCenter is stored as a point value and is not derived here from
  ''' DScalpEndPointFromBallX, DScalpEndPointFromBallZ or DScalpEndPointCenterSetback. It holds
  ''' whatever point was last assigned.
  ''' </summary>
  Public Property ScalpEndPointCenter() As Rhino.Geometry.Point3d
    Get
      Return _ScalpEndPointCenter
    End Get
    Set(ByVal value As Rhino.Geometry.Point3d)
      _ScalpEndPointCenter = value
    End Set
  End Property

#End Region


End Class
