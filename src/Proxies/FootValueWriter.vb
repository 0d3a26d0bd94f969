''' <summary>
''' Five setters write a Double straight into a Foot property, with no range check or rounding.
''' Writers 01, 02, 03 and 05 set the properties that FootValueReader01, 02, 03 and 09 read, so a
''' Width set by FootValueWriter05 is what FootReaderB then returns.
''' </summary>
Friend NotInheritable Class FootValueWriter01
    Friend Shared Sub SetValue(o As Foot, value As Double)
        o.BallLineAngle = value
    End Sub
End Class
Friend NotInheritable Class FootValueWriter02
    Friend Shared Sub SetValue(o As Foot, value As Double)
        o.HeelAxisAngle = value
    End Sub
End Class
Friend NotInheritable Class FootValueWriter03
    Friend Shared Sub SetValue(o As Foot, value As Double)
        o.BallWidthPerp = value
    End Sub
End Class
Friend NotInheritable Class FootValueWriter04
    Friend Shared Sub SetValue(o As Foot, value As Double)
        o.HeelWidth = value
    End Sub
End Class
Friend NotInheritable Class FootValueWriter05
    Friend Shared Sub SetValue(o As Foot, value As Double)
        o.Width = value
    End Sub
End Class
