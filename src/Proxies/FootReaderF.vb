''' <summary>
''' Returns WaistGirth, matching FootMeasure19 and FootValueReader3.
''' </summary>
Friend NotInheritable Class FootReaderF
    Friend Shared Function Read(o As Foot) As Double
        Return o.WaistGirth
    End Function
End Class
