''' <summary>
''' Eleven Bottom writers, AngleWriter01 to AngleWriter11, each assign a Double to one angle member
''' without checking or converting it. Each is the write side of the AngleReader with the same
''' number and addresses the same member; for example, AngleWriter03 and AngleReader03 both use
''' HeelFrontProfileInflectionAngle.
''' </summary>
Friend NotInheritable Class AngleWriter01
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.HeelFrontProfileAngleToInflectionPoint = value
    End Sub
End Class
Friend NotInheritable Class AngleWriter02
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.HeelFrontProfileInferiorStartAngle = value
    End Sub
End Class
Friend NotInheritable Class AngleWriter03
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.HeelFrontProfileInflectionAngle = value
    End Sub
End Class
Friend NotInheritable Class AngleWriter04
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.HeelFrontProfileSuperiorEndAngle = value
    End Sub
End Class
''' <summary>
''' Classes 05 to 08 write the PosteriorCurve angles; classes 01 to 04 write the HeelFrontProfile
''' ones.
''' </summary>
Friend NotInheritable Class AngleWriter05
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.PosteriorCurveInferiorStartAngle = value
    End Sub
End Class
Friend NotInheritable Class AngleWriter06
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.PosteriorCurveInflectionAngle = value
    End Sub
End Class
Friend NotInheritable Class AngleWriter07
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.PosteriorCurveSuperiorEndAngle = value
    End Sub
End Class
Friend NotInheritable Class AngleWriter08
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.PosteriorCurveAngleToInflectionPoint = value
    End Sub
End Class
Friend NotInheritable Class AngleWriter09
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.ScalpStartAngle = value
    End Sub
End Class
Friend NotInheritable Class AngleWriter10
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.ScalpEndAngle = value
    End Sub
End Class
''' <summary>
''' PlatformToeExitAngle is the only platform member in this set.
''' </summary>
Friend NotInheritable Class AngleWriter11
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.PlatformToeExitAngle = value
    End Sub
End Class
