''' <summary>
''' Each class writes one Double onto one property of a Bottom through its Shared Invoke, and the
''' number in the class name is all that separates one class from the next. The classes keep no
''' fields, so calls share no state, may run in any order, and change only the Bottom passed in. A
''' repeat call on the same property replaces the earlier value. Nothing here checks, rounds or
''' clamps, so zero, negative, NaN or infinite input reaches the property setter unchanged. For
''' example, SetBottomValue01.Invoke(b, 3.0) hands 3.0 straight to SupportPlateGap.
''' </summary>
Friend NotInheritable Class SetBottomValue01
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportPlateGap = value
    End Sub
End Class
''' <summary>
''' Writes the thickness alone; the gap set through SetBottomValue01 is neither read nor changed
''' here, so a caller wanting both needs two calls.
''' </summary>
Friend NotInheritable Class SetBottomValue02
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportPlateThickness = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue03
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportPlateBoundaryOffset = value
    End Sub
End Class
''' <summary>
''' The pairing of number to property exists only in these class bodies, so swapping two bodies
''' would silently redirect every caller of either number.
''' </summary>
Friend NotInheritable Class SetBottomValue04
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelTopLength = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue05
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.ExtraSpaceUnderBallFromPlatform = value
    End Sub
End Class
''' <summary>
''' SetBottomValue05 and this class write separate ball and toe properties, and a value passed to
''' one is never copied to the other, so giving both the same amount takes two calls with that
''' amount.
''' </summary>
Friend NotInheritable Class SetBottomValue06
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.ExtraSpaceUnderToeFromPlatform = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue07
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.TopPieceThickness = value
    End Sub
End Class
''' <summary>
''' Like the other setters, this one passes the value through untouched: a negative thickness such
''' as -2.0 is not rejected here and reaches the setter as -2.0.
''' </summary>
Friend NotInheritable Class SetBottomValue08
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.WedgeFrontEdgeThickness = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue09
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SoleWallHeightOffset = value
    End Sub
End Class
''' <summary>
''' SoleWallHeightOffset and SoleWallThicknessOffset, written by SetBottomValue09 and this class,
''' are independent assignments with no ordering between them in this code.
''' </summary>
Friend NotInheritable Class SetBottomValue10
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SoleWallThicknessOffset = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue11
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SoleThicknessUnderBall = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue12
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SoleThicknessUnderToe = value
    End Sub
End Class
''' <summary>
''' Begins the three droop setters, SetBottomValue13 to 15 for heel, ball and toe; each call changes
''' only one of the three, so setting all of them takes three calls.
''' </summary>
Friend NotInheritable Class SetBottomValue13
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.DroopAtHeel = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue14
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.DroopAtBall = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue15
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.DroopAtToe = value
    End Sub
End Class
''' <summary>
''' SetBottomValue16 to 18 write the heel bottom's forward offset, length and width one at a time;
''' no class here sets two of them together.
''' </summary>
Friend NotInheritable Class SetBottomValue16
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelBottomForwardOffset = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue17
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelBottomLength = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue18
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelBottomWidth = value
    End Sub
End Class
''' <summary>
''' Starts the CPp and CPa pairs: 19 and 20 write the medial pair and 21 and 22 the lateral pair,
''' with the CPp member always on the odd number.
''' </summary>
Friend NotInheritable Class SetBottomValue19
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorMedialBorderCPp = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue20
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorMedialBorderCPa = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue21
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorLateralBorderCPp = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue22
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorLateralBorderCPa = value
    End Sub
End Class
''' <summary>
''' The eight SupportBottomBorderXY setters, 23 to 30, repeat that pattern for medial and lateral,
''' posterior and anterior, again with CPp on the odd number and CPa on the even one.
''' </summary>
Friend NotInheritable Class SetBottomValue23
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialPosteriorCPp = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue24
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialPosteriorCPa = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue25
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralPosteriorCPp = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue26
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralPosteriorCPa = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue27
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialAnteriorCPp = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue28
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialAnteriorCPa = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue29
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralAnteriorCPp = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue30
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralAnteriorCPa = value
    End Sub
End Class
''' <summary>
''' X and Y of each midpoint vector are written by separate classes, 31 and 32 for medial and 33 and
''' 34 for lateral; calling Invoke(b, 4.0) here and then SetBottomValue32.Invoke(b, -1.5) hands 4.0
''' to X and -1.5 to Y.
''' </summary>
Friend NotInheritable Class SetBottomValue31
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialVectorToMidPointX = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue32
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialVectorToMidPointY = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue33
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralVectorToMidPointX = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue34
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralVectorToMidPointY = value
    End Sub
End Class
''' <summary>
''' HeelFrontProfileRadiusToInflectionPoint at 35 is followed by four setters, 36 to 39, for the
''' inferior and superior CPi and CPs names, with CPi on the even numbers.
''' </summary>
Friend NotInheritable Class SetBottomValue35
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelFrontProfileRadiusToInflectionPoint = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue36
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelFrontProfileInferiorCPi = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue37
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelFrontProfileInferiorCPs = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue38
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelFrontProfileSuperiorCPi = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue39
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.HeelFrontProfileSuperiorCPs = value
    End Sub
End Class
''' <summary>
''' SetBottomValue40 to 47 keep CPi on even numbers and CPs on odd ones, with medial before lateral
''' and the quadrant curve before the midway curve.
''' </summary>
Friend NotInheritable Class SetBottomValue40
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.MedialQuadrantCurveCPi = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue41
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.MedialQuadrantCurveCPs = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue42
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.LateralQuadrantCurveCPi = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue43
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.LateralQuadrantCurveCPs = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue44
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.MedialMidwayCurveCPi = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue45
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.MedialMidwayCurveCPs = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue46
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.LateralMidwayCurveCPi = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue47
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.LateralMidwayCurveCPs = value
    End Sub
End Class
''' <summary>
''' WedgeCutBehindBallLine at 48 breaks the run, so from 49 on the CPi setters sit on odd numbers
''' instead of even ones.
''' </summary>
Friend NotInheritable Class SetBottomValue48
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.WedgeCutBehindBallLine = value
    End Sub
End Class
''' <summary>
''' SetBottomValue49 to 52 write the posterior curve's inferior and superior CPi and CPs, with CPi
''' now on the odd numbers.
''' </summary>
Friend NotInheritable Class SetBottomValue49
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorCurveInferiorCPi = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue50
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorCurveInferiorCPs = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue51
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorCurveSuperiorCPi = value
    End Sub
End Class
Friend NotInheritable Class SetBottomValue52
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorCurveSuperiorCPs = value
    End Sub
End Class
''' <summary>
''' Mirrors SetBottomValue35, writing the posterior curve's radius to the inflection point where 35
''' writes the heel front profile's.
''' </summary>
Friend NotInheritable Class SetBottomValue53
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.PosteriorCurveRadiusToInflectionPoint = value
    End Sub
End Class
''' <summary>
''' Last class of the numbered set; no class here writes a Y or a lateral counterpart to
''' SquareBottomMedialCornerX.
''' </summary>
Friend NotInheritable Class SetBottomValue54
    Friend Shared Sub Invoke(b As Bottom, value As Double)
        b.SquareBottomMedialCornerX = value
    End Sub
End Class
