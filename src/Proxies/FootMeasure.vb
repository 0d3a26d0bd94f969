''' <summary>
''' Eighteen small classes each expose one Foot measurement as a Double, read straight from the Foot
''' with no conversion, rounding or caching, so each call reflects the Foot as it is at that moment.
''' Other reader classes read several of the same properties, so a change to one Foot property shows
''' up through all of them together.
''' </summary>
Friend NotInheritable Class FootMeasure02
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.BallGirth
    End Function
End Class
''' <summary>
''' BallWidth is also read by FootReaderC, FootValueReader4 and FootValueReader06.
''' </summary>
Friend NotInheritable Class FootMeasure03
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.BallWidth
    End Function
End Class
''' <summary>
''' BallWidthPerp is also read by FootValueReader03 and written by FootValueWriter03.
''' </summary>
Friend NotInheritable Class FootMeasure04
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.BallWidthPerp
    End Function
End Class
Friend NotInheritable Class FootMeasure05
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.BallLineRatio
    End Function
End Class
Friend NotInheritable Class FootMeasure06
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.ArchLength
    End Function
End Class
Friend NotInheritable Class FootMeasure07
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.LongHeelGirth
    End Function
End Class
Friend NotInheritable Class FootMeasure08
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.ArchWidth
    End Function
End Class
Friend NotInheritable Class FootMeasure09
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.AnkleGirth
    End Function
End Class
Friend NotInheritable Class FootMeasure10
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.ToeSpring
    End Function
End Class
Friend NotInheritable Class FootMeasure11
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.ShortHeelGirth
    End Function
End Class
Friend NotInheritable Class FootMeasure12
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.AverageMalleolusHeight
    End Function
End Class
''' <summary>
''' InstepGirth is also read by FootReaderE, FootReaderH, FootValueReader2 and FootValueReader08.
''' </summary>
Friend NotInheritable Class FootMeasure13
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.InstepGirth
    End Function
End Class
Friend NotInheritable Class FootMeasure14
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.ForeFootInversion
    End Function
End Class
Friend NotInheritable Class FootMeasure15
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.RearFootInversion
    End Function
End Class
''' <summary>
''' HeelAxisAngle pairs with FootValueWriter02, which sets the same property.
''' </summary>
Friend NotInheritable Class FootMeasure16
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.HeelAxisAngle
    End Function
End Class
''' <summary>
''' BallLineAngle pairs with FootValueWriter01, which sets the same property.
''' </summary>
Friend NotInheritable Class FootMeasure17
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.BallLineAngle
    End Function
End Class
''' <summary>
''' WaistGirth is also read by FootReaderF and FootValueReader3.
''' </summary>
Friend NotInheritable Class FootMeasure19
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.WaistGirth
    End Function
End Class
''' <summary>
''' Width is also read by FootReaderB, FootWidthReader and FootValueReader09, and written by
''' FootValueWriter05.
''' </summary>
Friend NotInheritable Class FootMeasure20
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.Width
    End Function
End Class
