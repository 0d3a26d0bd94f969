''' <summary>
''' Returns Segment7AngleB exactly as Segment7AngleBGetter does, but named Read.
''' </summary>
Friend NotInheritable Class Segment7AngleBReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment7AngleB
    End Function
End Class
