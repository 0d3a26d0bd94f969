''' <summary>
''' Exposes each stored measurement of a Bottom as its own numbered class, all with the same shared
''' Invoke signature, so callers choose a value by class number rather than by property name. Each
''' Invoke reads one Double property and returns it unchanged; none of them writes, checks or
''' converts the value.
''' </summary>
Friend NotInheritable Class GetBottomValue01
    ''' <summary>
    ''' Index 01 opens the support plate group, which runs through index 03.
    ''' </summary>
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportPlateGap
    End Function
End Class
''' <summary>
''' Index 02 follows the gap with the plate's thickness.
''' </summary>
Friend NotInheritable Class GetBottomValue02
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportPlateThickness
    End Function
End Class
''' <summary>
''' Index 03 closes the support plate group with its boundary offset.
''' </summary>
Friend NotInheritable Class GetBottomValue03
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportPlateBoundaryOffset
    End Function
End Class
''' <summary>
''' Index 04 is the only heel top reading; the heel bottom values sit at 16 to 18.
''' </summary>
Friend NotInheritable Class GetBottomValue04
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelTopLength
    End Function
End Class
''' <summary>
''' Index 05 pairs with 06, ball first and toe second, for extra space from the platform.
''' </summary>
Friend NotInheritable Class GetBottomValue05
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.ExtraSpaceUnderBallFromPlatform
    End Function
End Class
''' <summary>
''' Index 06 is the toe half of the 05 and 06 pair.
''' </summary>
Friend NotInheritable Class GetBottomValue06
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.ExtraSpaceUnderToeFromPlatform
    End Function
End Class
''' <summary>
''' Index 07 stands alone between the platform spacing pair and the wedge value.
''' </summary>
Friend NotInheritable Class GetBottomValue07
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.TopPieceThickness
    End Function
End Class
''' <summary>
''' Index 08 is one of two wedge readings; the other one is index 48.
''' </summary>
Friend NotInheritable Class GetBottomValue08
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.WedgeFrontEdgeThickness
    End Function
End Class
''' <summary>
''' Index 09 pairs with 10: the sole wall height offset first, then the thickness offset.
''' </summary>
Friend NotInheritable Class GetBottomValue09
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SoleWallHeightOffset
    End Function
End Class
''' <summary>
''' Index 10 is the thickness half of the sole wall offset pair.
''' </summary>
Friend NotInheritable Class GetBottomValue10
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SoleWallThicknessOffset
    End Function
End Class
''' <summary>
''' Index 11 pairs with 12, ball before toe, in the same order as 05 and 06.
''' </summary>
Friend NotInheritable Class GetBottomValue11
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SoleThicknessUnderBall
    End Function
End Class
''' <summary>
''' Index 12 is the toe half of the sole thickness pair.
''' </summary>
Friend NotInheritable Class GetBottomValue12
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SoleThicknessUnderToe
    End Function
End Class
''' <summary>
''' Index 13 begins the droop trio, which is ordered heel, ball, toe.
''' </summary>
Friend NotInheritable Class GetBottomValue13
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.DroopAtHeel
    End Function
End Class
''' <summary>
''' Index 14 is the middle, ball reading of the droop trio.
''' </summary>
Friend NotInheritable Class GetBottomValue14
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.DroopAtBall
    End Function
End Class
''' <summary>
''' Index 15 ends the droop trio at the toe.
''' </summary>
Friend NotInheritable Class GetBottomValue15
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.DroopAtToe
    End Function
End Class
''' <summary>
''' Index 16 opens the heel bottom group, which runs through 18.
''' </summary>
Friend NotInheritable Class GetBottomValue16
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelBottomForwardOffset
    End Function
End Class
''' <summary>
''' Index 17 sits between the heel bottom forward offset and the width.
''' </summary>
Friend NotInheritable Class GetBottomValue17
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelBottomLength
    End Function
End Class
''' <summary>
''' Index 18 closes the heel bottom group with its width.
''' </summary>
Friend NotInheritable Class GetBottomValue18
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelBottomWidth
    End Function
