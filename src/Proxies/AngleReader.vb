''' <summary>
''' Eleven Bottom readers, AngleReader01 to AngleReader11, each return one Double angle member
''' through a shared Read signature. Each number pairs with the AngleWriter of the same number,
''' which addresses the same member; for example, AngleReader05 and AngleWriter05 both use
''' PosteriorCurveInferiorStartAngle. No value is checked or converted.
''' </summary>
Friend NotInheritable Class AngleReader01
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileAngleToInflectionPoint
    End Function
End Class
Friend NotInheritable Class AngleReader02
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileInferiorStartAngle
    End Function
End Class
Friend NotInheritable Class AngleReader03
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileInflectionAngle
    End Function
End Class
Friend NotInheritable Class AngleReader04
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelFrontProfileSuperiorEndAngle
    End Function
End Class
''' <summary>
''' Classes 05 to 08 cover the four PosteriorCurve angles and mirror the HeelFrontProfile group in
''' 01 to 04.
''' </summary>
Friend NotInheritable Class AngleReader05
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PosteriorCurveInferiorStartAngle
    End Function
End Class
Friend NotInheritable Class AngleReader06
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PosteriorCurveInflectionAngle
    End Function
End Class
Friend NotInheritable Class AngleReader07
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PosteriorCurveSuperiorEndAngle
    End Function
End Class
Friend NotInheritable Class AngleReader08
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PosteriorCurveAngleToInflectionPoint
    End Function
End Class
''' <summary>
''' Classes 09 and 10 read the scalp start and end angles.
''' </summary>
Friend NotInheritable Class AngleReader09
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ScalpStartAngle
    End Function
End Class
Friend NotInheritable Class AngleReader10
    Friend Shared Function Read(b As Bottom) As Double
        Return b.ScalpEndAngle
    End Function
End Class
Friend NotInheritable Class AngleReader11
    Friend Shared Function Read(b As Bottom) As Double
        Return b.PlatformToeExitAngle
    End Function
End Class
