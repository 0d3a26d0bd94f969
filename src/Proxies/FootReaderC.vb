''' <summary>
''' Returns BallWidth, matching FootMeasure03 and FootValueReader4.
''' </summary>
Friend NotInheritable Class FootReaderC
    Friend Shared Function Read(o As Foot) As Double
        Return o.BallWidth
    End Function
End Class
