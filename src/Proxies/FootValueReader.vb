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