End Class
''' <summary>
''' Index 19 starts four posterior border values, medial side first and then lateral, each side
''' giving its CPp before its CPa.
''' </summary>
Friend NotInheritable Class GetBottomValue19
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorMedialBorderCPp
    End Function
End Class
''' <summary>
''' Index 20 is the medial CPa partner of 19.
''' </summary>
Friend NotInheritable Class GetBottomValue20
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorMedialBorderCPa
    End Function
End Class
''' <summary>
''' Index 21 moves to the lateral side with its CPp.
''' </summary>
Friend NotInheritable Class GetBottomValue21
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorLateralBorderCPp
    End Function
End Class
''' <summary>
''' Index 22 closes the posterior border group with the lateral CPa.
''' </summary>
Friend NotInheritable Class GetBottomValue22
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorLateralBorderCPa
    End Function
End Class
''' <summary>
''' Index 23 starts eight support bottom border values in this order: medial posterior, lateral
''' posterior, medial anterior, lateral anterior, each given as CPp and then CPa.
''' </summary>
Friend NotInheritable Class GetBottomValue23
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialPosteriorCPp
    End Function
End Class
''' <summary>
''' Index 24 is the CPa partner of 23.
''' </summary>
Friend NotInheritable Class GetBottomValue24
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialPosteriorCPa
    End Function
End Class
''' <summary>
''' Index 25 is the lateral posterior CPp.
''' </summary>
Friend NotInheritable Class GetBottomValue25
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralPosteriorCPp
    End Function
End Class
''' <summary>
''' Index 26 is the CPa partner of 25.
''' </summary>
Friend NotInheritable Class GetBottomValue26
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralPosteriorCPa
    End Function
End Class
''' <summary>
''' Index 27 begins the anterior half with the medial CPp.
''' </summary>
Friend NotInheritable Class GetBottomValue27
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialAnteriorCPp
    End Function
End Class
''' <summary>
''' Index 28 is the CPa partner of 27.
''' </summary>
Friend NotInheritable Class GetBottomValue28
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialAnteriorCPa
    End Function
End Class
''' <summary>
''' Index 29 is the lateral anterior CPp.
''' </summary>
Friend NotInheritable Class GetBottomValue29
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralAnteriorCPp
    End Function
End Class
''' <summary>
''' Index 30 closes the group of eight with the lateral anterior CPa.
''' </summary>
Friend NotInheritable Class GetBottomValue30
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralAnteriorCPa
    End Function
End Class
''' <summary>
''' Index 31 starts four components of the vectors to the midpoint: medial X and Y, then lateral X
''' and Y.
''' </summary>
Friend NotInheritable Class GetBottomValue31
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialVectorToMidPointX
    End Function
End Class
''' <summary>
''' Index 32 is the Y component that matches 31.
''' </summary>
Friend NotInheritable Class GetBottomValue32
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialVectorToMidPointY
    End Function
End Class
''' <summary>
''' Index 33 switches to the lateral side with its X component.
''' </summary>
Friend NotInheritable Class GetBottomValue33
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralVectorToMidPointX
    End Function
End Class
''' <summary>
''' Index 34 is the Y component that matches 33.
''' </summary>
Friend NotInheritable Class GetBottomValue34
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralVectorToMidPointY
    End Function
End Class
''' <summary>
''' Index 35 opens the heel front profile group, which runs through 39.
''' </summary>
Friend NotInheritable Class GetBottomValue35
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelFrontProfileRadiusToInflectionPoint
    End Function
