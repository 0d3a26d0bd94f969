''' <summary>
''' Thirteen read-only accessors pass Foot measurements through as Doubles with no conversion.
''' Several overlap: BallGirth comes from FootValueReader1, FootValueReader04 and FootValueReader05,
''' BallWidth from FootValueReader4 and FootValueReader06, and InstepGirth from FootValueReader2 and
''' FootValueReader08.
''' </summary>
Friend NotInheritable Class FootValueReader1
    Friend Shared Function Read(o As Foot) As Double
        Return o.BallGirth
    End Function
End Class
Friend NotInheritable Class FootValueReader2
    Friend Shared Function Read(o As Foot) As Double
        Return o.InstepGirth
    End Function
End Class
''' <summary>
''' WaistGirth, the same property FootReaderF and FootMeasure19 return.
''' </summary>
Friend NotInheritable Class FootValueReader3
    Friend Shared Function Read(o As Foot) As Double
        Return o.WaistGirth
    End Function
End Class
Friend NotInheritable Class FootValueReader4
    Friend Shared Function Read(o As Foot) As Double
        Return o.BallWidth
    End Function
End Class
''' <summary>
''' FootValueReader01 to 03 read the properties that FootValueWriter01 to 03 set, so each writer and
''' reader pair round-trips one value.
''' </summary>
Friend NotInheritable Class FootValueReader01
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.BallLineAngle
    End Function
End Class
Friend NotInheritable Class FootValueReader02
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.HeelAxisAngle
    End Function
End Class
Friend NotInheritable Class FootValueReader03
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.BallWidthPerp
    End Function
End Class
Friend NotInheritable Class FootValueReader04
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.BallGirth
    End Function
End Class
Friend NotInheritable Class FootValueReader05
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.BallGirth
    End Function
End Class
Friend NotInheritable Class FootValueReader06
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.BallWidth
    End Function
End Class
''' <summary>
''' AverageMalleolusHeight, also returned by FootHeightReader and FootMeasure12.
''' </summary>
Friend NotInheritable Class FootValueReader07
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.AverageMalleolusHeight
    End Function
End Class
Friend NotInheritable Class FootValueReader08
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.InstepGirth
    End Function
End Class
''' <summary>
''' Width, which FootValueWriter05 sets and FootReaderB also reads.
''' </summary>
Friend NotInheritable Class FootValueReader09
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.Width
    End Function
End Class
