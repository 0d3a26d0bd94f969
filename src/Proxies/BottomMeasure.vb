''' <summary>
''' Read one measurement of a shoe bottom each, as a Double, through a shared static Read method, so
''' callers can pick a value by class. Every class but one takes a Bottom; BottomMeasure04 takes a
''' Last and reads HeelGapTotal, and it is declared last even though its number sits between 03 and
''' 05. Several members read here are written by BottomValueSetter classes, so a value set there
''' comes back unchanged through the matching reader.
''' </summary>
Friend NotInheritable Class BottomMeasure01
    Friend Shared Function Read(b As Bottom) As Double
        Return b.DroopAtHeel
    End Function
End Class
''' <summary>
''' Second droop value, between the heel reading of 01 and the toe reading of 03.
''' </summary>
Friend NotInheritable Class BottomMeasure02
    Friend Shared Function Read(b As Bottom) As Double
        Return b.DroopAtBall
    End Function
End Class
''' <summary>
''' Third droop value, at the toe.
''' </summary>
Friend NotInheritable Class BottomMeasure03
    Friend Shared Function Read(b As Bottom) As Double
        Return b.DroopAtToe
    End Function
End Class
''' <summary>
''' Numbering jumps from 03 to 05 here; 04 appears at the end and reads a Last.
''' </summary>
Friend NotInheritable Class BottomMeasure05
    Friend Shared Function Read(b As Bottom) As Double
        Return b.TopPieceThickness
    End Function
End Class
''' <summary>
''' Heel top length; BottomMeasure18 reads the separate heel bottom length.
''' </summary>
Friend NotInheritable Class BottomMeasure06
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelTopLength
    End Function
End Class
''' <summary>
''' Sole thickness under the ball; 08 gives the matching toe value.
''' </summary>
Friend NotInheritable Class BottomMeasure07
    Friend Shared Function Read(b As Bottom) As Double
        Return b.SoleThicknessUnderBall
    End Function
End Class
''' <summary>
''' Sole thickness under the toe, the partner of 07.
''' </summary>
Friend NotInheritable Class BottomMeasure08
    Friend Shared Function Read(b As Bottom) As Double
        Return b.SoleThicknessUnderToe
    End Function
End Class
''' <summary>
''' Reads HeelBottomForwardOffset, which BottomValueSetter02 writes.
''' </summary>
Friend NotInheritable Class BottomMeasure09
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelBottomForwardOffset
    End Function
End Class
''' <summary>
''' First of four HeelFrontProfile control-point reads, 10 through 13.
''' </summary>
Friend NotInheritable Class BottomMeasure10
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileInferiorCPi
    End Function
End Class
''' <summary>
''' Inferior CPs, paired with the CPi value of 10.
''' </summary>
Friend NotInheritable Class BottomMeasure11
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileInferiorCPs
    End Function
End Class
''' <summary>
''' Superior CPi, paired with the CPs of 13.
''' </summary>
Friend NotInheritable Class BottomMeasure12
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileSuperiorCPi
    End Function
End Class
''' <summary>
''' Last of the four HeelFrontProfile control-point reads.
''' </summary>
Friend NotInheritable Class BottomMeasure13
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileSuperiorCPs
    End Function
End Class
''' <summary>
''' First of four PosteriorCurve control-point reads, 14 through 17.
''' </summary>
Friend NotInheritable Class BottomMeasure14
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PosteriorCurveInferiorCPi
    End Function
End Class
''' <summary>
''' Inferior CPs, paired with the CPi value of 14.
''' </summary>
Friend NotInheritable Class BottomMeasure15
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PosteriorCurveInferiorCPs
    End Function
End Class
''' <summary>
''' Superior CPi, paired with the CPs of 17.
''' </summary>
Friend NotInheritable Class BottomMeasure16
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PosteriorCurveSuperiorCPi
    End Function
End Class
''' <summary>
''' Last of the four PosteriorCurve control-point reads.
''' </summary>
Friend NotInheritable Class BottomMeasure17
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PosteriorCurveSuperiorCPs
    End Function
End Class
''' <summary>
''' Reads HeelBottomLength, which BottomValueSetter01 writes.
''' </summary>
Friend NotInheritable Class BottomMeasure18
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelBottomLength
    End Function
End Class
''' <summary>
''' Radius to the inflection point of the heel front profile.
''' </summary>
Friend NotInheritable Class BottomMeasure19
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileRadiusToInflectionPoint
    End Function
End Class
''' <summary>
''' First of four scalp control-point reads, 20 through 23.
''' </summary>
Friend NotInheritable Class BottomMeasure20
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ScalppCPp
    End Function
End Class
''' <summary>
''' ScalppCPa, paired with the ScalppCPp of 20.
''' </summary>
Friend NotInheritable Class BottomMeasure21
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ScalppCPa
    End Function
End Class
''' <summary>
''' ScalpaCPp, paired with the ScalpaCPa of 23.
''' </summary>
Friend NotInheritable Class BottomMeasure22
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ScalpaCPp
    End Function
End Class
''' <summary>
''' Last of the four scalp control-point reads.
''' </summary>
Friend NotInheritable Class BottomMeasure23
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ScalpaCPa
    End Function
End Class
''' <summary>
''' Wedge cut measured behind the ball line.
''' </summary>
Friend NotInheritable Class BottomMeasure24
    Friend Shared Function Read(b As Bottom) As Double
        Return b.WedgeCutBehindBallLine
    End Function
End Class
''' <summary>
''' Extra space under the ball from the platform; 26 gives the toe value.
''' </summary>
Friend NotInheritable Class BottomMeasure25
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ExtraSpaceUnderBallFromPlatform
    End Function
End Class
''' <summary>
''' Extra space under the toe, the partner of 25.
''' </summary>
Friend NotInheritable Class BottomMeasure26
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ExtraSpaceUnderToeFromPlatform
    End Function
End Class
''' <summary>
''' Scalp quadrant length.
''' </summary>
Friend NotInheritable Class BottomMeasure27
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ScalpQuadrantLength
    End Function
End Class
''' <summary>
''' Reads the Z of the scalp end point; BottomValueSetter12 writes the X.
''' </summary>
Friend NotInheritable Class BottomMeasure28
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ScalpEndPointFromBallZ
    End Function
End Class
''' <summary>
''' The only class here that reads a Last rather than a Bottom.
''' </summary>
Friend NotInheritable Class BottomMeasure04
    Friend Shared Function Read(l As Last) As Double
        Return l.HeelGapTotal
    End Function
End Class
