''' <summary>
''' Returns Segment8AngleB exactly as Segment8AngleBGetter does, but named Read.
''' </summary>
Friend NotInheritable Class Segment8AngleBReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment8AngleB
    End Function
End Class
