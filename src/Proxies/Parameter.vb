''' <summary>
''' Forty-three classes, Parameter01 through Parameter43, each return one Double property of a Last
''' through a shared Read, with no conversion. A caller therefore picks a measurement by class
''' number: Parameter01 gives Length, Parameter13 gives AnkleGirth, Parameter20 gives BallGirth and
''' Parameter43 gives LateralBallWidthPerp. Related properties are grouped together, so Parameter23,
''' Parameter24 and Parameter25 give InstepGirth, InstepGirthAlt and InstepGirthMult. Each
''' ParameterNNWriter class assigns the same property that its matching numbered reader returns. For
''' instance, Parameter24Writer sets InstepGirthAlt and Parameter34Writer sets HeelWidth.
''' </summary>
Friend NotInheritable Class Parameter01
    Friend Shared Function Read(o As Last) As Double
        Return o.Length
    End Function
End Class

Friend NotInheritable Class Parameter02
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallLastLength
    End Function
End Class

Friend NotInheritable Class Parameter03
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStLength
    End Function
End Class

Friend NotInheritable Class Parameter04
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStLengthMult
    End Function
End Class

Friend NotInheritable Class Parameter05
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStWidth
    End Function
End Class

Friend NotInheritable Class Parameter06
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStWidthMult
    End Function
End Class

Friend NotInheritable Class Parameter07
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStHeight
    End Function
End Class

Friend NotInheritable Class Parameter08
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStHeightMult
    End Function
End Class

Friend NotInheritable Class Parameter09
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStForwardOffset
    End Function
End Class

Friend NotInheritable Class Parameter10
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStForwardOffsetMult
    End Function
End Class

Friend NotInheritable Class Parameter11
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStMedialOffset
    End Function
End Class

Friend NotInheritable Class Parameter12
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStMedialOffsetMult
    End Function
End Class

Friend NotInheritable Class Parameter13
    Friend Shared Function Read(o As Last) As Double
        Return o.AnkleGirth
    End Function
End Class

Friend NotInheritable Class Parameter14
    Friend Shared Function Read(o As Last) As Double
        Return o.AnkleGirthAlt
    End Function
End Class

Friend NotInheritable Class Parameter15
    Friend Shared Function Read(o As Last) As Double
        Return o.LongHeelGirth
    End Function
End Class

Friend NotInheritable Class Parameter16
    Friend Shared Function Read(o As Last) As Double
        Return o.LongHeelGirthAlt
    End Function
End Class

Friend NotInheritable Class Parameter17
    Friend Shared Function Read(o As Last) As Double
        Return o.LongHeelGirthOfLastTrimmedByOrthotic
    End Function
End Class

Friend NotInheritable Class Parameter18
    Friend Shared Function Read(o As Last) As Double
        Return o.ShortHeelGirth
    End Function
End Class

Friend NotInheritable Class Parameter19
    Friend Shared Function Read(o As Last) As Double
        Return o.ShortHeelGirthAlt
    End Function
End Class

Friend NotInheritable Class Parameter20
    Friend Shared Function Read(o As Last) As Double
        Return o.BallGirth
    End Function
End Class

Friend NotInheritable Class Parameter21
    Friend Shared Function Read(o As Last) As Double
        Return o.BallGirthAlt
    End Function
End Class

Friend NotInheritable Class Parameter22
    Friend Shared Function Read(o As Last) As Double
        Return o.BallGirthMult
    End Function
End Class

Friend NotInheritable Class Parameter23
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirth
    End Function
End Class

Friend NotInheritable Class Parameter24
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirthAlt
    End Function
End Class

Friend NotInheritable Class Parameter25
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirthMult
    End Function
End Class

Friend NotInheritable Class Parameter26
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirthHeight
    End Function
End Class

Friend NotInheritable Class Parameter27
    Friend Shared Function Read(o As Last) As Double
        Return o.BallGirthHeight
    End Function
End Class

Friend NotInheritable Class Parameter28
    Friend Shared Function Read(o As Last) As Double
        Return o.WaistGirth
    End Function
End Class

Friend NotInheritable Class Parameter29
    Friend Shared Function Read(o As Last) As Double
        Return o.WaistGirthMult
    End Function
End Class

Friend NotInheritable Class Parameter30
    Friend Shared Function Read(o As Last) As Double
        Return o.Waist2Girth
    End Function
End Class

Friend NotInheritable Class Parameter31
    Friend Shared Function Read(o As Last) As Double
        Return o.ArchGirth
    End Function
End Class

Friend NotInheritable Class Parameter32
    Friend Shared Function Read(o As Last) As Double
        Return o.ArchGirthAlt
    End Function
End Class

Friend NotInheritable Class Parameter33
    Friend Shared Function Read(o As Last) As Double
        Return o.ArchGirthMult
    End Function
End Class

Friend NotInheritable Class Parameter34
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelWidth
    End Function
End Class

Friend NotInheritable Class Parameter35
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelWidthMult
    End Function
End Class

Friend NotInheritable Class Parameter36
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallHeelWidth
    End Function
End Class

Friend NotInheritable Class Parameter37
    Friend Shared Function Read(o As Last) As Double
        Return o.BallWidthPerp
    End Function
End Class

Friend NotInheritable Class Parameter38
    Friend Shared Function Read(o As Last) As Double
        Return o.BallWidth
    End Function
End Class

Friend NotInheritable Class Parameter39
    Friend Shared Function Read(o As Last) As Double
        Return o.BallWidthMult
    End Function
End Class

Friend NotInheritable Class Parameter40
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallBallWidth
    End Function
End Class

Friend NotInheritable Class Parameter41
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallBallWidthPerp
    End Function
End Class

Friend NotInheritable Class Parameter42
    Friend Shared Function Read(o As Last) As Double
        Return o.MedialBallWidthPerp
    End Function
End Class

Friend NotInheritable Class Parameter43
    Friend Shared Function Read(o As Last) As Double
        Return o.LateralBallWidthPerp
    End Function
End Class