End Class
''' <summary>
''' Index 36 begins the inferior and superior pairs, each read as CPi and then CPs.
''' </summary>
Friend NotInheritable Class GetBottomValue36
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelFrontProfileInferiorCPi
    End Function
End Class
''' <summary>
''' Index 37 is the CPs partner of 36.
''' </summary>
Friend NotInheritable Class GetBottomValue37
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelFrontProfileInferiorCPs
    End Function
End Class
''' <summary>
''' Index 38 starts the superior pair of the heel front profile.
''' </summary>
Friend NotInheritable Class GetBottomValue38
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelFrontProfileSuperiorCPi
    End Function
End Class
''' <summary>
''' Index 39 ends the heel front profile group.
''' </summary>
Friend NotInheritable Class GetBottomValue39
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.HeelFrontProfileSuperiorCPs
    End Function
End Class
''' <summary>
''' Index 40 begins four CPi and CPs pairs: medial quadrant, lateral quadrant, medial midway,
''' lateral midway.
''' </summary>
Friend NotInheritable Class GetBottomValue40
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.MedialQuadrantCurveCPi
    End Function
End Class
''' <summary>
''' Index 41 is the CPs partner of 40.
''' </summary>
Friend NotInheritable Class GetBottomValue41
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.MedialQuadrantCurveCPs
    End Function
End Class
''' <summary>
''' Index 42 is the lateral quadrant CPi.
''' </summary>
Friend NotInheritable Class GetBottomValue42
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.LateralQuadrantCurveCPi
    End Function
End Class
''' <summary>
''' Index 43 is the CPs partner of 42.
''' </summary>
Friend NotInheritable Class GetBottomValue43
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.LateralQuadrantCurveCPs
    End Function
End Class
''' <summary>
''' Index 44 is the medial midway CPi.
''' </summary>
Friend NotInheritable Class GetBottomValue44
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.MedialMidwayCurveCPi
    End Function
End Class
''' <summary>
''' Index 45 is the CPs partner of 44.
''' </summary>
Friend NotInheritable Class GetBottomValue45
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.MedialMidwayCurveCPs
    End Function
End Class
''' <summary>
''' Index 46 is the lateral midway CPi.
''' </summary>
Friend NotInheritable Class GetBottomValue46
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.LateralMidwayCurveCPi
    End Function
End Class
''' <summary>
''' Index 47 closes the four pairs with the lateral midway CPs.
''' </summary>
Friend NotInheritable Class GetBottomValue47
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.LateralMidwayCurveCPs
    End Function
End Class
''' <summary>
''' Index 48 is the second wedge reading, after index 08.
''' </summary>
Friend NotInheritable Class GetBottomValue48
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.WedgeCutBehindBallLine
    End Function
End Class
''' <summary>
''' Index 49 starts the posterior curve group, laid out like 35 to 39 except that the radius comes
''' last.
''' </summary>
Friend NotInheritable Class GetBottomValue49
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorCurveInferiorCPi
    End Function
End Class
''' <summary>
''' Index 50 is the CPs partner of 49.
''' </summary>
Friend NotInheritable Class GetBottomValue50
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorCurveInferiorCPs
    End Function
End Class
''' <summary>
''' Index 51 starts the superior pair of the posterior curve.
''' </summary>
Friend NotInheritable Class GetBottomValue51
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorCurveSuperiorCPi
    End Function
End Class
''' <summary>
''' Index 52 is the CPs partner of 51.
''' </summary>
Friend NotInheritable Class GetBottomValue52
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorCurveSuperiorCPs
    End Function
End Class
''' <summary>
''' Index 53 ends the posterior curve group with its radius to the inflection point.
''' </summary>
Friend NotInheritable Class GetBottomValue53
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.PosteriorCurveRadiusToInflectionPoint
    End Function
End Class
''' <summary>
''' Index 54 is the last index and the only square bottom reading.
''' </summary>
Friend NotInheritable Class GetBottomValue54
    Friend Shared Function Invoke(b As Bottom) As Double
        Return b.SquareBottomMedialCornerX
    End Function
End Class
